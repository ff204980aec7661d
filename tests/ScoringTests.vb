''' <summary>
''' Checks how totals are shown when ファイナルCheckBox or the event in 競技名_ComboBox changes. Shots are
''' written straight into data1, and the form recomputes as each control changes.
''' </summary>
Public Class ScoringTests

    <Fact>
    Public Sub FinalModeShowsOneDecimalAndWholeScoresAreFlooredFirst()
        Using station As New Station()
            Dim form = station.Form
            station.SetShot(1, 10.4D, 0, 0)
            station.SetShot(2, 9.6D, 0, 0)
            station.SetShot(3, 10.9D, 0, 0)
            station.SetShot(4, 10.3D, 0, 0)
            station.Click(form.弾数1_10Button)

            form.ファイナルCheckBox.Checked = True
            ' Final mode keeps tenths: 10.4 + 9.6 + 10.9 + 10.3 = 41.2. Unchecked, each score is
            ' floored before adding: 10 + 9 + 10 + 10 = 39.
            Assert.Equal("10.4", form.点数1_TextBox.Text)
            Assert.Equal("41.2", form.合計点数10_TextBox.Text)
            Assert.Equal("41.2", form.合計点数_TextBox.Text)
            Assert.Equal("2", form.X点10_TextBox.Text)

            form.ファイナルCheckBox.Checked = False
            Assert.Equal("10", form.点数1_TextBox.Text)
            Assert.Equal("39", form.合計点数10_TextBox.Text)
            Assert.Equal("2", form.X点合計_TextBox.Text)
        End Using
    End Sub

    <Fact>
    Public Sub EventChoiceTotalsFourOrSixSeries()
        Using station As New Station()
            Dim form = station.Form
            station.SetShot(1, 9D, 0, 0)
            station.SetShot(55, 9D, 0, 0)

            ' Index 2 enables the sixth series, so shot 55 counts and 9.0 + 9.0 = 18.0. Back at
            ' index 0, only shot 1 is totalled, giving 9.
            form.競技名_ComboBox.SelectedIndex = 2
            Assert.True(form.弾数51_60Button.Enabled)
            Assert.Equal("6", form.弾数51_60Button.Text)
            form.ファイナルCheckBox.Checked = True
            Assert.Equal("18.0", form.合計点数_TextBox.Text)

            form.競技名_ComboBox.SelectedIndex = 0
            Assert.False(form.弾数51_60Button.Enabled)
            form.ファイナルCheckBox.Checked = False
            Assert.Equal("9", form.合計点数_TextBox.Text)
        End Using
    End Sub

End Class
