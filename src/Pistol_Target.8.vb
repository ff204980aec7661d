' Drives a shot-scoring form: it keeps three picture boxes scaled to the window, plays a shot
' sound, fills a ten-row score table and per-ten-shot totals from the shared data1 array, loads
' and saves .koto text files as Shift_JIS, and prints a text score sheet. 得点表表示 takes a shot's
' coordinates and stores its clock direction in data1(弾数). It then numbers the rows from the
' newest shot and calls ファイナルCheckBox_CheckedChanged, which reads those row numbers back to pick
' the shot each row shows. The checkbox switches every score and total between one-decimal values
' and floored whole points, and 競技名 selects either six blocks with an extra shot 61 or four blocks
' with an extra shot 41. Printing builds the sheet text first; pd_PrintPage then pages through it
' using the printingText, printingPosition and printFont fields that 印刷ToolStripMenuItem_Click
' sets up.
Imports System.IO
Imports System.Drawing.Printing
Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out the three picture boxes as fractions of the client area: each PictureBoxN_W and _X
    ''' field is multiplied by ClientSize.Width and each _H and _Y field by ClientSize.Height, so a
    ''' width fraction of 0.5 on an 800-pixel client area gives 400 pixels.
    ''' </summary>
    Private Sub Pistol_Target_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        Dim Pnt As New Point

        ' While Flag is False nothing is moved, and the boxes keep whatever size and place they
        ' last had.
        If Flag = True Then
            PictureBox1.Height = PictureBox1_H * ClientSize.Height
            PictureBox1.Width = PictureBox1_W * ClientSize.Width
            Pnt.X = PictureBox1_X * ClientSize.Width
            Pnt.Y = PictureBox1_Y * ClientSize.Height
            ' Point is a structure, so Location receives a copy and Pnt can be reused for the next
            ' box.
            PictureBox1.Location = Pnt

            PictureBox2.Height = PictureBox2_H * ClientSize.Height
            PictureBox2.Width = PictureBox2_W * ClientSize.Width
            Pnt.X = PictureBox2_X * ClientSize.Width
            Pnt.Y = PictureBox2_Y * ClientSize.Height
            PictureBox2.Location = Pnt

            PictureBox3.Height = PictureBox3_H * ClientSize.Height
            PictureBox3.Width = PictureBox3_W * ClientSize.Width
            Pnt.X = PictureBox3_X * ClientSize.Width
            Pnt.Y = PictureBox3_Y * ClientSize.Height
            PictureBox3.Location = Pnt
        End If
    End Sub

    ''' <summary>
    ''' Plays the gun_001 resource through PlayWaveSound and closes the resource stream once that
    ''' call returns.
    ''' </summary>
    Private Sub Sound_play_Button_Click(sender As Object, e As EventArgs) Handles Sound_play_Button.Click
        Dim ms As System.IO.Stream = My.Resources.gun_001

        PlayWaveSound(ms)
        ms.Close()
    End Sub


    ''' <summary>
    ''' Fills the ten score rows and the block totals from data1, as one-decimal values when the box
    ''' is checked and as floored whole points when it is not; 得点表表示 also calls it directly to
    ''' refresh the table after each shot.
    ''' </summary>
    Private Sub ファイナルCheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ファイナルCheckBox.CheckedChanged

        Dim MaxHeatNumber, l_b As Integer

        Dim 合計点数10, 合計点数20, 合計点数30, 合計点数40 As Decimal
        Dim 合計点数50, 合計点数60 As Decimal
        Dim X10, X20, X30, X40, X50, X60 As Integer


        ' The top row's shot number is the anchor for every row; this parse sits outside the Try,
        ' so an empty or non-numeric 弾数1_Button makes the handler throw.
        MaxHeatNumber = Integer.Parse(弾数1_Button.Text)

        ' An empty or non-numeric second row, as when only one shot exists, counts as 0.
        Try
            l_b = Integer.Parse(弾数2_Button.Text)
        Catch ex As Exception
            l_b = 0
        End Try


        ' Comparing the first two rows tells the order: a higher top number means newest first, so
        ' row k shows data1(MaxHeatNumber - k + 1); otherwise rows count up from the top number.
        ' After shot 3 the rows read 3, 2, 1, blank, so 3 > 2 and the rows show shots 3, 2 and 1.
        If MaxHeatNumber > l_b Then

            If ファイナルCheckBox.Checked = True Then
                ' Each guard writes a row only while its shot index stays at 1 or more; rows past
                ' shot 1 keep the text they already had, which 得点表表示 has cleared.
                If 0 < MaxHeatNumber Then
                    点数1_TextBox.Text = data1(MaxHeatNumber).Tokuten.ToString("F1")
                End If
                If 1 < MaxHeatNumber Then
                    点数2_TextBox.Text = data1(MaxHeatNumber - 1).Tokuten.ToString("F1")
                End If
                If 2 < MaxHeatNumber Then
                    点数3_TextBox.Text = data1(MaxHeatNumber - 2).Tokuten.ToString("F1")
                End If
                If 3 < MaxHeatNumber Then
                    点数4_TextBox.Text = data1(MaxHeatNumber - 3).Tokuten.ToString("F1")
                End If
                If 4 < MaxHeatNumber Then
                    点数5_TextBox.Text = data1(MaxHeatNumber - 4).Tokuten.ToString("F1")
                End If
                If 5 < MaxHeatNumber Then
                    点数6_TextBox.Text = data1(MaxHeatNumber - 5).Tokuten.ToString("F1")
                End If
                If 6 < MaxHeatNumber Then
                    点数7_TextBox.Text = data1(MaxHeatNumber - 6).Tokuten.ToString("F1")
                End If
                If 7 < MaxHeatNumber Then
                    点数8_TextBox.Text = data1(MaxHeatNumber - 7).Tokuten.ToString("F1")
                End If
                If 8 < MaxHeatNumber Then
                    点数9_TextBox.Text = data1(MaxHeatNumber - 8).Tokuten.ToString("F1")
                End If
                If 9 < MaxHeatNumber Then
                    点数10_TextBox.Text = data1(MaxHeatNumber - 9).Tokuten.ToString("F1")
                End If

            Else
                ' Whole-point mode floors each score, so 9.8 shows as 9 here while the checked
                ' mode shows 9.8.
                If 0 < MaxHeatNumber Then
                    点数1_TextBox.Text = Math.Floor((data1(MaxHeatNumber).Tokuten)).ToString
                End If
                If 1 < MaxHeatNumber Then
                    点数2_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 1).Tokuten).ToString
                End If
                If 2 < MaxHeatNumber Then
                    点数3_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 2).Tokuten).ToString
                End If
                If 3 < MaxHeatNumber Then
                    点数4_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 3).Tokuten).ToString
                End If
                If 4 < MaxHeatNumber Then
                    点数5_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 4).Tokuten).ToString
                End If
                If 5 < MaxHeatNumber Then
                    点数6_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 5).Tokuten).ToString
                End If
                If 6 < MaxHeatNumber Then
                    点数7_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 6).Tokuten).ToString
                End If
                If 7 < MaxHeatNumber Then
                    点数8_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 7).Tokuten).ToString
                End If
                If 8 < MaxHeatNumber Then
                    点数9_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 8).Tokuten).ToString
                End If
                If 9 < MaxHeatNumber Then
                    点数10_TextBox.Text = Math.Floor(data1(MaxHeatNumber - 9).Tokuten).ToString
                End If
            End If

        Else

            ' In rising order all ten rows are written, from data1(MaxHeatNumber) to
            ' data1(MaxHeatNumber + 9), with no per-row guard.
            If ファイナルCheckBox.Checked = True Then
                点数1_TextBox.Text = data1(MaxHeatNumber).Tokuten.ToString("F1")
                点数2_TextBox.Text = data1(MaxHeatNumber + 1).Tokuten.ToString("F1")
                点数3_TextBox.Text = data1(MaxHeatNumber + 2).Tokuten.ToString("F1")
                点数4_TextBox.Text = data1(MaxHeatNumber + 3).Tokuten.ToString("F1")
                点数5_TextBox.Text = data1(MaxHeatNumber + 4).Tokuten.ToString("F1")
                点数6_TextBox.Text = data1(MaxHeatNumber + 5).Tokuten.ToString("F1")
                点数7_TextBox.Text = data1(MaxHeatNumber + 6).Tokuten.ToString("F1")
                点数8_TextBox.Text = data1(MaxHeatNumber + 7).Tokuten.ToString("F1")
                点数9_TextBox.Text = data1(MaxHeatNumber + 8).Tokuten.ToString("F1")
                点数10_TextBox.Text = data1(MaxHeatNumber + 9).Tokuten.ToString("F1")
            Else
                点数1_TextBox.Text = Math.Floor(data1(MaxHeatNumber).Tokuten).ToString
                点数2_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 1).Tokuten).ToString
                点数3_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 2).Tokuten).ToString
                点数4_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 3).Tokuten).ToString
                点数5_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 4).Tokuten).ToString
                点数6_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 5).Tokuten).ToString
                点数7_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 6).Tokuten).ToString
                点数8_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 7).Tokuten).ToString
                点数9_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 8).Tokuten).ToString
                点数10_TextBox.Text = Math.Floor(data1(MaxHeatNumber + 9).Tokuten).ToString
            End If

        End If

        ' MaxHeatNumber is reused as the loop counter; the six accumulators gather shots 1-10,
        ' 11-20 and so on up to 51-60, one shot from each block per pass.
        For MaxHeatNumber = 1 To 10
            ' Totals follow the same mode as the rows, so with the box unchecked 10.4 and 9.8 add
            ' to 19, not 20.2.
            If ファイナルCheckBox.Checked = True Then
                合計点数10 += data1(MaxHeatNumber).Tokuten
                合計点数20 += data1(MaxHeatNumber + 10).Tokuten
                合計点数30 += data1(MaxHeatNumber + 20).Tokuten
                合計点数40 += data1(MaxHeatNumber + 30).Tokuten
                合計点数50 += data1(MaxHeatNumber + 40).Tokuten
                合計点数60 += data1(MaxHeatNumber + 50).Tokuten

            Else
                合計点数10 += Math.Floor(data1(MaxHeatNumber).Tokuten)
                合計点数20 += Math.Floor(data1(MaxHeatNumber + 10).Tokuten)
                合計点数30 += Math.Floor(data1(MaxHeatNumber + 20).Tokuten)
                合計点数40 += Math.Floor(data1(MaxHeatNumber + 30).Tokuten)
                合計点数50 += Math.Floor(data1(MaxHeatNumber + 40).Tokuten)
                合計点数60 += Math.Floor(data1(MaxHeatNumber + 50).Tokuten)
            End If

            ' A shot counts toward its block's X tally when its decimal score is at least X点,
            ' whichever display mode is on.
            If data1(MaxHeatNumber).Tokuten >= X点 Then
                X10 += 1
            End If
            If data1(MaxHeatNumber + 10).Tokuten >= X点 Then
                X20 += 1
            End If
            If data1(MaxHeatNumber + 20).Tokuten >= X点 Then
                X30 += 1
            End If
            If data1(MaxHeatNumber + 30).Tokuten >= X点 Then
                X40 += 1
            End If
            If data1(MaxHeatNumber + 40).Tokuten >= X点 Then
                X50 += 1
            End If
            If data1(MaxHeatNumber + 50).Tokuten >= X点 Then
                X60 += 1
            End If
        Next

        If ファイナルCheckBox.Checked = True Then
            合計点数10_TextBox.Text = 合計点数10.ToString("F1")
            合計点数20_TextBox.Text = 合計点数20.ToString("F1")
            合計点数30_TextBox.Text = 合計点数30.ToString("F1")
            合計点数40_TextBox.Text = 合計点数40.ToString("F1")

        Else
            合計点数10_TextBox.Text = 合計点数10.ToString
            合計点数20_TextBox.Text = 合計点数20.ToString
            合計点数30_TextBox.Text = 合計点数30.ToString
            合計点数40_TextBox.Text = 合計点数40.ToString

        End If

        X点10_TextBox.Text = X10.ToString
        X点20_TextBox.Text = X20.ToString
        X点30_TextBox.Text = X30.ToString
        X点40_TextBox.Text = X40.ToString

        ' 競技名 0 shows six blocks plus an extra value from shot 61; 競技名 1 shows four blocks and
        ' takes the extra value from shot 41 into the same 点数61_TextBox1. Any other value leaves
        ' the grand total and the X total as they were.
        If 競技名 = 0 Then

            If ファイナルCheckBox.Checked = True Then
                合計点数50_TextBox.Text = 合計点数50.ToString("F1")
                合計点数60_TextBox.Text = 合計点数60.ToString("F1")
                合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40 + 合計点数50 + 合計点数60).ToString("F1")

                ' The extra shot is shown only once 弾数 has reached it and its score is non-zero;
                ' otherwise the box is blanked.
                If (弾数 >= 61) And (data1(61).Tokuten <> 0) Then
                    点数61_TextBox1.Text = data1(61).Tokuten.ToString("F1")
                Else
                    点数61_TextBox1.Text = ""
                End If


            Else

                合計点数50_TextBox.Text = 合計点数50.ToString
                合計点数60_TextBox.Text = 合計点数60.ToString
                合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40 + 合計点数50 + 合計点数60).ToString

                If (弾数 >= 61) And (data1(61).Tokuten <> 0) Then
                    点数61_TextBox1.Text = Math.Floor(data1(61).Tokuten).ToString
                Else
                    点数61_TextBox1.Text = ""
                End If
            End If

            X点50_TextBox.Text = X50.ToString
            X点60_TextBox.Text = X60.ToString

            X点合計_TextBox.Text = (X10 + X20 + X30 + X40 + X50 + X60).ToString

        ElseIf 競技名 = 1 Then
            If ファイナルCheckBox.Checked = True Then
                合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40).ToString("F1")

                If (弾数 >= 41) And (data1(41).Tokuten <> 0) Then
                    点数61_TextBox1.Text = data1(41).Tokuten.ToString("F1")
                Else
                    点数61_TextBox1.Text = ""
                End If

            Else
                合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40).ToString

                If (弾数 >= 41) And (data1(41).Tokuten <> 0) Then
                    点数61_TextBox1.Text = Math.Floor(data1(41).Tokuten).ToString
                Else
                    点数61_TextBox1.Text = ""
                End If
            End If

            ' Only the first four blocks enter the X total here, though all six were counted in
            ' the loop.
            X点合計_TextBox.Text = (X10 + X20 + X30 + X40).ToString
        End If
    End Sub

    ''' <summary>
    ''' Called for a match shot once data1(弾数) holds it: sets its clock direction, shows the last ten
    ''' shots newest first with their arrows, the totals, and the shot on the グラフ tab.
    ''' </summary>
    Private Sub 得点表表示(ByVal xpos As Double, ByVal ypos As Double)
        Dim 角度 As Double
        Dim 行, 行弾数 As Integer
        ' Indices 1 to 10 match the rows and index 0 is unused; rows with no shot keep 0, which is
        ' what their 方向N表示 call receives.
        Dim 方向(10) As Integer
        ' Row 行 maps to element 行 - 1 of these two arrays.
        Dim 弾数_Button() As Button = {弾数1_Button, 弾数2_Button, 弾数3_Button, 弾数4_Button, 弾数5_Button, 弾数6_Button, 弾数7_Button, 弾数8_Button, 弾数9_Button, 弾数10_Button}
        Dim 点数_TextBox() As TextBox = {点数1_TextBox, 点数2_TextBox, 点数3_TextBox, 点数4_TextBox, 点数5_TextBox, 点数6_TextBox, 点数7_TextBox, 点数8_TextBox, 点数9_TextBox, 点数10_TextBox}

        ' Clock direction seen from the centre: 12 straight up, 3 to the right, as the arrows of
        ' 矢印作成 point. Each hour covers 15 degrees either side.
        角度 = Math.Atan2(xpos, ypos) * 180 / Math.PI
        ' Atan2 gives -180 to 180 degrees; with x passed first the angle runs clockwise from
        ' straight up, and a shot at (-1, 0) gives -90, shifted here to 270.
        If 角度 < 0 Then
            角度 = 角度 + 360
        End If
        ' Adding 15 before dividing by 30 rounds to the nearest hour: 270 gives Int(9.5) = 9 and
        ' 90 gives Int(3.5) = 3.
        data1(弾数).Hokou = Int((角度 + 15) / 30) Mod 12
        ' Angles below 15 give 0, and angles from 345 up give 12 Mod 12 = 0, so both become 12;
        ' 350 gives Int(12.17) = 12, then 0, then 12.
        If data1(弾数).Hokou = 0 Then
            data1(弾数).Hokou = 12
        End If

        ' Row k holds shot 弾数 - k + 1; rows below shot 1 are empty.
        For 行 = 1 To 10
            行弾数 = 弾数 - 行 + 1
            ' Only rows with a shot get a number here; their score text is written afterwards by
            ' ファイナルCheckBox_CheckedChanged, which parses these button texts, so that call has to
            ' follow this loop.
            If 行弾数 >= 1 Then
                弾数_Button(行 - 1).Text = 行弾数.ToString
                方向(行) = data1(行弾数).Hokou
            Else
                弾数_Button(行 - 1).Text = ""
                点数_TextBox(行 - 1).Text = ""
            End If
        Next
        方向１表示(方向(1))
        方向２表示(方向(2))
        方向３表示(方向(3))
        方向４表示(方向(4))
        方向５表示(方向(5))
        方向６表示(方向(6))
        方向７表示(方向(7))
        方向８表示(方向(8))
        方向９表示(方向(9))
        方向１０表示(方向(10))

        ' With 弾数1_Button above 弾数2_Button this fills the scores newest first, then the totals.
        ファイナルCheckBox_CheckedChanged(ファイナルCheckBox, EventArgs.Empty)

        弾数2_TextBox.Text = 弾数.ToString
        得点2_TextBox.Text = 点数1_TextBox.Text
    End Sub

    ''' <summary>
    ''' Loads a .koto file as Shift_JIS text into 読み込み_TextBox, runs 読み込みファイル作成 and 標的クリア,
    ''' recomputes the block totals from data1 and finally clicks 弾数1_10Button.
    ''' </summary>
    Private Sub 開くToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 開くToolStripMenuItem.Click

        Dim 合計点数10, 合計点数20, 合計点数30, 合計点数40 As Decimal
        Dim 合計点数50, 合計点数60 As Decimal
        Dim stat_point As Integer

        Dim ofd As New OpenFileDialog()

        ofd.InitialDirectory = System.Environment.GetFolderPath(
        System.Environment.SpecialFolder.Personal)
        ofd.Filter = "ファイル|*.koto|すべてのファイル(*.*)|*.*"
        ' FilterIndex is 1-based, so index 1 selects the .koto filter first.
        ofd.FilterIndex = 1
        ofd.Title = "開くファイルを選択してください"
        ' RestoreDirectory puts the process's current directory back after the dialog closes.
        ofd.RestoreDirectory = True
        ofd.CheckFileExists = True
        ofd.CheckPathExists = True

        Dim X10, X20, X30, X40, X50, X60 As Integer

        If ofd.ShowDialog() = DialogResult.OK Then

            ' An exception from reading or from any routine called inside lands in the message
            ' box, and the Using block still disposes the reader.
            Try
                Using sr As New System.IO.StreamReader(ofd.FileName, System.Text.Encoding.GetEncoding("Shift_JIS"))
                    読み込み_TextBox.Text = sr.ReadToEnd()

                    読み込みファイル作成()
                    標的クリア()

                    得点_TextBox.Text = ""
                    If 弾数 > 1 Then
                        着弾点表示2(弾数 - 1)
                    End If

                    ' Same block totals and X tallies as ファイナルCheckBox_CheckedChanged, computed
                    ' over all 60 entries however many shots the file held.
                    For stat_point = 1 To 10
                        If ファイナルCheckBox.Checked = True Then
                            合計点数10 += data1(stat_point).Tokuten
                            合計点数20 += data1(stat_point + 10).Tokuten
                            合計点数30 += data1(stat_point + 20).Tokuten
                            合計点数40 += data1(stat_point + 30).Tokuten
                            合計点数50 += data1(stat_point + 40).Tokuten
                            合計点数60 += data1(stat_point + 50).Tokuten
                        Else
                            合計点数10 += Math.Floor(data1(stat_point).Tokuten)
                            合計点数20 += Math.Floor(data1(stat_point + 10).Tokuten)
                            合計点数30 += Math.Floor(data1(stat_point + 20).Tokuten)
                            合計点数40 += Math.Floor(data1(stat_point + 30).Tokuten)
                            合計点数50 += Math.Floor(data1(stat_point + 40).Tokuten)
                            合計点数60 += Math.Floor(data1(stat_point + 50).Tokuten)
                        End If

                        If data1(stat_point).Tokuten >= X点 Then
                            X10 += 1
                        End If
                        If data1(stat_point + 10).Tokuten >= X点 Then
                            X20 += 1
                        End If
                        If data1(stat_point + 20).Tokuten >= X点 Then
                            X30 += 1
                        End If
                        If data1(stat_point + 30).Tokuten >= X点 Then
                            X40 += 1
                        End If
                        If data1(stat_point + 40).Tokuten >= X点 Then
                            X50 += 1
                        End If
                        If data1(stat_point + 50).Tokuten >= X点 Then
                            X60 += 1
                        End If
                    Next
                    If ファイナルCheckBox.Checked = True Then
                        合計点数10_TextBox.Text = 合計点数10.ToString("F1")
                        合計点数20_TextBox.Text = 合計点数20.ToString("F1")
                        合計点数30_TextBox.Text = 合計点数30.ToString("F1")
                        合計点数40_TextBox.Text = 合計点数40.ToString("F1")
                    Else
                        合計点数10_TextBox.Text = 合計点数10.ToString
                        合計点数20_TextBox.Text = 合計点数20.ToString
                        合計点数30_TextBox.Text = 合計点数30.ToString
                        合計点数40_TextBox.Text = 合計点数40.ToString
                    End If
                    X点10_TextBox.Text = X10.ToString
                    X点20_TextBox.Text = X20.ToString
                    X点30_TextBox.Text = X30.ToString
                    X点40_TextBox.Text = X40.ToString

                    ' For 競技名 0 the extra shot 61 appears whenever its score is non-zero; unlike
                    ' the checkbox handler there is no 弾数 check here.
                    If 競技名 = 0 Then
                        If ファイナルCheckBox.Checked = True Then
                            合計点数50_TextBox.Text = 合計点数50.ToString("F1")
                            合計点数60_TextBox.Text = 合計点数60.ToString("F1")
                            合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40 + 合計点数50 + 合計点数60).ToString("F1")
                        Else
                            合計点数50_TextBox.Text = 合計点数50.ToString
                            合計点数60_TextBox.Text = 合計点数60.ToString
                            合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40 + 合計点数50 + 合計点数60).ToString
                        End If
                        X点50_TextBox.Text = X50.ToString
                        X点60_TextBox.Text = X60.ToString
                        X点合計_TextBox.Text = (X10 + X20 + X30 + X40 + X50 + X60).ToString
                        If data1(61).Tokuten = 0 Then
                            点数61_TextBox1.Text = ""
                        Else
                            If ファイナルCheckBox.Checked = True Then
                                点数61_TextBox1.Text = data1(61).Tokuten.ToString("F1")
                            Else
                                点数61_TextBox1.Text = Math.Floor(data1(61).Tokuten).ToString
                            End If
                        End If

                    ElseIf 競技名 = 1 Then
                        合計点数50_TextBox.Text = ""
                        合計点数60_TextBox.Text = ""
                        ' Under 競技名 1 the fifth and sixth block fields are blanked, so nothing
                        ' from an earlier six-block display stays visible.
                        X点50_TextBox.Text = ""
                        X点60_TextBox.Text = ""

                        If ファイナルCheckBox.Checked = True Then
                            合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40).ToString("F1")
                        Else
                            合計点数_TextBox.Text = (合計点数10 + 合計点数20 + 合計点数30 + 合計点数40).ToString
                        End If

                        If data1(41).Tokuten = 0 Then
                            点数61_TextBox1.Text = ""
                        Else
                            If ファイナルCheckBox.Checked = True Then
                                点数61_TextBox1.Text = data1(41).Tokuten.ToString("F1")
                            Else
                                点数61_TextBox1.Text = Math.Floor(data1(41).Tokuten).ToString
                            End If
                        End If
                        X点合計_TextBox.Text = (X10 + X20 + X30 + X40).ToString
                    End If

                    弾数1_10Button.PerformClick()
                End Using
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Builds the write text with 書き込みファイル作成 before the dialog opens, then saves 書き込み_TextBox as
    ''' Shift_JIS to the chosen path; cancelling writes nothing.
    ''' </summary>
    Private Sub 保存ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 保存ToolStripMenuItem.Click

        'ファイル書き込み内容作成
        Dim dataEnc As System.Text.Encoding

        Dim sfd As New SaveFileDialog()
        dataEnc = System.Text.Encoding.GetEncoding("shift_jis")


        ' The default name is the player name, an underscore, the local time to the second with
        ' Japanese unit characters, and the .koto extension.
        sfd.FileName = 選手名_TextBox.Text + "_" + Date.Now.ToString("yyyy年MM月dd日HH時mm分ss秒") + ".koto"
        sfd.InitialDirectory = System.Environment.GetFolderPath(
        System.Environment.SpecialFolder.Personal)
        sfd.Filter = "ファイル(*.koto)|*.koto|すべてのファイル(*.*)|*.*"
        sfd.FilterIndex = 1
        sfd.Title = "保存先のファイルを選択してください"
        sfd.RestoreDirectory = True
        ' OverwritePrompt asks before an existing file is replaced; WriteAllText then replaces its
        ' whole content.
        sfd.OverwritePrompt = True
        sfd.CheckPathExists = True

        書き込みファイル作成()
        If sfd.ShowDialog() = DialogResult.OK Then

            Try
                ' Write errors such as a locked or read-only path are shown in a message box
                ' instead of propagating.
                System.IO.File.WriteAllText(sfd.FileName, 書き込み_TextBox.Text, dataEnc)
            Catch ex As Exception
                MsgBox(ex.Message & vbCrLf)
            End Try
        End If
    End Sub

    Private Sub 終了ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 終了ToolStripMenuItem.Click
        Close()
    End Sub

    ''' <summary>
    ''' Builds the sheet into 印刷_TextBox, hands it to pd_PrintPage through printingText,
    ''' printingPosition and printFont, and prints through a PrintDialog.
    ''' </summary>
    Private Sub 印刷ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles 印刷ToolStripMenuItem.Click

        ' 競技名 1 uses the 40-shot layout; every other value uses 印刷ファイル作成60.
        If 競技名 = 1 Then
            印刷ファイル作成40()
        Else
            印刷ファイル作成60()
        End If

        printingText = 印刷_TextBox.Text
        ' Position 0 tells pd_PrintPage it is on the first page, so it normalizes line breaks and
        ' starts from the top of the text.
        printingPosition = 0
        printFont = New System.Drawing.Font("ＭＳ ゴシック", 12.5F)


        Dim pd As New PrintDocument()
        '印刷イベントのハンドラを追加
        AddHandler pd.PrintPage, AddressOf pd_PrintPage

        'PrintDialogオブジェクトの作成
        Dim printDlg As New PrintDialog()
        'PrintDocumentの指定
        printDlg.Document = pd
        'ダイアログを表示する
        If (printDlg.ShowDialog() = DialogResult.OK) Then
            'OKがクリックされたとき、印刷する
            pd.Print()

        End If
        ' PrintDocument.Print raises every PrintPage event before it returns, so the font is no
        ' longer needed here; it is disposed after a cancelled dialog as well.
        printFont.Dispose()
    End Sub

    ''' <summary>
    ''' Prints as many lines as fit on one page, resuming at printingPosition, and asks for another
    ''' page while text remains.
    ''' </summary>
    Private Sub pd_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        If printingPosition = 0 Then
            '改行コードをvbLfに統一する
            printingText = printingText.Replace(vbCrLf, vbLf)
            ' CRLF is replaced first so each pair becomes one LF; replacing CR first would turn
            ' every pair into two breaks.
            printingText = printingText.Replace(vbCr, vbLf)
        End If

        '印字開始座標
        Dim x As Integer = e.MarginBounds.Left
        ' y is Integer, so each added line height is rounded to whole units.
        Dim y As Integer = e.MarginBounds.Top
        'ページの印字可能な領域(下端座標)を超えておらず、
        '次の対象文字列があるならば、繰り返し
        Do While e.MarginBounds.Bottom > y + printFont.Height AndAlso _
          printingPosition < printingText.Length
            '一行ごとの文字列を取得する
            Dim line As String = ""
            'なくなったら改行か終了
            Do
                ' OrElse tests the end before indexing, so the character read is never out of
                ' range; a LF or the end finishes the line and the position steps past it.
                If printingPosition >= printingText.Length OrElse printingText(printingPosition) = vbLf Then
                    '改行で終わり
                    printingPosition += 1
                    Exit Do
                End If
                '印字幅チェックを行う。
                line &= printingText(printingPosition)
                ' Characters are added one at a time and measured; the first one that overflows
                ' the margin width is dropped and, as the position is not advanced, it starts the
                ' next line. With room for three characters, abcd prints abc and d begins the
                ' following line.
                If e.Graphics.MeasureString(line, printFont).Width > _
                  e.MarginBounds.Width Then
                    '印字幅を超えた時、1文字削って対象文字列終端
                    line = line.Substring(0, line.Length - 1)
                    Exit Do
                End If
                printingPosition += 1
            Loop

            '文字列を印字する
            e.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, x, y)
            '次の印字開始座標へ移動する
            y += printFont.GetHeight(e.Graphics)
        Loop

        '印字する文字列がまだ残っているか調べる
        If printingPosition >= printingText.Length Then
            '残っていないなら、改ページしない
            e.HasMorePages = False
            ' Resetting to 0 after the last page lets a later print job start from the top and
            ' normalize again.
            printingPosition = 0
        Else
            '残っている時は、改ページする
            e.HasMorePages = True
        End If
    End Sub


    ''' <summary>
    ''' Page routine with the same body as pd_PrintPage, working on the same printingText,
    ''' printingPosition and printFont fields.
    ''' </summary>
    Private Sub pp_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        If printingPosition = 0 Then
            '改行コードをvbLfに統一する
            printingText = printingText.Replace(vbCrLf, vbLf)
            printingText = printingText.Replace(vbCr, vbLf)
        End If

        '印字開始座標
        Dim x As Integer = e.MarginBounds.Left
        Dim y As Integer = e.MarginBounds.Top
        'ページの印字可能な領域(下端座標)を超えておらず、
        '次の対象文字列があるならば、繰り返し
        Do While e.MarginBounds.Bottom > y + printFont.Height AndAlso _
          printingPosition < printingText.Length
            '一行ごとの文字列を取得する
            Dim line As String = ""
            'なくなったら改行か終了
            Do
                If printingPosition >= printingText.Length OrElse printingText(printingPosition) = vbLf Then
                    '改行で終わり
                    printingPosition += 1
                    Exit Do
                End If
                '印字幅チェックを行う。
                line &= printingText(printingPosition)
                If e.Graphics.MeasureString(line, printFont).Width > _
                  e.MarginBounds.Width Then
                    '印字幅を超えた時、1文字削って対象文字列終端
                    line = line.Substring(0, line.Length - 1)
                    Exit Do
                End If
                printingPosition += 1
            Loop

            '文字列を印字する
            e.Graphics.DrawString(line, printFont, System.Drawing.Brushes.Black, x, y)
            '次の印字開始座標へ移動する
            y += printFont.GetHeight(e.Graphics)
        Loop

        '印字する文字列がまだ残っているか調べる
        If printingPosition >= printingText.Length Then
            '残っていないなら、改ページしない
            e.HasMorePages = False
            printingPosition = 0
        Else
            '残っている時は、改ページする
            e.HasMorePages = True
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds 印刷_TextBox as a 40-shot sheet: a header line, one line per shot from l_data, a
    ''' subtotal line after each ten shots and a closing grand-total line.
    ''' </summary>
    Public Sub 印刷ファイル作成40()

        印刷_TextBox.Text = ""

        印刷_TextBox.AppendText("種目: " & 競技名_ComboBox.SelectedItem & kuuhaku(3) & "所属:" & 所属_TextBox.Text & kuuhaku(3) & "氏名: " & 選手名_TextBox.Text & vbCrLf)
        印刷_TextBox.AppendText(vbCrLf)

        Dim i, j As Integer
        Dim s1, s2 As String

        ' goukei10 and goukei100 are per-block sums reset after every tenth shot; goukei20 and
        ' goukei200 run over all 40 shots and are never reset.
        Dim goukei10 As Integer = 0
        Dim goukei100 As Decimal
        Dim goukei20 As Integer = 0
        Dim goukei200 As Decimal
        ' Counts shots above 10.39 across all 40, a fixed bound separate from X点.
        Dim X10総合計 As Integer = 0

        印刷_TextBox.AppendText(kuuhaku(7) + "得点" + kuuhaku(10) + "X圏" + kuuhaku(3) + "方向" + vbCrLf)
        j = 0
        ' Always 40 entries whatever 弾数 is, so unfired entries add whatever data1 holds for them.
        For i = 1 To 40
            印刷_TextBox.AppendText(l_data(i))

            ' Floor before the Integer conversion truncates, so 10.4 becomes 10 and 9.9 becomes 9.
            Dim 整数得点 As Integer = Math.Floor(data1(i).Tokuten)
            If 整数得点 > 9 Then
                s1 = 整数得点.ToString
            Else
                s1 = kuuhaku(1) + 整数得点.ToString
            End If

            Dim 得点 As Decimal = data1(i).Tokuten
            If 得点 > 9.9 Then
                s2 = 得点.ToString("F1")
            Else
                s2 = kuuhaku(1) + 得点.ToString("F1")
            End If

            goukei10 += 整数得点
            goukei100 += 得点

            goukei20 += 整数得点
            goukei200 += 得点

            ' With one-decimal scores this means 10.4 and above.
            If 得点 > 10.39 Then
                X10総合計 += 1
            End If

            j = j + 1

            ' j counts shots in the current block; reaching 10 closes the block, so subtotal lines
            ' follow shots 10, 20, 30 and 40.
            If j >= 10 Then

                ' The block's decimal sum is cut to one decimal: 95.37 gives 953.7, floored to
                ' 953, then 95.3.
                goukei100 = Math.Floor(goukei100 * 10) / 10

                印刷_TextBox.AppendText(vbCrLf)
                印刷_TextBox.AppendText("合計" + kuuhaku(3))
                ' The two checks pad the integer subtotal to three characters: 95 gets one space,
                ' 5 gets two and 100 gets none.
                If goukei10 < 10 Then
                    印刷_TextBox.AppendText(kuuhaku(1))
                End If
                If goukei10 < 100 Then
                    印刷_TextBox.AppendText(kuuhaku(1))
                End If

                印刷_TextBox.AppendText(goukei10.ToString + kuuhaku(3))
                ' The decimal subtotal is padded the same way before F1 formatting: 95.3 gets one
                ' space and 100.2 none.
                If goukei100 < 10 Then
                    印刷_TextBox.AppendText(kuuhaku(1))
                End If
                If goukei100 < 100 Then
                    印刷_TextBox.AppendText(kuuhaku(1))
                End If

                印刷_TextBox.AppendText(goukei100.ToString("F1"))

                印刷_TextBox.AppendText(vbCrLf)
                印刷_TextBox.AppendText(vbCrLf)

                ' Only the block sums and j restart; the running totals carry on into the next
                ' block.
                goukei10 = 0
                goukei100 = 0
                j = 0
            Else
                印刷_TextBox.AppendText(vbCrLf)
            End If
        Next

        印刷_TextBox.AppendText(vbCrLf)
        印刷_TextBox.AppendText("総合計" + kuuhaku(1) + goukei20.ToString + kuuhaku(3) + goukei200.ToString("F1") + kuuhaku(3) + "X圏合計" + kuuhaku(1) + X10総合計.ToString)

    End Sub

End Class
