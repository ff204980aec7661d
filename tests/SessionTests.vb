''' <summary>
''' Runs live sessions through the pty. Station.Start connects and clicks 開始, target lines are
''' raised through SerialPort1.DataReceived, and Target.Heard returns what the program wrote back.
''' Sighting shots go to data2, and match shots, after R or 本射, go to data1.
''' </summary>
Public Class SessionTests

    <Fact>
    Public Sub StartSendsSightingAndClearsTheShots()
        Using station As New Station()
            station.SetShot(3, 9.5D, 100, 100)
            ' Empties what was already sent, so the next Heard holds only what Start sends.
            Target.Heard()
            station.Start()
            Assert.Equal("S", Target.Heard())
            Assert.Equal("1", station.Form.弾数1_Button.Text)
            Assert.Equal("", station.Form.弾数2_Button.Text)
            Assert.Equal(0D, station.Shots()(3).Tokuten)
            Assert.Equal(9999, station.Shots()(3).Xpos)
        End Using
    End Sub

    <Fact>
    Public Sub SightingShotShowsTheScoreAndLeavesTheMatchShotsAlone()
        Using station As New Station()
            Target.Heard()
            station.Start()
            ' The Heard call before Start emptied the buffer, so SS is Start's S followed by the
            ' one sent for the S key.
            station.Key(Keys.S)
            Assert.Equal("SS", Target.Heard())
            station.Fire("9.6", 300, -200)

            Assert.Equal("9", station.Form.得点_TextBox.Text)
            ' The sighting shot lands in data2 slot 1 at X 300, and data1 and the match table stay
            ' empty.
            Assert.Equal(300, station.Field("data2")(1).Xpos)
            Assert.Equal(0D, station.Shots()(1).Tokuten)
            Assert.Equal("1", station.Form.弾数1_Button.Text)
            Assert.Equal("", station.Form.点数1_TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub SightingGroupKeepsTheNewestShots()
        Using station As New Station()
            station.Start()
            For k As Integer = 1 To 9
                station.Send("9.0," & (100 * k) & ",0,0,0,T")
            Next
            Assert.Equal(900, station.Field("data2")(9).Xpos)

            ' A tenth sighting shot with nine slots full shifts the group down: X 100 drops out,
            ' slot 1 holds X 200, and slot 9 holds the new X 1000.
            station.Send("9.0,1000,0,0,0,T")
            Assert.Equal(200, station.Field("data2")(1).Xpos)
            Assert.Equal(1000, station.Field("data2")(9).Xpos)
        End Using
    End Sub

    <Fact>
    Public Sub MatchShotsFillTheTableNewestFirstAndKeepTheirTrace()
        Using station As New Station()
            Dim form = station.Form
            station.Start()
            Target.Heard()
            station.Key(Keys.R)
            Assert.Equal("R", Target.Heard())

            ' Fire sends ready lines at (800, -300) and (600, -100), the trigger at (500, 0), and
            ' fifteen lines at (500 + k, k).
            station.Fire("9.6", 500, 0)
            Dim first = station.Shots()(1)
            Assert.Equal(9.6D, first.Tokuten)
            Assert.Equal(500, first.Xpos)
            ' Hokou 3 for a shot on the positive X axis and 12 for one on the positive Y axis, as
            ' on a clock face.
            Assert.Equal(3, first.Hokou)
            ' Trace slot 15 holds the trigger. The fifteen lines after it fill slots 14 down to 0
            ' (501 at 14, 515 at 0), and slot 16 holds the last ready line, 600.
            Assert.Equal(500, first.Kiseki_X(15))
            Assert.Equal(501, first.Kiseki_X(14))
            Assert.Equal(515, first.Kiseki_X(0))
            Assert.Equal(600, first.Kiseki_X(16))
            Assert.Equal("1", form.弾数1_Button.Text)
            Assert.Equal("9", form.点数1_TextBox.Text)

            ' The newest shot takes row 1 and the first moves to row 2, so 9 + 8 = 17.
            station.Fire("8.2", 0, 700)
            Assert.Equal(12, station.Shots()(2).Hokou)
            Assert.Equal("2", form.弾数1_Button.Text)
            Assert.Equal("8", form.点数1_TextBox.Text)
            Assert.Equal("1", form.弾数2_Button.Text)
            Assert.Equal("9", form.点数2_TextBox.Text)
            Assert.Equal("2", form.弾数2_TextBox.Text)
            Assert.Equal("17", form.合計点数10_TextBox.Text)

            ' From 71 on each shot takes slot 71, and its trace goes with it.
            station.SetField("弾数", 71)
            station.Fire("9.1", 300, 0)
            Assert.Equal(300, station.Shots()(71).Kiseki_X(15))
            ' Slot 70 was never filled, so its trace slot keeps 9999.
            Assert.Equal(9999, station.Shots()(70).Kiseki_X(15))
        End Using
    End Sub

    <Fact>
    Public Sub SeriesOfTenGivesTheSeriesTotalAndTheExtraRowsMoveOn()
        Using station As New Station()
            Dim form = station.Form
            station.Start()
            station.Click(form.本射_Button)
            ' Eleven shots alternate 8.1 and 9.8, starting at 8.1: the first ten floor to 5 × 8 +
            ' 5 × 9 = 85, the eleventh adds 8 to series two, the total is 93, and rows show shots
            ' 11 down to 2.
            For k As Integer = 1 To 11
                station.Send("0,0,0,0,0,R")
                station.Send(If(k Mod 2 = 0, "9.8", "8.1") & ",100,100,0,0,T")
            Next

            Assert.Equal("85", form.合計点数10_TextBox.Text)
            Assert.Equal("8", form.合計点数20_TextBox.Text)
            Assert.Equal("93", form.合計点数_TextBox.Text)
            Assert.Equal("0", form.X点10_TextBox.Text)
            Assert.Equal("11", form.弾数1_Button.Text)
            Assert.Equal("2", form.弾数10_Button.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ReadyLinesDrawTheLiveTraceOnlyWhenItIsOn()
        Using station As New Station()
            Dim form = station.Form
            station.Start()
            For k As Integer = 1 To 6
                station.Send("0," & (300 * k) & ",0,0,0,R")
            Next
            Assert.True(form.READY_Button.Visible)
            Dim withTrace As Integer = RedPixels(form.PictureBox1.Image)

            form.軌跡表示_CheckBox.Checked = False
            station.Send("0,1800,0,0,0,R")
            Dim crossOnly As Integer = RedPixels(form.PictureBox1.Image)

            Assert.True(crossOnly > 0)
            ' Red remains with the trace off, but at least 21 fewer pixels than with it on.
            Assert.True(withTrace > crossOnly + 20)
        End Using
    End Sub

    <Fact>
    Public Sub EndUnlocksReviewAndSaving()
        Using station As New Station()
            Dim form = station.Form
            station.Start()
            Assert.False(form.保存ToolStripMenuItem.Enabled)
            Assert.False(form.弾数1_10Button.Enabled)

            station.Click(form.終了_Button)
            Assert.True(form.保存ToolStripMenuItem.Enabled)
            Assert.True(form.弾数1_10Button.Enabled)
            Assert.False(form.弾数41_50Button.Enabled)
            Assert.False(station.Field("開始_flag"))
        End Using
    End Sub

    <Fact>
    Public Sub TargetLinesOutsideTheFormatAreReportedOrShowTheVersion()
        Using station As New Station()
            Dim form = station.Form
            station.Start()
            ' Pos_Cnt must not move for a malformed line, nor for one with only three fields.
            Dim samples As Integer = station.Field("Pos_Cnt")
            station.Send("garbage")
            Assert.Contains("DATAが違います！", form.Err_TextBox.Text)
            Assert.Equal(samples, station.Field("Pos_Cnt"))
            station.Send("9.6,100,100")
            Assert.Contains("9.6,100,100", form.Err_TextBox.Text)
            Assert.Equal(samples, station.Field("Pos_Cnt"))

            ' A seventh field is expected to set the version label, and with X 9999 the X box
            ' stays empty.
            station.Send("0,9999,0,0,0,R,2.05")
            Assert.Equal("Target V2.05", form.T_Ver_Label.Text)
            Assert.Equal("", form.XPOS_TextBox.Text)
        End Using
    End Sub

    ''' <summary>
    ''' Counts pixels exactly equal to Color.Red; the implicit function result starts at 0.
    ''' </summary>
    Private Shared Function RedPixels(ByVal picture As Bitmap) As Integer
        For x As Integer = 0 To picture.Width - 1
            For y As Integer = 0 To picture.Height - 1
                If picture.GetPixel(x, y).ToArgb() = Color.Red.ToArgb() Then RedPixels += 1
            Next
        Next
    End Function

End Class
