''' <summary>
''' Reviews stored shots. Reviewed fills data1 with twelve shots and sets the shot counter 弾数 to 13.
''' Each test then clicks series and shot buttons through Station, which first selects the tab that
''' holds the button, and checks the texts, images and colours shown.
''' </summary>
Public Class ReviewTests

    ' Twelve stored shots, scored 8.1 to 9.2, the next shot being 13.
    Private Shared Function Reviewed() As Station
        Dim station As New Station()
        For no As Integer = 1 To 12
            ' Shot n scores 8 + n/10, lies at (100n, -50n) and has Hokou n, so shot 12 scores 9.2.
            station.SetShot(no, 8 + no / 10D, 100 * no, -50 * no)
            station.Shots()(no).Hokou = no
        Next
        station.SetField("弾数", 13)
        Return station
    End Function

    <Fact>
    Public Sub SeriesButtonShowsThatSeriesScoresAndArrows()
        Using station = Reviewed()
            Dim form = station.Form
            station.Click(form.弾数11_20Button)
            Assert.Equal("11", form.弾数1_Button.Text)
            Assert.Equal("20", form.弾数10_Button.Text)
            ' Row 2 is shot 12: 9.2 shows as 9 in whole points, and Hokou 12 selects the image
            ' held in 矢印１２. Row 3, shot 13, has no score and shows 0.
            Assert.Equal("9", form.点数2_TextBox.Text)
            Assert.Equal("0", form.点数3_TextBox.Text)
            Assert.Same(station.Field("矢印１２"), form.方向2_PictureBox.Image)
            Assert.Equal("11", form.弾数2_TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ShotButtonShowsTheShotAndUpDownStepThroughTheShots()
        Using station = Reviewed()
            Dim form = station.Form
            station.Click(form.弾数1_10Button)
            ' Button 5 of series 1 is shot 5: its 8.5 shows as 8, the view moves to TabPage2, and
            ' the counter stays at 13.
            station.Click(form.弾数5_Button)
            Assert.Same(form.TabPage2, form.TabControl1.SelectedTab)
            Assert.Equal("5", form.弾数2_TextBox.Text)
            Assert.Equal("8", form.得点2_TextBox.Text)
            Assert.Equal(13, station.Field("弾数"))

            station.Click(form.UP_Button)
            Assert.Equal("6", form.弾数2_TextBox.Text)
            Assert.Equal("8.6", form.得点2_TextBox.Text)
            ' Seven Down clicks from shot 6 would pass shot 1, yet 1 is expected, so stepping down
            ' stops at the first shot.
            For k As Integer = 1 To 7
                station.Click(form.Down_Button)
            Next
            Assert.Equal("1", form.弾数2_TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ViewControlsRedrawTheShownShot()
        Using station = Reviewed()
            Dim form = station.Form
            station.Click(form.弾数1_10Button)
            station.Click(form.弾数1_Button)

            ' The first 水平 click turns it gray and clears 水平グラフ_flag; two 垂直 clicks are expected
            ' to leave that button blue.
            station.Click(form.水平_Button)
            Assert.Equal(Color.Gray, form.水平_Button.BackColor)
            Assert.False(station.Field("水平グラフ_flag"))
            station.Click(form.垂直_Button)
            station.Click(form.垂直_Button)
            Assert.Equal(Color.Blue, form.垂直_Button.BackColor)

            ' F1 and F2 go through OnKeyUp: after F1, 34 units from the centre turns gray and
            ' 拡大_Button orange; after F2 it is white again.
            station.Key(Keys.F1)
            Assert.Equal(Color.Orange, form.拡大_Button.BackColor)
            Assert.Equal(Color.Gray.ToArgb(), station.FaceAt(34))
            station.Key(Keys.F2)
            Assert.Equal(Color.White.ToArgb(), station.FaceAt(34))

            form.表示時間_ComboBox.SelectedIndex = 2
            station.Click(form.再生_Button)
            Assert.Equal(Color.LightGray, form.再生_Button.BackColor)

            station.Click(form.戻る_Button)
            Assert.Same(form.TabPage1, form.TabControl1.SelectedTab)

            form.自動再生_CheckBox.Checked = True
            Assert.True(form.再表示_Button.Visible)
            ' A choice in 表示時間_ComboBox2 is expected to set the same index on 表示時間_ComboBox.
            form.表示時間_ComboBox2.SelectedIndex = 1
            Assert.Equal(1, form.表示時間_ComboBox.SelectedIndex)
        End Using
    End Sub

End Class
