' Builds plain-text score sheets in 印刷_TextBox from the per-shot records in data1, draws a fixed
' ruled table for PrintDocument1, and keeps the trace-replay and auto-play controls' visibility
' and enabled state in step with their check boxes. 印刷ファイル作成60 lays out 60 shots. It pairs shots
' 1–20 with 41–60 through l_data, then lists 21–40 alone, with subtotals every ten rows and grand
' totals at the end. 印刷ファイル作成2 writes a shorter two-column sheet. Both clear the text box first,
' and kuuhaku supplies the space padding that keeps the columns aligned.
Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    'Create the delegate
    Private Delegate Sub Delegate_RcvDataToTextBox(ByVal data As String)


#Region "   印刷 form1:標的印画()  form2:print()   "

    ''' <summary>
    ''' One shot's record. The sheets print the floor of Tokuten as the whole-number score and
    ''' compare Tokuten with X点 or 10.39 for the X mark. Hokou fills the direction column. The
    ''' Kiseki arrays are Nothing until Initialize runs.
    ''' </summary>
    Public Structure data
        Dim Name As String
        Dim Tokuten As Decimal
        Dim Tokuten2 As Decimal
        Dim Xpos As Integer
        Dim Ypos As Integer
        Dim Pos As Integer
        Dim Kiseki_X() As Integer
        Dim Kiseki_Y() As Integer
        Dim Kiseki2_X() As Integer
        Dim Kiseki2_Y() As Integer
        Dim Hokou As Integer
        ''' <summary>
        ''' ReDim with an upper bound gives bound + 1 slots, so the first trace pair holds indices
        ''' 0–100 and the second 0–30; any earlier contents are discarded.
        ''' </summary>
        Sub Initialize()
            ReDim Kiseki_X(100)
            ReDim Kiseki_Y(100)
            ReDim Kiseki2_X(30)
            ReDim Kiseki2_Y(30)
        End Sub
    End Structure

    ''' <summary>
    ''' Needs data1 filled for indices 1 through 60. Whole-number and decimal scores are summed
    ''' separately, so a column holding 10.5 and 9.9 sums to 19 whole and 20.4 decimal.
    ''' </summary>
    Public Sub 印刷ファイル作成60()
        Dim yy As Integer
        Dim xx As Decimal
        Dim SS As String
        Dim xy As Integer
        Dim sup As Integer
        Dim xx2 As Decimal
        Dim sup2 As Integer
        Dim syoutokuten1 As Decimal
        Dim yy1 As Decimal
        Dim x1 As String

        ' syoutokuten2 and syoutokuten1 hold the left column's whole and decimal subtotals, and
        ' xx1 and yy1 hold the right column's; all four are cleared after each ten-row block.
        Dim syoutokuten2 As Integer = 0
        Dim xx1 As Integer
        xx1 = 0 'syoutokuten2

        ' Grand totals grow only when a block's totals line is written, once after every ten rows.
        Dim 総合計 As Integer
        Dim 総合計_小数 As Decimal

        Dim X10総合計 As Integer = 0

        印刷_TextBox.Text = ""


        '===============================================================================================ヘッダー作成

        印刷_TextBox.AppendText("種目: " + 競技名_ComboBox.SelectedItem + kuuhaku(3) + "所属:" + 所属_TextBox.Text + kuuhaku(3) + "氏名: " + 選手名_TextBox.Text + vbCrLf)
        印刷_TextBox.AppendText(vbCrLf)


        '===========================================================================================

        印刷_TextBox.AppendText(kuuhaku(7) + "得点" + kuuhaku(3) + "得点" + kuuhaku(3) + "X圏" + kuuhaku(3) + "方向")
        印刷_TextBox.AppendText(kuuhaku(12) + "得点" + kuuhaku(3) + "得点" + kuuhaku(3) + "X圏" + kuuhaku(3) + "方向")
        印刷_TextBox.AppendText(vbCrLf)
        ' Each row pairs shot yy with shot yy + 40, so row 1 shows shots 1 and 41 and row 20 shows
        ' shots 20 and 60.
        xy = 0
        For yy = 1 To 20 Step 1
            sup = Math.Floor(data1(yy).Tokuten)
            sup2 = Math.Floor(data1(yy + 40).Tokuten)
            syoutokuten2 = syoutokuten2 + sup
            xx1 = xx1 + sup2
            xx = data1(yy).Tokuten
            xx2 = data1(yy + 40).Tokuten
            syoutokuten1 = syoutokuten1 + xx
            yy1 = yy1 + xx2
            SS = l_data(yy) + kuuhaku(7) + l_data(yy + 40)
            印刷_TextBox.AppendText(SS + vbCrLf)
            ' Inner tens are counted at X点 (10.4) or more. For one-decimal scores this picks the same
            ' shots as the "> 10.39" test that prints the X mark.
            If xx >= X点 Then
                X10総合計 = X10総合計 + 1
            End If
            If xx2 >= X点 Then
                X10総合計 = X10総合計 + 1
            End If
            xy = xy + 1
            If xy >= 10 Then

                印刷_TextBox.AppendText("合計" + kuuhaku(3))

                ' These two checks right-align a total to three characters: 95 gets one leading
                ' space, 7 gets two, and 100 or more gets none.
                If syoutokuten2 < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
                If syoutokuten2 < 100 Then 印刷_TextBox.AppendText(kuuhaku(1))
                印刷_TextBox.AppendText(syoutokuten2.ToString() + kuuhaku(3))

                If syoutokuten1 < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
                If syoutokuten1 < 100 Then 印刷_TextBox.AppendText(kuuhaku(1))
                syoutokuten1 = System.Math.Round(syoutokuten1, 2, MidpointRounding.AwayFromZero)
                印刷_TextBox.AppendText(syoutokuten1.ToString("F1"))

                印刷_TextBox.AppendText(kuuhaku(18))

                印刷_TextBox.AppendText("合計" + kuuhaku(3))

                ' The right column's decimal subtotal is truncated to one place, so 98.76 becomes
                ' 98.7. The left subtotal is only rounded to two places and then left to the F1
                ' format.
                yy1 = Math.Floor(yy1 * 10) / 10

                If xx1 < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
                If xx1 < 100 Then 印刷_TextBox.AppendText(kuuhaku(1))
                印刷_TextBox.AppendText(xx1.ToString() + kuuhaku(3))

                If yy1 < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
                If yy1 < 100 Then 印刷_TextBox.AppendText(kuuhaku(1))
                yy1 = System.Math.Round(yy1, 2, MidpointRounding.AwayFromZero)
                印刷_TextBox.AppendText(yy1.ToString("F1"))

                印刷_TextBox.AppendText(vbCrLf)
                印刷_TextBox.AppendText(vbCrLf)


                総合計 = 総合計 + syoutokuten2 + xx1
                総合計_小数 = 総合計_小数 + syoutokuten1 + yy1

                ' Without this reset, the second totals line would also include the first block.
                syoutokuten2 = 0
                syoutokuten1 = 0
                xx1 = 0
                yy1 = 0
                xy = 0

            End If

        Next


        '=========================================   2default 作成

        xy = 0
        ' Shots 21–40 follow as a single column, each row built inline in l_data's layout, with a
        ' totals line after shots 30 and 40.
        For yy = 21 To 40 Step 1
            sup = Math.Floor(data1(yy).Tokuten)
            If sup > 9 Then
                SS = sup.ToString()
            Else
                SS = kuuhaku(1) + sup.ToString()
            End If

            xx = data1(yy).Tokuten
            If xx > 9.9 Then
                x1 = xx.ToString("F1")
            Else
                x1 = kuuhaku(1) + xx.ToString("F1")
            End If

            syoutokuten2 = syoutokuten2 + sup
            syoutokuten1 = syoutokuten1 + xx

            If yy <= 9 Then 印刷_TextBox.AppendText(kuuhaku(1))
            印刷_TextBox.AppendText(kuuhaku(2) + yy.ToString() + kuuhaku(4) + SS + kuuhaku(4) + x1)
            If xx > 10.39 Then
                X10総合計 = X10総合計 + 1
                印刷_TextBox.AppendText(kuuhaku(3) + "X")
            Else
                印刷_TextBox.AppendText(kuuhaku(4))
            End If
            ' Unlike l_data, this prints a direction of 0 as a digit. Values below 10 get one
            ' extra space so that one- and two-digit directions end in the same column.
            If data1(yy).Hokou < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
            印刷_TextBox.AppendText("     " + data1(yy).Hokou.ToString())

            xy = xy + 1
            If xy >= 10 Then

                印刷_TextBox.AppendText(vbCrLf)
                印刷_TextBox.AppendText("合計" + kuuhaku(3))

                If syoutokuten2 < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
                If syoutokuten2 < 100 Then 印刷_TextBox.AppendText(kuuhaku(1))
                印刷_TextBox.AppendText(syoutokuten2.ToString() + kuuhaku(3))

                If syoutokuten1 < 10 Then 印刷_TextBox.AppendText(kuuhaku(1))
                If syoutokuten1 < 100 Then 印刷_TextBox.AppendText(kuuhaku(1))
                syoutokuten1 = System.Math.Round(syoutokuten1, 2, MidpointRounding.AwayFromZero)
                印刷_TextBox.AppendText(syoutokuten1.ToString("F1"))

                印刷_TextBox.AppendText(vbCrLf)
                印刷_TextBox.AppendText(vbCrLf)
                総合計 = 総合計 + syoutokuten2
                総合計_小数 = 総合計_小数 + syoutokuten1
                syoutokuten2 = 0
                syoutokuten1 = 0
                xy = 0
            Else

                印刷_TextBox.AppendText(vbCrLf)
            End If

        Next

        印刷_TextBox.AppendText(vbCrLf)
        印刷_TextBox.AppendText("総合計" + kuuhaku(1) + 総合計.ToString() + kuuhaku(3) + 総合計_小数.ToString("F1") + kuuhaku(3) + kuuhaku(1) + "X圏合計" + X10総合計.ToString())

    End Sub

    ''' <summary>
    ''' Returns exactly no spaces; 0 yields an empty string, and a negative count makes PadRight
    ''' throw ArgumentOutOfRangeException.
    ''' </summary>
    Function kuuhaku(ByVal no As Integer) As String
        Return "".PadRight(no)
    End Function

    ''' <summary>
    ''' Formats one shot row: the number right-aligned in four characters, the floored score in two,
    ''' and the one-decimal score in four. An X or four spaces follows, then the direction. For shot
    ''' 3 with score 10.5 and direction 7 it gives "   3    10    10.5   X      7".
    ''' </summary>
    Function l_data(ByVal no As Integer) As String
        Dim x As String = ""
        Dim ss1 As String
        Dim x1 As Integer
        Dim sss As String
        Dim s1 As Double

        x1 = Math.Floor(data1(no).Tokuten)
        If x1 > 9 Then
            ss1 = x1.ToString()
        Else
            ss1 = kuuhaku(1) + x1.ToString()
        End If

        s1 = data1(no).Tokuten

        ' Scores of 9.9 or less get a leading space, so " 9.5" lines up with "10.2".
        If s1 > 9.9 Then
            sss = s1.ToString("F1")
        Else
            sss = kuuhaku(1) + s1.ToString("F1")
        End If


        If no <= 9 Then x = x + kuuhaku(1)

        x = x + kuuhaku(2) + no.ToString() + kuuhaku(4) + ss1 + kuuhaku(4) + sss

        If s1 > 10.39 Then
            x = x + kuuhaku(3) + "X"
        Else
            x = x + kuuhaku(4)
        End If

        ' Case 0 is tested first, so a zero direction leaves the column blank instead of falling
        ' into Is < 10. The other two cases pad one- and two-digit values to seven characters.
        Select Case data1(no).Hokou
            Case 0
                x = x + kuuhaku(5)
            Case Is < 10
                x = x + kuuhaku(6) + data1(no).Hokou.ToString()
            Case Else
                x = x + kuuhaku(5) + data1(no).Hokou.ToString()
        End Select

        Return x
    End Function

    ''' <summary>
    ''' For 競技名 = 1, this pairs shot i with shot i + 20 for i = 1 to 19 and prints "1" in the X
    ''' column when a score is at or above X点. For any other value, only the header and a grand
    ''' total of 0 appear.
    ''' </summary>
    Public Sub 印刷ファイル作成2()
        Dim 行数 As Integer
        Dim yoko As Integer


        印刷_TextBox.Text = ""
        印刷_TextBox.AppendText("種目: " + 競技名_ComboBox.SelectedItem + "   " + "氏名: " + 選手名_TextBox.Text + vbCrLf)
        印刷_TextBox.AppendText(vbCrLf)
        行数 = 1
        Dim xx1 As Double = 0
        Dim xx3 As Double
        Dim 総合計 As Double = 0
        Dim syoukei As Integer = 0
        Dim syoukei1 As Integer
        印刷_TextBox.AppendText("       得点   X圏                 得点   X圏" + vbCrLf)
        If 競技名 = 1 Then
            yoko = 39
            For i As Integer = 1 To 19
                印刷_TextBox.AppendText("  " + i.ToString() + "    " + data1(i).Tokuten.ToString() + "    ")
                If data1(i).Tokuten >= X点 Then
                    印刷_TextBox.AppendText("1   ")
                    syoukei = syoukei + 1
                Else
                    印刷_TextBox.AppendText("    ")
                End If

                印刷_TextBox.AppendText("                           " + (i + 20).ToString() + "    " + data1(i + 20).Tokuten.ToString() + "    ")
                If data1(i + 20).Tokuten >= X点 Then
                    印刷_TextBox.AppendText("1" + vbCrLf)
                    syoukei1 = syoukei1 + 1
                Else
                    印刷_TextBox.AppendText(vbCrLf)
                End If

                ' The per-column sums and X counts feed each totals line and are cleared after it,
                ' while 総合計 keeps summing both columns for every row.
                xx1 = xx1 + data1(i).Tokuten
                xx3 = xx3 + data1(i + 20).Tokuten
                総合計 = 総合計 + data1(i).Tokuten + data1(i + 20).Tokuten
                行数 = 行数 + 1
                ' 行数 starts at 1 and is reset to 0, so the first totals follow 9 rows and later
                ' ones follow 10.
                If 行数 = 10 Then
                    印刷_TextBox.AppendText("合計 " + (xx1).ToString() + "    " + syoukei.ToString())
                    印刷_TextBox.AppendText("                     合計 " + (xx3).ToString() + "    " + syoukei1.ToString() + vbCrLf)
                    印刷_TextBox.AppendText(vbCrLf)
                    印刷_TextBox.AppendText("       得点   X圏                 得点   X圏" + vbCrLf)
                    行数 = 0
                    xx1 = 0
                    xx3 = 0
                    syoukei = 0
                    syoukei1 = 0
                End If

            Next
        Else
            yoko = 59
        End If
        印刷_TextBox.AppendText("総合計")
        印刷_TextBox.AppendText(" " + 総合計.ToString())

    End Sub

    ''' <summary>
    ''' Handles PrintDocument1.PrintPage and draws a fixed one-row table without reading data1 or
    ''' the text box.
    ''' </summary>
    Private Sub PrintDocument2_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim g As Graphics = e.Graphics
        Dim p As New Pen(Color.Black, 0.2)
        Dim f As New Font("ＭＳ ゴシック", 12)
        Dim b As Brush = Brushes.Black

        ' This is set before any drawing, so the coordinates below and the 0.2 pen width are in
        ' millimetres; the font size stays in points.
        g.PageUnit = GraphicsUnit.Millimeter

        '罫線をひく
        g.DrawLine(p, 10, 10, 100, 10)
        ' Rules at 10, 16 and 22 mm make a 6 mm header row and a 6 mm data row, and the verticals
        ' at 10, 40, 60 and 100 mm split them into three columns.
        g.DrawLine(p, 10, 16, 100, 16)
        g.DrawLine(p, 10, 22, 100, 22)
        g.DrawLine(p, 10, 10, 10, 22)
        g.DrawLine(p, 40, 10, 40, 22)
        g.DrawLine(p, 60, 10, 60, 22)
        g.DrawLine(p, 100, 10, 100, 22)
        '文字列をひく
        Dim 商品名 As String = "PCG-FR55J"
        Dim 台数 As Integer = 1
        Dim 金額 As Integer = 168000
        Dim 台数文字列 As String = 台数 & " 台"


        g.DrawString(" 商  品  名    台 数       金     額  ", f, b, 11, 11)
        g.DrawString(商品名, f, b, 11, 17)
        g.DrawString(台数文字列.PadLeft(5), f, b, 44, 17)
        ' The custom format groups thousands, so 168000 becomes "168,000 円". PadLeft then widens
        ' it to 16 characters, pushing it right in the last column.
        g.DrawString(String.Format("{0:#,###} 円", 金額).PadLeft(16), f, b, 60, 17)

        ' Only the pen and font are disposed, because Brushes.Black is a shared system brush.
        p.Dispose()
        f.Dispose()

    End Sub


#End Region


#Region "   方向再表示 & ( 自動再生表示 & 表示時間 )   "

    Private Sub 得点_TextBox_Enter(sender As Object, e As EventArgs) Handles TextBox1.Enter
        Label8.Focus()

    End Sub


    ''' <summary>
    ''' Integer.Parse throws FormatException when 弾数2_TextBox does not hold a whole number, and then
    ''' the replay call never runs.
    ''' </summary>
    Private Sub 再表示_Button_Click(sender As Object, e As EventArgs) Handles 再表示_Button.Click
        軌跡再表示3(Integer.Parse(弾数2_TextBox.Text), 80)
    End Sub

    ''' <summary>
    ''' Copies the index, not the item, so both lists must hold the same times in the same order.
    ''' </summary>
    Private Sub 表示時間_ComboBox2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles 表示時間_ComboBox2.SelectedIndexChanged
        表示時間_ComboBox.SelectedIndex = 表示時間_ComboBox2.SelectedIndex
    End Sub

    Private Sub 自動再生_CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles 自動再生_CheckBox.CheckedChanged
        ' Turning auto-play off redraws the impact at 弾数 - 1 before the replay controls are
        ' hidden.
        If 自動再生_CheckBox.Checked = False Then
            着弾点表示2(弾数 - 1)
            再表示_Button.Visible = False
            表示時間_ComboBox2.Visible = False
            Label17.Visible = False
        Else
            再表示_Button.Visible = True
            表示時間_ComboBox2.Visible = True
            Label17.Visible = True

        End If
    End Sub

    ''' <summary>
    ''' Unchecking the trace also clears auto-play. If auto-play was on, this raises its
    ''' CheckedChanged and the impact is redrawn there. Checking the trace again does not turn
    ''' auto-play back on, so its replay controls stay hidden as auto-play left them.
    ''' </summary>
    Private Sub 軌跡表示_CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles 軌跡表示_CheckBox.CheckedChanged

        If 軌跡表示_CheckBox.Checked = False Then
            自動再生_CheckBox.Enabled = False
            再表示_Button.Enabled = False
            自動再生_CheckBox.Checked = False
            再表示_Button.Visible = False
            自動再生_CheckBox.Visible = False
            表示時間_ComboBox2.Visible = False
            Label17.Visible = False
        Else
            再表示_Button.Visible = 自動再生_CheckBox.Checked
            自動再生_CheckBox.Visible = True


            自動再生_CheckBox.Enabled = True
            再表示_Button.Enabled = True
            表示時間_ComboBox2.Visible = 自動再生_CheckBox.Checked
            Label17.Visible = 自動再生_CheckBox.Checked
        End If

    End Sub

    Private Sub ライフル_CheckBox_CheckedChanged(sender As Object, e As EventArgs) Handles ライフル_CheckBox.CheckedChanged
        ' The faces are drawn again for the chosen target, as Pistol_Target_Load draws them.
        If ライフル_CheckBox.Checked = False Then
            make_mato()
        Else
            make_r_mato()
        End If
        標的クリア()
    End Sub

#End Region

#Region "  データ連統合指令"

    ''' <summary>
    ''' Flags lets these values be combined with Or; for example, SND_ASYNC Or SND_FILENAME gives
    ''' &amp;H20001.
    ''' </summary>
    <Flags()>
    Enum PlaySoundFlags As Integer
        ''' <summary>
        ''' SND_SYNC is 0 and sets no bit, so HasFlag(SND_SYNC) is true for every value.
        ''' </summary>
        SND_SYNC = &H0
        SND_ASYNC = &H1
        SND_NODEFAULT = &H2
        SND_MEMORY = &H4
        SND_LOOP = &H8
        SND_NOSTOP = &H10
        SND_NOWAIT = &H2000
        SND_ALIAS = &H10000
        ''' <summary>
        ''' SND_ALIAS_ID contains the SND_ALIAS bit (&amp;H110000 includes &amp;H10000), and
        ''' SND_RESOURCE contains the SND_MEMORY bit (&amp;H40004 includes &amp;H4). A bit test for
        ''' SND_ALIAS or SND_MEMORY therefore also matches them.
        ''' </summary>
        SND_ALIAS_ID = &H110000
        SND_FILENAME = &H20000
        SND_RESOURCE = &H40004
        SND_PURGE = &H40
        SND_APPLICATION = &H80
    End Enum


#End Region

End Class
