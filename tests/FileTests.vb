''' <summary>
''' Round-trips a session through the text that the program writes and reads. One Station fills
''' twelve shots, the names and the event, and 書き込みファイル作成 puts the text in 書き込み_TextBox. A second
''' Station reads that text back through 読み込みファイル作成 and must show the same values.
''' </summary>
Public Class FileTests

    <Fact>
    Public Sub SavedSessionComesBackWhenOpened()
        Dim saved As String
        Using station As New Station()
            Dim form = station.Form
            form.選手名_TextBox.Text = "山田"
            form.所属_TextBox.Text = "射撃部"
            form.競技名_ComboBox.SelectedIndex = 2
            For no As Integer = 1 To 12
                ' Shot 12 gets score 9 + 12/10 = 10.2, X 120 and Y -240, the values checked after
                ' reading.
                station.SetShot(no, 9 + no / 10D, 10 * no, -20 * no)
                station.Shots()(no).Hokou = 12 - no
                station.Shots()(no).Kiseki_X(15) = no
                station.Shots()(no).Kiseki_Y(75) = -no
            Next
            station.SetField("弾数", 13)
            station.Run("書き込みファイル作成")
            saved = form.書き込み_TextBox.Text
        End Using

        Using station As New Station()
            Dim form = station.Form
            form.読み込み_TextBox.Text = saved
            station.Run("読み込みファイル作成")
            station.Click(form.弾数1_10Button)

            Assert.Equal("山田", form.選手名_TextBox.Text)
            Assert.Equal("射撃部", form.所属_TextBox.Text)
            Assert.Equal(2, form.競技名_ComboBox.SelectedIndex)
            Assert.Equal(13, station.Field("弾数"))
            Dim twelfth = station.Shots()(12)
            Assert.Equal(10.2D, twelfth.Tokuten)
            Assert.Equal(120, twelfth.Xpos)
            Assert.Equal(-240, twelfth.Ypos)
            ' Hokou was set to 12 - 12 = 0 for this shot.
            Assert.Equal(0, twelfth.Hokou)
            Assert.Equal(12, twelfth.Kiseki_X(15))
            Assert.Equal(-12, twelfth.Kiseki_Y(75))
            ' Kiseki_X(0) was never written, so 9999 is expected after reading, the value that
            ' cleared trace slots hold in SessionTests.
            Assert.Equal(9999, twelfth.Kiseki_X(0))
            Assert.Equal("9", form.点数1_TextBox.Text)
        End Using
    End Sub

End Class
