''' <summary>
''' Checks the result sheets and the line printer. The 印刷ファイル作成 methods are run by reflection, and
''' their text in 印刷_TextBox is compared line by line. LinePrinted runs a short live session with
''' the printer option on and reads back what the NIIClassLib stub appended to its spool file.
''' </summary>
Public Class PrintTests

    <Fact>
    Public Sub ResultSheetsLayOutFortyAndSixtyShots()
        Using station As New Station()
            Dim form = station.Form
            form.選手名_TextBox.Text = "山田"
            form.所属_TextBox.Text = "射撃部"
            For no As Integer = 1 To 60
                ' Shots 1, 11, 21 and so on score 10.5 and the rest 9.6, so each ten totals 10.5 +
                ' 9 × 9.6 = 96.9 in tenths and 10 + 9 × 9 = 91 in whole points, as sheet(13)
                ' expects.
                station.SetShot(no, If(no Mod 10 = 1, 10.5D, 9.6D), 0, 0)
                station.Shots()(no).Hokou = no Mod 12
            Next

            station.Run("印刷ファイル作成40")
            Dim sheet() As String = form.印刷_TextBox.Lines
            Assert.Equal("種目: BP40JM   所属:射撃部   氏名: 山田", sheet(0))
            Assert.Equal("   1    10    10.5   X      1", sheet(3))
            Assert.Equal("   2     9     9.6          2", sheet(4))
            Assert.Equal("合計    91    96.9", sheet(13))
            ' Four series give 4 × 91 = 364 and 4 × 96.9 = 387.6, with the four 10.5 shots giving
            ' X圏合計 4.
            Assert.Equal("総合計 364   387.6   X圏合計 4", sheet.Last())

            form.競技名_ComboBox.SelectedIndex = 2
            station.Run("印刷ファイル作成60")
            sheet = form.印刷_TextBox.Lines
            Assert.Equal("種目: BP60JM   所属:射撃部   氏名: 山田", sheet(0))
            Assert.Equal("  12     9     9.6                  52     9     9.6          4", sheet(16))
            ' Six series give 6 × 91 = 546 and 6 × 96.9 = 581.4.
            Assert.Equal("総合計 546   581.4    X圏合計6", sheet.Last())

            For no As Integer = 1 To 40
                ' With nine 9.5 shots and one 10.5, a series sums to exactly 96.0, the 合計 96 that
                ' sheet(25) expects in each column.
                station.SetShot(no, If(no Mod 10 = 1, 10.5D, 9.5D), 0, 0)
            Next
            form.競技名_ComboBox.SelectedIndex = 0
            station.Run("印刷ファイル作成2")
            sheet = form.印刷_TextBox.Lines
            Assert.EndsWith("   21    10.5    1", sheet(3))
            Assert.Equal("合計 96    1                     合計 96    1", sheet(25))
            Assert.Equal("総合計 365", sheet.Last())
        End Using
    End Sub

    <Fact>
    Public Sub LinePrinterGetsTheHeaderEachShotAndTheClosingSheet()
        Dim printed() As String = LinePrinted("NP-T200", False)
        Assert.Equal("""BP40JM""0A", printed(1))
        Assert.Contains("""START""0A", printed)
        Assert.Contains("""   1          9""", printed)
        Assert.Contains("""  1          9    0""0A", printed)
        Assert.Contains("""            9    0""0A", printed)
        ' The last spooled line is expected to be this hex string, written by the 終了 click that
        ' ends LinePrinted's session.
        Assert.Equal("1B4A801B6D", printed.Last())
    End Sub

    <Fact>
    Public Sub TargetPictureOfAShotGoesToTheLinePrinter()
        ' The form's printer name is still NP-T200, yet the lines are read from NII
        ' Printer_DS.txt, so the target picture is expected to be sent under that name.
        Dim printed() As String = LinePrinted("NII Printer_DS", True)
        Assert.StartsWith("IMAGE ", printed(0))
        Assert.Equal("1B4A40", printed(1))
    End Sub

    ' A session with プリンターON (the connect button stays off here) and one match shot; returns
    ' what the line printer of that name was sent.
    Private Shared Function LinePrinted(ByVal printer As String, ByVal withPicture As Boolean) As String()
        Dim spool As String = Path.Combine(Path.GetTempPath(), "nii-spool")
        Directory.CreateDirectory(spool)
        ' The stub appends, so without this delete, lines from an earlier run would lead the file.
        File.Delete(Path.Combine(spool, printer & ".txt"))
        ' Set before the Station exists, so the stub's Spool finds this folder on every call in
        ' the session.
        Environment.SetEnvironmentVariable("NII_SPOOL", spool)
        Using station As New Station()
            Dim form = station.Form
            ' The printer's connect button is expected to start disabled, so nothing here clicks
            ' it.
            Assert.False(form.Printer_Setuzoku_Button.Enabled)
            form.PrinterName_TextBox.Text = "NP-T200"
            form.Printer_CheckBox.Checked = True
            form.標的印刷_CheckBox.Checked = withPicture
            station.Start()
            station.Click(form.本射_Button)
            station.Send("9.6,100,100,0,0,T")
            ' Waits about half a second while pumping messages, so that queued work from the shot
            ' runs before 終了 is clicked.
            For k As Integer = 1 To 50
                Threading.Thread.Sleep(10)
                Application.DoEvents()
            Next
            station.Click(form.終了_Button)
        End Using
        Return File.ReadAllLines(Path.Combine(spool, printer & ".txt"))
    End Function

End Class
