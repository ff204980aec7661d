' Drives the form's 開始/終了 cycle, the switch into 本射 mode, paging through recorded entries ten at a
' time, stepping through single entries, and timed redraws. All handlers share the data1 record
' array, whose Tokuten, Hokou, Xpos, Ypos and Kiseki fields they read or reset, and flags such as
' 開始_flag, 本射_flag, 本射標的_flag and 弾数_Button_flag. 開始_Button_Click clears data1 and disables the
' file menu, page, step and replay controls. 終了_Button_Click re-enables them, after which the page
' buttons fill the ten score boxes and arrow slots from data1 and UP/Down step one entry at a
' time. Timer1 counts ticks on Trigger_timer and 自動再生_timer to delay redraws, while SleepDoEvents
' waits without freezing the window.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing

Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Switches the form into 本射 mode by recolouring the two mode buttons and setting 本射_flag and
    ''' 本射標的_flag, which Timer1_Tick later reads to choose its redraw. It also unlocks the
    ''' single-entry boxes and the 自動再生 checkbox, which it leaves unchecked. It then clears the
    ''' target, redraws entries already counted by 弾数, resets 試射弾数 to 1 and sends "R" over
    ''' SerialPort1.
    ''' </summary>
    Private Sub 本射_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 本射_Button.Click
        試射_Button.BackColor = Color.LightGray
        本射_Button.BackColor = Color.Orange
        本射_flag = True
        本射標的_flag = True
        弾数2_TextBox.Enabled = True
        得点2_TextBox.Enabled = True
        自動再生_CheckBox.Visible = True
        自動再生_CheckBox.Checked = False
        自動再生_CheckBox.Enabled = True
        再表示_Button.Enabled = True
        標的クリア()
        得点_TextBox.Text = ""
        ' 開始_Button_Click sets 弾数 to 1, so nothing is redrawn until the counter has moved on; for
        ' example 弾数 = 4 passes 3 to 着弾点表示2.
        If (弾数 > 1) Then
            着弾点表示2(弾数 - 1)
        End If
        試射弾数 = 1
        ' Any exception from Write is caught and dropped, so the mode switch above stays in effect
        ' even when the port is closed or the write fails.
        Try
            SerialPort1.Write("R")
        Catch ex1 As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Prepares a new run. It makes sure the serial port is open, locks the file menu items and the
    ''' browsing controls, forces 試射 mode by clicking that button, and resets every data1 record and
    ''' every score, total and arrow display. 終了_Button_Click undoes the locking.
    ''' </summary>
    Private Sub 開始_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開始_Button.Click
        Dim result1 As Windows.Forms.DialogResult
        Dim 弾数_count As Integer
        Dim 調弾 As Integer

        ' When the port is closed the user chooses: Yes tries 接続(), No leaves the handler, and any
        ' other result falls through to the second check below.
        If SerialPort1.IsOpen = False Then            '' シリアルポートが開いていないとき
            'ターゲットと接続していないときは選択を促す
            result1 = MessageBox.Show("ターゲットと接続されていません！接続しますか？", "エラー", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2)
            If result1 = Windows.Forms.DialogResult.Yes Then
                接続()
            ElseIf result1 = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
            End If
        End If

        ' The port is checked again because 接続() may not have opened it; without this check the
        ' controls would be locked for a run that cannot receive data.
        If SerialPort1.IsOpen = False Then            '' シリアルポートが開いていないとき
            Exit Sub
        End If

        開くToolStripMenuItem.Enabled = False
        保存ToolStripMenuItem.Enabled = False
        印刷ToolStripMenuItem.Enabled = False
        終了ToolStripMenuItem.Enabled = False

        試射_Button.Enabled = True
        本射_Button.Enabled = True
        開始_flag = True
        弾数 = 1
        試射_Button.PerformClick()
        開始_Button.BackColor = Color.Orange
        終了_Button.BackColor = Color.LightGray
        保存_Button.Enabled = False
        読み込み_Button.Enabled = False

        ' Index 0 of data1 is skipped, so entries are numbered from 1, matching the page buttons,
        ' which read data1(1) to data1(60). Every record gets score 0, Hokou 0, and 9999 in both
        ' coordinates and in each trace point.
        For 調弾 = 1 To data1.Length - 1
            data1(調弾).Tokuten = 0
            data1(調弾).Xpos = 9999
            data1(調弾).Ypos = 9999
            data1(調弾).Hokou = 0
            ' Clears trace slots 0 to 99, so each Kiseki_X and Kiseki_Y array must have at least
            ' 100 elements or this line throws IndexOutOfRangeException.
            For 弾数_count = 0 To 99
                data1(調弾).Kiseki_X(弾数_count) = 9999
                data1(調弾).Kiseki_Y(弾数_count) = 9999
            Next
        Next

        弾数1_Button.Text = "1"
        弾数2_Button.Text = ""
        弾数3_Button.Text = ""
        弾数4_Button.Text = ""
        弾数5_Button.Text = ""
        弾数6_Button.Text = ""
        弾数7_Button.Text = ""
        弾数8_Button.Text = ""
        弾数9_Button.Text = ""
        弾数10_Button.Text = ""

        点数1_TextBox.Text = ""
        点数2_TextBox.Text = ""
        点数3_TextBox.Text = ""
        点数4_TextBox.Text = ""
        点数5_TextBox.Text = ""
        点数6_TextBox.Text = ""
        点数7_TextBox.Text = ""
        点数8_TextBox.Text = ""
        点数9_TextBox.Text = ""
        点数10_TextBox.Text = ""

        合計点数10_TextBox.Text = ""
        合計点数20_TextBox.Text = ""
        合計点数30_TextBox.Text = ""
        合計点数40_TextBox.Text = ""
        合計点数50_TextBox.Text = ""
        合計点数60_TextBox.Text = ""
        合計点数_TextBox.Text = ""

        ' The X点 totals for each block of ten, and their overall sum, are blanked along with the
        ' score totals above.
        X点10_TextBox.Text = ""
        X点20_TextBox.Text = ""
        X点30_TextBox.Text = ""
        X点40_TextBox.Text = ""
        X点50_TextBox.Text = ""
        X点60_TextBox.Text = ""
        X点合計_TextBox.Text = ""

        点数61_TextBox1.Text = ""


        方向1_PictureBox.Image = 矢印０
        方向2_PictureBox.Image = 矢印０
        方向3_PictureBox.Image = 矢印０
        方向4_PictureBox.Image = 矢印０
        方向5_PictureBox.Image = 矢印０
        方向6_PictureBox.Image = 矢印０
        方向7_PictureBox.Image = 矢印０
        方向8_PictureBox.Image = 矢印０
        方向9_PictureBox.Image = 矢印０
        方向10_PictureBox.Image = 矢印０

        弾数1_Button.Enabled = False
        弾数2_Button.Enabled = False
        弾数3_Button.Enabled = False
        弾数4_Button.Enabled = False
        弾数5_Button.Enabled = False
        弾数6_Button.Enabled = False
        弾数7_Button.Enabled = False
        弾数8_Button.Enabled = False
        弾数9_Button.Enabled = False
        弾数10_Button.Enabled = False

        弾数1_10Button.Enabled = False
        弾数11_20Button.Enabled = False
        弾数21_30Button.Enabled = False
        弾数31_40Button.Enabled = False
        弾数41_50Button.Enabled = False
        弾数51_60Button.Enabled = False

        得点_TextBox.Text = ""

        標的クリア()

        再生_Button.Enabled = False
        ' UP and Down stay disabled until 終了_Button_Click, so the single-entry view cannot be
        ' changed while 開始_flag is set.
        UP_Button.Enabled = False
        Down_Button.Enabled = False
        競技名_ComboBox.Enabled = False

        ' The header printout happens only when Printer_CheckBox is ticked; 終了_Button_Click tests
        ' the same box for its closing printout.
        If Printer_CheckBox.Checked = True Then
            競技名印刷()
        End If

    End Sub

    ''' <summary>
    ''' Ends a run by reversing 開始_Button_Click: it disables the mode buttons and re-enables the
    ''' page buttons, UP/Down, replay, save/load, the 競技名 combo box and the file menu items. It
    ''' prints the end sheet only when a run was actually started, then clears 開始_flag, sets
    ''' 本射標的_flag and resets 試射弾数 to 1.
    ''' </summary>
    Private Sub 終了_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 終了_Button.Click
        試射_Button.BackColor = Color.Orange
        本射_Button.BackColor = Color.LightGray
        試射_Button.Enabled = False
        本射_Button.Enabled = False

        開始_Button.BackColor = Color.LightGray
        終了_Button.BackColor = Color.Orange

        弾数1_Button.Enabled = True
        弾数2_Button.Enabled = True
        弾数3_Button.Enabled = True
        弾数4_Button.Enabled = True
        弾数5_Button.Enabled = True
        弾数6_Button.Enabled = True
        弾数7_Button.Enabled = True
        弾数8_Button.Enabled = True
        弾数9_Button.Enabled = True
        弾数10_Button.Enabled = True

        弾数1_10Button.Enabled = True
        弾数11_20Button.Enabled = True
        弾数21_30Button.Enabled = True
        弾数31_40Button.Enabled = True

        ' Pages 41–50 and 51–60 are unlocked only when 競技名 is 0; for any other value they stay
        ' disabled, as 開始_Button_Click left them.
        If 競技名 = 0 Then
            弾数41_50Button.Enabled = True
            弾数51_60Button.Enabled = True
        End If
        再生_Button.Enabled = True
        UP_Button.Enabled = True
        Down_Button.Enabled = True

        保存_Button.Enabled = True
        読み込み_Button.Enabled = True
        競技名_ComboBox.Enabled = True
        ' Because 開始_flag is cleared right after this block, a second click on 終了 prints nothing
        ' more until 開始 is pressed again.
        If 開始_flag = True Then
            If Printer_CheckBox.Checked = True Then
                終了印刷()
            End If
        End If
        開始_flag = False
        本射標的_flag = True
        開くToolStripMenuItem.Enabled = True
        保存ToolStripMenuItem.Enabled = True
        印刷ToolStripMenuItem.Enabled = True
        終了ToolStripMenuItem.Enabled = True
        試射弾数 = 1
    End Sub

    ''' <summary>
    ''' Shows entries 1–10. It relabels the ten entry buttons, fills 点数1–10 from data1(1..10), sets
    ''' the ten arrow slots from each Hokou, and passes 10 to 着弾点表示2. It then sets 弾数_Button_flag to
    ''' 0 and makes entry 1 the current single entry, copying its score text into 得点2_TextBox.
    ''' </summary>
    Private Sub 弾数1_10Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数1_10Button.Click

        弾数1_Button.Text = "1"
        弾数2_Button.Text = "2"
        弾数3_Button.Text = "3"
        弾数4_Button.Text = "4"
        弾数5_Button.Text = "5"
        弾数6_Button.Text = "6"
        弾数7_Button.Text = "7"
        弾数8_Button.Text = "8"
        弾数9_Button.Text = "9"
        弾数10_Button.Text = "10"

        ' With ファイナルCheckBox ticked, scores keep one decimal ("F1", so 9.7 shows as "9.7");
        ' otherwise they are floored to a whole number (9.7 shows as "9", and 10.0 as "10").
        If ファイナルCheckBox.Checked Then
            点数1_TextBox.Text = data1(1).Tokuten.ToString("F1")
            点数2_TextBox.Text = data1(2).Tokuten.ToString("F1")
            点数3_TextBox.Text = data1(3).Tokuten.ToString("F1")
            点数4_TextBox.Text = data1(4).Tokuten.ToString("F1")
            点数5_TextBox.Text = data1(5).Tokuten.ToString("F1")
            点数6_TextBox.Text = data1(6).Tokuten.ToString("F1")
            点数7_TextBox.Text = data1(7).Tokuten.ToString("F1")
            点数8_TextBox.Text = data1(8).Tokuten.ToString("F1")
            点数9_TextBox.Text = data1(9).Tokuten.ToString("F1")
            点数10_TextBox.Text = data1(10).Tokuten.ToString("F1")
        Else
            点数1_TextBox.Text = Math.Floor(data1(1).Tokuten).ToString
            点数2_TextBox.Text = Math.Floor(data1(2).Tokuten).ToString
            点数3_TextBox.Text = Math.Floor(data1(3).Tokuten).ToString
            点数4_TextBox.Text = Math.Floor(data1(4).Tokuten).ToString
            点数5_TextBox.Text = Math.Floor(data1(5).Tokuten).ToString
            点数6_TextBox.Text = Math.Floor(data1(6).Tokuten).ToString
            点数7_TextBox.Text = Math.Floor(data1(7).Tokuten).ToString
            点数8_TextBox.Text = Math.Floor(data1(8).Tokuten).ToString
            点数9_TextBox.Text = Math.Floor(data1(9).Tokuten).ToString
            点数10_TextBox.Text = Math.Floor(data1(10).Tokuten).ToString
        End If

        方向１表示(data1(1).Hokou)
        方向２表示(data1(2).Hokou)
        方向３表示(data1(3).Hokou)
        方向４表示(data1(4).Hokou)
        方向５表示(data1(5).Hokou)
        方向６表示(data1(6).Hokou)
        方向７表示(data1(7).Hokou)
        方向８表示(data1(8).Hokou)
        方向９表示(data1(9).Hokou)
        方向１０表示(data1(10).Hokou)

        着弾点表示2(10)
        弾数_Button_flag = 0
        弾数2_TextBox.Text = "1"
        得点2_TextBox.Text = 点数1_TextBox.Text

    End Sub

    ''' <summary>
    ''' Same steps as the 1–10 page with an offset of 10: the boxes show data1(11..20), the redraw
    ''' gets 20, and the current entry becomes 11.
    ''' </summary>
    Private Sub 弾数11_20Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数11_20Button.Click

        弾数1_Button.Text = "11"
        弾数2_Button.Text = "12"
        弾数3_Button.Text = "13"
        弾数4_Button.Text = "14"
        弾数5_Button.Text = "15"
        弾数6_Button.Text = "16"
        弾数7_Button.Text = "17"
        弾数8_Button.Text = "18"
        弾数9_Button.Text = "19"
        弾数10_Button.Text = "20"

        ' Same display rule as the first page: one decimal when ファイナルCheckBox is ticked, the
        ' whole-number floor otherwise.
        If ファイナルCheckBox.Checked Then
            点数1_TextBox.Text = data1(11).Tokuten.ToString("F1")
            点数2_TextBox.Text = data1(12).Tokuten.ToString("F1")
            点数3_TextBox.Text = data1(13).Tokuten.ToString("F1")
            点数4_TextBox.Text = data1(14).Tokuten.ToString("F1")
            点数5_TextBox.Text = data1(15).Tokuten.ToString("F1")
            点数6_TextBox.Text = data1(16).Tokuten.ToString("F1")
            点数7_TextBox.Text = data1(17).Tokuten.ToString("F1")
            点数8_TextBox.Text = data1(18).Tokuten.ToString("F1")
            点数9_TextBox.Text = data1(19).Tokuten.ToString("F1")
            点数10_TextBox.Text = data1(20).Tokuten.ToString("F1")
        Else
            点数1_TextBox.Text = Math.Floor(data1(11).Tokuten).ToString
            点数2_TextBox.Text = Math.Floor(data1(12).Tokuten).ToString
            点数3_TextBox.Text = Math.Floor(data1(13).Tokuten).ToString
            点数4_TextBox.Text = Math.Floor(data1(14).Tokuten).ToString
            点数5_TextBox.Text = Math.Floor(data1(15).Tokuten).ToString
            点数6_TextBox.Text = Math.Floor(data1(16).Tokuten).ToString
            点数7_TextBox.Text = Math.Floor(data1(17).Tokuten).ToString
            点数8_TextBox.Text = Math.Floor(data1(18).Tokuten).ToString
            点数9_TextBox.Text = Math.Floor(data1(19).Tokuten).ToString
            点数10_TextBox.Text = Math.Floor(data1(20).Tokuten).ToString
        End If

        方向１表示(data1(11).Hokou)
        方向２表示(data1(12).Hokou)
        方向３表示(data1(13).Hokou)
        方向４表示(data1(14).Hokou)
        方向５表示(data1(15).Hokou)
        方向６表示(data1(16).Hokou)
        方向７表示(data1(17).Hokou)
        方向８表示(data1(18).Hokou)
        方向９表示(data1(19).Hokou)
        方向１０表示(data1(20).Hokou)

        着弾点表示2(20)
        弾数_Button_flag = 0
        弾数2_TextBox.Text = "11"
        得点2_TextBox.Text = 点数1_TextBox.Text

    End Sub

    ''' <summary>
    ''' Offset-20 copy of the page handler: it shows data1(21..30), passes 30 to 着弾点表示2 and makes
    ''' entry 21 current.
    ''' </summary>
    Private Sub 弾数21_30Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数21_30Button.Click

        弾数1_Button.Text = "21"
        弾数2_Button.Text = "22"
        弾数3_Button.Text = "23"
        弾数4_Button.Text = "24"
        弾数5_Button.Text = "25"
        弾数6_Button.Text = "26"
        弾数7_Button.Text = "27"
        弾数8_Button.Text = "28"
        弾数9_Button.Text = "29"
        弾数10_Button.Text = "30"

        If ファイナルCheckBox.Checked Then
            点数1_TextBox.Text = data1(21).Tokuten.ToString("F1")
            点数2_TextBox.Text = data1(22).Tokuten.ToString("F1")
            点数3_TextBox.Text = data1(23).Tokuten.ToString("F1")
            点数4_TextBox.Text = data1(24).Tokuten.ToString("F1")
            点数5_TextBox.Text = data1(25).Tokuten.ToString("F1")
            点数6_TextBox.Text = data1(26).Tokuten.ToString("F1")
            点数7_TextBox.Text = data1(27).Tokuten.ToString("F1")
            点数8_TextBox.Text = data1(28).Tokuten.ToString("F1")
            点数9_TextBox.Text = data1(29).Tokuten.ToString("F1")
            点数10_TextBox.Text = data1(30).Tokuten.ToString("F1")
        Else
            点数1_TextBox.Text = Math.Floor(data1(21).Tokuten).ToString
            点数2_TextBox.Text = Math.Floor(data1(22).Tokuten).ToString
            点数3_TextBox.Text = Math.Floor(data1(23).Tokuten).ToString
            点数4_TextBox.Text = Math.Floor(data1(24).Tokuten).ToString
            点数5_TextBox.Text = Math.Floor(data1(25).Tokuten).ToString
            点数6_TextBox.Text = Math.Floor(data1(26).Tokuten).ToString
            点数7_TextBox.Text = Math.Floor(data1(27).Tokuten).ToString
            点数8_TextBox.Text = Math.Floor(data1(28).Tokuten).ToString
            点数9_TextBox.Text = Math.Floor(data1(29).Tokuten).ToString
            点数10_TextBox.Text = Math.Floor(data1(30).Tokuten).ToString
        End If

        方向１表示(data1(21).Hokou)
        方向２表示(data1(22).Hokou)
        方向３表示(data1(23).Hokou)
        方向４表示(data1(24).Hokou)
        方向５表示(data1(25).Hokou)
        方向６表示(data1(26).Hokou)
        方向７表示(data1(27).Hokou)
        方向８表示(data1(28).Hokou)
        方向９表示(data1(29).Hokou)
        方向１０表示(data1(30).Hokou)

        着弾点表示2(30)
        弾数_Button_flag = 0
        弾数2_TextBox.Text = "21"
        得点2_TextBox.Text = 点数1_TextBox.Text

    End Sub

    ''' <summary>
    ''' Offset-30 copy of the page handler: it shows data1(31..40), passes 40 to 着弾点表示2 and makes
    ''' entry 31 current.
    ''' </summary>
    Private Sub 弾数31_40Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数31_40Button.Click

        弾数1_Button.Text = "31"
        弾数2_Button.Text = "32"
        弾数3_Button.Text = "33"
        弾数4_Button.Text = "34"
        弾数5_Button.Text = "35"
        弾数6_Button.Text = "36"
        弾数7_Button.Text = "37"
        弾数8_Button.Text = "38"
        弾数9_Button.Text = "39"
        弾数10_Button.Text = "40"

        If ファイナルCheckBox.Checked Then
            点数1_TextBox.Text = data1(31).Tokuten.ToString("F1")
            点数2_TextBox.Text = data1(32).Tokuten.ToString("F1")
            点数3_TextBox.Text = data1(33).Tokuten.ToString("F1")
            点数4_TextBox.Text = data1(34).Tokuten.ToString("F1")
            点数5_TextBox.Text = data1(35).Tokuten.ToString("F1")
            点数6_TextBox.Text = data1(36).Tokuten.ToString("F1")
            点数7_TextBox.Text = data1(37).Tokuten.ToString("F1")
            点数8_TextBox.Text = data1(38).Tokuten.ToString("F1")
            点数9_TextBox.Text = data1(39).Tokuten.ToString("F1")
            点数10_TextBox.Text = data1(40).Tokuten.ToString("F1")
        Else
            点数1_TextBox.Text = Math.Floor(data1(31).Tokuten).ToString
            点数2_TextBox.Text = Math.Floor(data1(32).Tokuten).ToString
            点数3_TextBox.Text = Math.Floor(data1(33).Tokuten).ToString
            点数4_TextBox.Text = Math.Floor(data1(34).Tokuten).ToString
            点数5_TextBox.Text = Math.Floor(data1(35).Tokuten).ToString
            点数6_TextBox.Text = Math.Floor(data1(36).Tokuten).ToString
            点数7_TextBox.Text = Math.Floor(data1(37).Tokuten).ToString
            点数8_TextBox.Text = Math.Floor(data1(38).Tokuten).ToString
            点数9_TextBox.Text = Math.Floor(data1(39).Tokuten).ToString
            点数10_TextBox.Text = Math.Floor(data1(40).Tokuten).ToString
        End If

        方向１表示(data1(31).Hokou)
        方向２表示(data1(32).Hokou)
        方向３表示(data1(33).Hokou)
        方向４表示(data1(34).Hokou)
        方向５表示(data1(35).Hokou)
        方向６表示(data1(36).Hokou)
        方向７表示(data1(37).Hokou)
        方向８表示(data1(38).Hokou)
        方向９表示(data1(39).Hokou)
        方向１０表示(data1(40).Hokou)

        着弾点表示2(40)
        弾数_Button_flag = 0
        弾数2_TextBox.Text = "31"
        得点2_TextBox.Text = 点数1_TextBox.Text

    End Sub

    ''' <summary>
    ''' Offset-40 copy of the page handler. Its button is enabled by 終了_Button_Click only when 競技名
    ''' is 0; it shows data1(41..50) and makes entry 41 current.
    ''' </summary>
    Private Sub 弾数41_50Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数41_50Button.Click

        弾数1_Button.Text = "41"
        弾数2_Button.Text = "42"
        弾数3_Button.Text = "43"
        弾数4_Button.Text = "44"
        弾数5_Button.Text = "45"
        弾数6_Button.Text = "46"
        弾数7_Button.Text = "47"
        弾数8_Button.Text = "48"
        弾数9_Button.Text = "49"
        弾数10_Button.Text = "50"

        If ファイナルCheckBox.Checked Then
            点数1_TextBox.Text = data1(41).Tokuten.ToString("F1")
            点数2_TextBox.Text = data1(42).Tokuten.ToString("F1")
            点数3_TextBox.Text = data1(43).Tokuten.ToString("F1")
            点数4_TextBox.Text = data1(44).Tokuten.ToString("F1")
            点数5_TextBox.Text = data1(45).Tokuten.ToString("F1")
            点数6_TextBox.Text = data1(46).Tokuten.ToString("F1")
            点数7_TextBox.Text = data1(47).Tokuten.ToString("F1")
            点数8_TextBox.Text = data1(48).Tokuten.ToString("F1")
            点数9_TextBox.Text = data1(49).Tokuten.ToString("F1")
            点数10_TextBox.Text = data1(50).Tokuten.ToString("F1")
        Else
            点数1_TextBox.Text = Math.Floor(data1(41).Tokuten).ToString
            点数2_TextBox.Text = Math.Floor(data1(42).Tokuten).ToString
            点数3_TextBox.Text = Math.Floor(data1(43).Tokuten).ToString
            点数4_TextBox.Text = Math.Floor(data1(44).Tokuten).ToString
            点数5_TextBox.Text = Math.Floor(data1(45).Tokuten).ToString
            点数6_TextBox.Text = Math.Floor(data1(46).Tokuten).ToString
            点数7_TextBox.Text = Math.Floor(data1(47).Tokuten).ToString
            点数8_TextBox.Text = Math.Floor(data1(48).Tokuten).ToString
            点数9_TextBox.Text = Math.Floor(data1(49).Tokuten).ToString
            点数10_TextBox.Text = Math.Floor(data1(50).Tokuten).ToString
        End If

        方向１表示(data1(41).Hokou)
        方向２表示(data1(42).Hokou)
        方向３表示(data1(43).Hokou)
        方向４表示(data1(44).Hokou)
        方向５表示(data1(45).Hokou)
        方向６表示(data1(46).Hokou)
        方向７表示(data1(47).Hokou)
        方向８表示(data1(48).Hokou)
        方向９表示(data1(49).Hokou)
        方向１０表示(data1(50).Hokou)

        着弾点表示2(50)
        弾数_Button_flag = 0
        弾数2_TextBox.Text = "41"
        得点2_TextBox.Text = 点数1_TextBox.Text

    End Sub

    ''' <summary>
    ''' Offset-50 copy of the page handler, under the same 競技名 = 0 condition. It reads
    ''' data1(51..60), the highest index any page reads, passes 60 to 着弾点表示2 and makes entry 51
    ''' current.
    ''' </summary>
    Private Sub 弾数51_60Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数51_60Button.Click

        弾数1_Button.Text = "51"
        弾数2_Button.Text = "52"
        弾数3_Button.Text = "53"
        弾数4_Button.Text = "54"
        弾数5_Button.Text = "55"
        弾数6_Button.Text = "56"
        弾数7_Button.Text = "57"
        弾数8_Button.Text = "58"
        弾数9_Button.Text = "59"
        弾数10_Button.Text = "60"

        If ファイナルCheckBox.Checked Then
            点数1_TextBox.Text = data1(51).Tokuten.ToString("F1")
            点数2_TextBox.Text = data1(52).Tokuten.ToString("F1")
            点数3_TextBox.Text = data1(53).Tokuten.ToString("F1")
            点数4_TextBox.Text = data1(54).Tokuten.ToString("F1")
            点数5_TextBox.Text = data1(55).Tokuten.ToString("F1")
            点数6_TextBox.Text = data1(56).Tokuten.ToString("F1")
            点数7_TextBox.Text = data1(57).Tokuten.ToString("F1")
            点数8_TextBox.Text = data1(58).Tokuten.ToString("F1")
            点数9_TextBox.Text = data1(59).Tokuten.ToString("F1")
            点数10_TextBox.Text = data1(60).Tokuten.ToString("F1")
        Else
            点数1_TextBox.Text = Math.Floor(data1(51).Tokuten).ToString
            点数2_TextBox.Text = Math.Floor(data1(52).Tokuten).ToString
            点数3_TextBox.Text = Math.Floor(data1(53).Tokuten).ToString
            点数4_TextBox.Text = Math.Floor(data1(54).Tokuten).ToString
            点数5_TextBox.Text = Math.Floor(data1(55).Tokuten).ToString
            点数6_TextBox.Text = Math.Floor(data1(56).Tokuten).ToString
            点数7_TextBox.Text = Math.Floor(data1(57).Tokuten).ToString
            点数8_TextBox.Text = Math.Floor(data1(58).Tokuten).ToString
            点数9_TextBox.Text = Math.Floor(data1(59).Tokuten).ToString
            点数10_TextBox.Text = Math.Floor(data1(60).Tokuten).ToString
        End If

        方向１表示(data1(51).Hokou)
        方向２表示(data1(52).Hokou)
        方向３表示(data1(53).Hokou)
        方向４表示(data1(54).Hokou)
        方向５表示(data1(55).Hokou)
        方向６表示(data1(56).Hokou)
        方向７表示(data1(57).Hokou)
        方向８表示(data1(58).Hokou)
        方向９表示(data1(59).Hokou)
        方向１０表示(data1(60).Hokou)

        着弾点表示2(60)
        弾数_Button_flag = 0
        弾数2_TextBox.Text = "51"
        得点2_TextBox.Text = 点数1_TextBox.Text

    End Sub
    ''' <summary>
    ''' Steps the current single entry forward by one. The new number is written back to
    ''' 弾数2_TextBox, and its score is always shown with one decimal, whatever ファイナルCheckBox says.
    ''' Its trace and point are redrawn, and 弾数_Button_flag is set to 1, where the page buttons set
    ''' it to 0.
    ''' </summary>
    Private Sub UP_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UP_Button.Click
        Dim 仮弾数 As Integer
        ' With no current entry, for example right after 開始 has cleared the page, there is nothing
        ' to step from, so the handler does nothing.
        If 弾数2_TextBox.Text = "" Then
            Exit Sub
        End If
        仮弾数 = Integer.Parse(弾数2_TextBox.Text)
        仮弾数 = 仮弾数 + 1
        ' Caps the entry at 60, the last entry the page buttons cover; "60" therefore stays "60"
        ' and entry 60 is simply redrawn.
        If 仮弾数 > 60 Then
            仮弾数 = 60
        End If
        弾数2_TextBox.Text = 仮弾数.ToString()
        得点2_TextBox.Text = data1(仮弾数).Tokuten.ToString("F1")
        軌跡再表示(仮弾数, 0)
        着弾点表示4(仮弾数)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Mirror of UP_Button_Click: it steps back by one, shows the score with one decimal, redraws
    ''' trace and point, and sets 弾数_Button_flag to 1.
    ''' </summary>
    Private Sub Down_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Down_Button.Click
        Dim 仮弾数 As Integer
        If 弾数2_TextBox.Text = "" Then
            Exit Sub
        End If
        仮弾数 = Integer.Parse(弾数2_TextBox.Text)
        仮弾数 = 仮弾数 - 1
        ' Entries start at 1 because data1(0) is never used, so "1" stays 1 instead of reaching
        ' index 0.
        If 仮弾数 < 1 Then
            仮弾数 = 1
        End If
        弾数2_TextBox.Text = 仮弾数.ToString()
        得点2_TextBox.Text = data1(仮弾数).Tokuten.ToString("F1")

        軌跡再表示(仮弾数, 0)
        着弾点表示4(仮弾数)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Implements two delays by counting ticks. A counter that some other code sets to 1 or more
    ''' grows by one each tick until it passes its limit; the counter is then reset to 0 and a
    ''' redraw follows. A counter left at 0 stays idle.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        'Timer1のインターバルはデフォルトの100

        If Trigger_timer >= 1 Then
            ' Starting from 1, the counter reaches 51 on the 50th tick, which is about 5 seconds
            ' at the 100 ms interval noted above.
            Trigger_timer = Trigger_timer + 1
            If Trigger_timer > 50 Then
                Trigger_timer = 0
                ' In 本射 mode with 自動再生 unticked, the redraw uses the 弾数 counter. In every other
                ' case, including 本射 with 自動再生 ticked, it uses the 試射弾数 counter.
                If (本射_flag = True) And (自動再生_CheckBox.Checked = False) Then
                    着弾点表示2(弾数 - 1)
                Else
                    着弾点表示3(試射弾数 - 1)
                End If
            End If

        End If

        ' This counter advances only in 本射 mode. Starting from 1, it passes 10 on the 10th tick,
        ' about 1 second, and then redraws using 弾数 - 1.
        If 自動再生_timer >= 1 And 本射_flag = True Then
            自動再生_timer = 自動再生_timer + 1
            If 自動再生_timer > 10 Then
                着弾点表示2(弾数 - 1)
                自動再生_timer = 0
                Exit Sub
            End If

        End If
    End Sub

    ''' <summary>
    ''' Replays the trace of the entry shown in 弾数2_TextBox, with 100 as the second argument. The
    ''' button's orange colour marks a replay in progress.
    ''' </summary>
    Private Sub 再生_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 再生_Button.Click
        Dim 前弾数 As Integer

        ' If window messages are processed while 軌跡再表示2 runs, a second click finds the button
        ' still orange and returns, so two replays cannot run at once.
        If 再生_Button.BackColor = Color.Orange Then
            Exit Sub
        End If
        再生_Button.BackColor = Color.Orange

        ' With no current entry nothing is replayed, but the colour is still reset below so the
        ' button does not stay marked as busy.
        If 弾数2_TextBox.Text <> "" Then
            前弾数 = Integer.Parse(弾数2_TextBox.Text)
            軌跡再表示2(前弾数, 100)
        End If
        再生_Button.BackColor = Color.LightGray
    End Sub

    Private Sub グラフ位置_TrackBar_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Redraws when the display-time choice changes. In 本射 mode it redraws the trace of the current
    ''' single entry, if there is one. Otherwise it calls 軌跡表示(0, True). It then copies the selected
    ''' index to 表示時間_ComboBox2 so the two boxes stay in step.
    ''' </summary>
    Private Sub 表示時間_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 表示時間_ComboBox.SelectedIndexChanged
        Dim 前弾数 As Integer

        ' 本射_flag is read here only to choose which trace method to call; this handler does not
        ' change it.
        If 本射_flag Then
            If 弾数2_TextBox.Text <> "" Then
                前弾数 = Integer.Parse(弾数2_TextBox.Text)
                軌跡再表示(前弾数, 0)
            End If
        Else
            軌跡表示(0, True)
        End If
        表示時間_ComboBox2.SelectedIndex = 表示時間_ComboBox.SelectedIndex

    End Sub
    ''' <summary>
    ''' Waits roughly mSec milliseconds in 10 ms slices and processes pending window messages after
    ''' each slice, so the form keeps repainting and handling clicks. The loop runs at i = 0, 10, 20
    ''' and so on while i ≤ mSec - 1. For example, 100 gives 10 slices (about 100 ms), 25 gives 3
    ''' slices (about 30 ms), and 0 or a negative value returns at once.
    ''' </summary>
    Sub SleepDoEvents(ByVal mSec As Long)
        'Thread.SleepしながらDoEvents 
        Dim i As Long

        ' Each Thread.Sleep(10) blocks the UI thread, so the 10 ms step is the longest the window
        ' goes without handling messages.
        For i = 0L To mSec - 1 Step 10
            System.Threading.Thread.Sleep(10)
            ' DoEvents lets other handlers, such as button clicks or Timer1_Tick, run inside this
            ' loop, so shared fields may change before SleepDoEvents returns.
            System.Windows.Forms.Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' Sets arrow slot 1 from a Hokou value: 1 to 12 pick images 矢印１ to 矢印１２, and any other value,
    ''' including the 0 that 開始_Button_Click stores, shows 矢印０. The page buttons call one such
    ''' method per slot, so slot 1 always shows the first entry of the current page.
    ''' </summary>
    Private Sub 方向１表示(ByVal 方向 As Integer)

        Select Case 方向
            Case 1
                方向1_PictureBox.Image = 矢印１
            Case 2
                方向1_PictureBox.Image = 矢印２
            Case 3
                方向1_PictureBox.Image = 矢印３
            Case 4
                方向1_PictureBox.Image = 矢印４
            Case 5
                方向1_PictureBox.Image = 矢印５
            Case 6
                方向1_PictureBox.Image = 矢印６
            Case 7
                方向1_PictureBox.Image = 矢印７
            Case 8
                方向1_PictureBox.Image = 矢印８
            Case 9
                方向1_PictureBox.Image = 矢印９
            Case 10
                方向1_PictureBox.Image = 矢印１０
            Case 11
                方向1_PictureBox.Image = 矢印１１
            Case 12
                方向1_PictureBox.Image = 矢印１２
            ' Values outside 1–12, negative ones included, land here, so an unexpected Hokou shows
            ' 矢印０ and never raises an error.
            Case Else
                方向1_PictureBox.Image = 矢印０
        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向１表示, but it sets arrow slot 2, which shows the second entry of the current
    ''' page: 1 to 12 give 矢印１ to 矢印１２, and anything else gives 矢印０.
    ''' </summary>
    Private Sub 方向２表示(ByVal 方向 As Integer)

        Select Case 方向
            Case 1
                方向2_PictureBox.Image = 矢印１
            Case 2
                方向2_PictureBox.Image = 矢印２
            Case 3
                方向2_PictureBox.Image = 矢印３
            Case 4
                方向2_PictureBox.Image = 矢印４
            Case 5
                方向2_PictureBox.Image = 矢印５
            Case 6
                方向2_PictureBox.Image = 矢印６
            Case 7
                方向2_PictureBox.Image = 矢印７
            Case 8
                方向2_PictureBox.Image = 矢印８
            Case 9
                方向2_PictureBox.Image = 矢印９
            Case 10
                方向2_PictureBox.Image = 矢印１０
            Case 11
                方向2_PictureBox.Image = 矢印１１
            Case 12
                方向2_PictureBox.Image = 矢印１２
            Case Else
                方向2_PictureBox.Image = 矢印０
        End Select
    End Sub


End Class
