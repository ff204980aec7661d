Imports System.Drawing.Printing
Imports System.IO.Ports

Public Class StartTests

    <Fact>
    Public Sub StartDrawsTheFaceAndListsPortsPrintersAndTheLogFolder()
        Using station As New Station()
            Dim form = station.Form
            ' Gray at 26 units and white at 34, so the face changes colour between them on the
            ' diagonal that FaceAt samples.
            Assert.Equal(Color.Gray.ToArgb(), station.FaceAt(26))
            Assert.Equal(Color.White.ToArgb(), station.FaceAt(34))
            Assert.NotNull(form.PictureBox3.Image)
            ' The lists must match the system's counts exactly, so no entries are added or
            ' dropped.
            Assert.Equal(SerialPort.GetPortNames().Length, form.TargetPortNameComboBox.Items.Count)
            Assert.Equal(PrinterSettings.InstalledPrinters.Count, form.PrinterPortName_ComboBox.Items.Count)
            Assert.True(Directory.Exists(form.Log_TextBox.Text))
        End Using
    End Sub

    <Fact>
    Public Sub CloseSavesTheSettingsAndTheNextStartBringsThemBack()
        Using first As New Station()
            first.Form.選手名_TextBox.Text = "山田 太郎"
            first.Form.所属_TextBox.Text = "射撃部"
            first.Form.競技名_ComboBox.SelectedIndex = 2
            first.Form.ファイナルCheckBox.Checked = True
            first.Click(first.Form.拡大_Button)
            ' This menu item is expected to close the form and save the settings. The second
            ' Station passes restarted, so MySettings is not reset before the form loads.
            first.Form.終了ToolStripMenuItem.PerformClick()
        End Using

        Using station As New Station(restarted:=True)
            Dim form = station.Form
            Assert.Equal("山田 太郎", form.選手名_TextBox.Text)
            Assert.Equal("射撃部", form.所属_TextBox.Text)
            Assert.Equal(2, form.競技名_ComboBox.SelectedIndex)
            Assert.True(form.弾数51_60Button.Enabled)
            Assert.True(form.ファイナルCheckBox.Checked)
            ' The zoom state from the 拡大 click is expected to come back as 拡大_flag 1 and an orange
            ' button.
            Assert.Equal(1, station.Field("拡大_flag"))
            Assert.Equal(Color.Orange, form.拡大_Button.BackColor)
        End Using
    End Sub

End Class
