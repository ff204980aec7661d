' Builds the direction arrows, the event-type switch and all printer output for the Pistol_Target
' form. 矢印作成 paints twelve clock-direction arrows onto shared bitmaps, and the 方向N表示 methods show
' them in picture boxes 3 to 10. Score output goes to a line printer through nii.NiiResetPrinter
' and nii.NiiPrint, addressed by PrinterName_TextBox. Every line-printer helper does nothing while
' Printer_CheckBox is unchecked, so the connect step (the button handler or Line_Printer_Setuzoku)
' must succeed before 競技名印刷, 得点印刷 or 終了印刷 print anything. Series 5 and 6 are printed only when 競技名
' is 0. Form images are printed separately through PrintForm, PrintDocument and
' PrintPreviewDialog.
Option Explicit On

Imports System.Drawing.Drawing2D

Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Maps 1–12 to 矢印１–矢印１２, which 矢印作成 draws as clock directions (3 points right, 6 down, 9 left,
    ''' 12 up). Any other value, including 0 or a negative, shows 矢印０, which 矢印作成 does not draw on.
    ''' Because Image is a reference type, every picture box given the same arrow shares one bitmap
    ''' object.
    ''' </summary>
    Private Sub 方向３表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向3_PictureBox.Image = 矢印１
            Case 2
                Me.方向3_PictureBox.Image = 矢印２
            Case 3
                Me.方向3_PictureBox.Image = 矢印３
            Case 4
                Me.方向3_PictureBox.Image = 矢印４
            Case 5
                Me.方向3_PictureBox.Image = 矢印５
            Case 6
                Me.方向3_PictureBox.Image = 矢印６
            Case 7
                Me.方向3_PictureBox.Image = 矢印７
            Case 8
                Me.方向3_PictureBox.Image = 矢印８
            Case 9
                Me.方向3_PictureBox.Image = 矢印９
            Case 10
                Me.方向3_PictureBox.Image = 矢印１０
            Case 11
                Me.方向3_PictureBox.Image = 矢印１１
            Case 12
                Me.方向3_PictureBox.Image = 矢印１２
            Case Else
                Me.方向3_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same 1–12 mapping as 方向３表示, with 矢印０ for anything else, applied to 方向4_PictureBox.
    ''' </summary>
    Private Sub 方向４表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向4_PictureBox.Image = 矢印１
            Case 2
                Me.方向4_PictureBox.Image = 矢印２
            Case 3
                Me.方向4_PictureBox.Image = 矢印３
            Case 4
                Me.方向4_PictureBox.Image = 矢印４
            Case 5
                Me.方向4_PictureBox.Image = 矢印５
            Case 6
                Me.方向4_PictureBox.Image = 矢印６
            Case 7
                Me.方向4_PictureBox.Image = 矢印７
            Case 8
                Me.方向4_PictureBox.Image = 矢印８
            Case 9
                Me.方向4_PictureBox.Image = 矢印９
            Case 10
                Me.方向4_PictureBox.Image = 矢印１０
            Case 11
                Me.方向4_PictureBox.Image = 矢印１１
            Case 12
                Me.方向4_PictureBox.Image = 矢印１２
            Case Else
                Me.方向4_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向３表示, applied to 方向5_PictureBox.
    ''' </summary>
    Private Sub 方向５表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向5_PictureBox.Image = 矢印１
            Case 2
                Me.方向5_PictureBox.Image = 矢印２
            Case 3
                Me.方向5_PictureBox.Image = 矢印３
            Case 4
                Me.方向5_PictureBox.Image = 矢印４
            Case 5
                Me.方向5_PictureBox.Image = 矢印５
            Case 6
                Me.方向5_PictureBox.Image = 矢印６
            Case 7
                Me.方向5_PictureBox.Image = 矢印７
            Case 8
                Me.方向5_PictureBox.Image = 矢印８
            Case 9
                Me.方向5_PictureBox.Image = 矢印９
            Case 10
                Me.方向5_PictureBox.Image = 矢印１０
            Case 11
                Me.方向5_PictureBox.Image = 矢印１１
            Case 12
                Me.方向5_PictureBox.Image = 矢印１２
            Case Else
                Me.方向5_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向３表示, applied to 方向6_PictureBox.
    ''' </summary>
    Private Sub 方向６表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向6_PictureBox.Image = 矢印１
            Case 2
                Me.方向6_PictureBox.Image = 矢印２
            Case 3
                Me.方向6_PictureBox.Image = 矢印３
            Case 4
                Me.方向6_PictureBox.Image = 矢印４
            Case 5
                Me.方向6_PictureBox.Image = 矢印５
            Case 6
                Me.方向6_PictureBox.Image = 矢印６
            Case 7
                Me.方向6_PictureBox.Image = 矢印７
            Case 8
                Me.方向6_PictureBox.Image = 矢印８
            Case 9
                Me.方向6_PictureBox.Image = 矢印９
            Case 10
                Me.方向6_PictureBox.Image = 矢印１０
            Case 11
                Me.方向6_PictureBox.Image = 矢印１１
            Case 12
                Me.方向6_PictureBox.Image = 矢印１２
            Case Else
                Me.方向6_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向３表示, applied to 方向7_PictureBox.
    ''' </summary>
    Private Sub 方向７表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向7_PictureBox.Image = 矢印１
            Case 2
                Me.方向7_PictureBox.Image = 矢印２
            Case 3
                Me.方向7_PictureBox.Image = 矢印３
            Case 4
                Me.方向7_PictureBox.Image = 矢印４
            Case 5
                Me.方向7_PictureBox.Image = 矢印５
            Case 6
                Me.方向7_PictureBox.Image = 矢印６
            Case 7
                Me.方向7_PictureBox.Image = 矢印７
            Case 8
                Me.方向7_PictureBox.Image = 矢印８
            Case 9
                Me.方向7_PictureBox.Image = 矢印９
            Case 10
                Me.方向7_PictureBox.Image = 矢印１０
            Case 11
                Me.方向7_PictureBox.Image = 矢印１１
            Case 12
                Me.方向7_PictureBox.Image = 矢印１２
            Case Else
                Me.方向7_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向３表示, applied to 方向8_PictureBox.
    ''' </summary>
    Private Sub 方向８表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向8_PictureBox.Image = 矢印１
            Case 2
                Me.方向8_PictureBox.Image = 矢印２
            Case 3
                Me.方向8_PictureBox.Image = 矢印３
            Case 4
                Me.方向8_PictureBox.Image = 矢印４
            Case 5
                Me.方向8_PictureBox.Image = 矢印５
            Case 6
                Me.方向8_PictureBox.Image = 矢印６
            Case 7
                Me.方向8_PictureBox.Image = 矢印７
            Case 8
                Me.方向8_PictureBox.Image = 矢印８
            Case 9
                Me.方向8_PictureBox.Image = 矢印９
            Case 10
                Me.方向8_PictureBox.Image = 矢印１０
            Case 11
                Me.方向8_PictureBox.Image = 矢印１１
            Case 12
                Me.方向8_PictureBox.Image = 矢印１２
            Case Else
                Me.方向8_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向３表示, applied to 方向9_PictureBox.
    ''' </summary>
    Private Sub 方向９表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向9_PictureBox.Image = 矢印１
            Case 2
                Me.方向9_PictureBox.Image = 矢印２
            Case 3
                Me.方向9_PictureBox.Image = 矢印３
            Case 4
                Me.方向9_PictureBox.Image = 矢印４
            Case 5
                Me.方向9_PictureBox.Image = 矢印５
            Case 6
                Me.方向9_PictureBox.Image = 矢印６
            Case 7
                Me.方向9_PictureBox.Image = 矢印７
            Case 8
                Me.方向9_PictureBox.Image = 矢印８
            Case 9
                Me.方向9_PictureBox.Image = 矢印９
            Case 10
                Me.方向9_PictureBox.Image = 矢印１０
            Case 11
                Me.方向9_PictureBox.Image = 矢印１１
            Case 12
                Me.方向9_PictureBox.Image = 矢印１２
            Case Else
                Me.方向9_PictureBox.Image = 矢印０

        End Select
    End Sub
    ''' <summary>
    ''' Same mapping as 方向３表示, applied to 方向10_PictureBox.
    ''' </summary>
    Private Sub 方向１０表示(ByVal 方向 As Integer)
        Select Case 方向
            Case 1
                Me.方向10_PictureBox.Image = 矢印１
            Case 2
                Me.方向10_PictureBox.Image = 矢印２
            Case 3
                Me.方向10_PictureBox.Image = 矢印３
            Case 4
                Me.方向10_PictureBox.Image = 矢印４
            Case 5
                Me.方向10_PictureBox.Image = 矢印５
            Case 6
                Me.方向10_PictureBox.Image = 矢印６
            Case 7
                Me.方向10_PictureBox.Image = 矢印７
            Case 8
                Me.方向10_PictureBox.Image = 矢印８
            Case 9
                Me.方向10_PictureBox.Image = 矢印９
            Case 10
                Me.方向10_PictureBox.Image = 矢印１０
            Case 11
                Me.方向10_PictureBox.Image = 矢印１１
            Case 12
                Me.方向10_PictureBox.Image = 矢印１２
            Case Else
                Me.方向10_PictureBox.Image = 矢印０

        End Select
    End Sub

    '矢印画像の作成
    Private Sub 矢印作成()
        ' Draws one line per bitmap, in place, with the arrowhead at the end point. GDI+ y grows
        ' downward, so (14,22)→(24,2) points up and slightly right (1 o'clock), and
        ' (10,12)→(30,12) points right (3 o'clock). A picture box already showing one of these
        ' bitmaps is not told the pixels changed.
        Dim GedG As Graphics
        Dim pa As Pen

        ' A single 7-pixel black pen with an ArrowAnchor end cap is created here and reused for
        ' all twelve bitmaps. It is released only after the last drawing.
        GedG = Graphics.FromImage(矢印１)
        '黒である矢印用ペンオブジェクト作成
        pa = New Pen(Color.Black, 7)
        '終点の形 ArrowAnchor 矢節
        pa.EndCap = LineCap.ArrowAnchor
        '直線の描画
        GedG.DrawLine(pa, 14, 22, 24, 2)
        ' Each Graphics is disposed before the variable is reused for the next bitmap, so only one
        ' drawing surface is open at a time.
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印２)
        ' 2 o'clock: 20 pixels right and 10 pixels up from start to arrowhead.
        GedG.DrawLine(pa, 9, 17, 29, 7)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印３)
        GedG.DrawLine(pa, 10, 12, 30, 12)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印４)
        GedG.DrawLine(pa, 9, 7, 29, 17)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印５)
        GedG.DrawLine(pa, 14, 2, 24, 22)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印６)
        ' 6 o'clock: a vertical line at x=21 with the head at the bottom (y=22).
        GedG.DrawLine(pa, 21, 2, 21, 22)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印７)
        GedG.DrawLine(pa, 24, 2, 14, 22)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印８)
        GedG.DrawLine(pa, 29, 7, 9, 17)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印９)
        GedG.DrawLine(pa, 30, 12, 10, 12)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印１０)
        GedG.DrawLine(pa, 29, 17, 9, 7)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印１１)
        GedG.DrawLine(pa, 24, 22, 14, 2)
        GedG.Dispose()

        GedG = Graphics.FromImage(矢印１２)
        ' 12 o'clock: the reverse of 矢印６, with the head at the top.
        GedG.DrawLine(pa, 21, 22, 21, 2)
        GedG.Dispose()
        ' The pen is released only here, after its last use on 矢印１２.
        pa.Dispose()

    End Sub

    ' 競技名_ComboBoxのインデックスが変わったとき
    Private Sub 競技名_ComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 競技名_ComboBox.SelectedIndexChanged

        '   競技名　選択
        If 競技名_ComboBox.SelectedIndex = 0 Or 競技名_ComboBox.SelectedIndex = 1 Then
            競技名 = 1
        ElseIf 競技名_ComboBox.SelectedIndex = 2 Or 競技名_ComboBox.SelectedIndex = 3 Then
            競技名 = 0
        End If

        ' 競技名 1 (combo indices 0 and 1) blanks and disables the series 5 and 6 buttons. 競技名 0
        ' (indices 2 and 3) labels and enables them. Any other index, such as -1 when the
        ' selection is cleared, leaves 競技名 and the buttons as they were.
        If 競技名 = 0 Then
            弾数41_50Button.Text = "5"
            弾数51_60Button.Text = "6"
            弾数41_50Button.Enabled = True
            弾数51_60Button.Enabled = True
        ElseIf 競技名 = 1 Then
            弾数41_50Button.Text = ""
            弾数51_60Button.Text = ""
            弾数41_50Button.Enabled = False
            弾数51_60Button.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Runs three outputs in order. First it previews the client area and lets PrintForm1 print it
    ''' once the dialog returns OK. Next it always previews the whole form through a new landscape
    ''' PrintForm. Last it previews the client area again.
    ''' </summary>
    Private Sub 画面印刷_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' プレビュー表示
        PrintForm1.PrintAction = Drawing.Printing.PrintAction.PrintToPreview
        PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)

        '印刷ダイアログが表示されたとき、印刷実行ボタンが押されていれば印刷を実行する
        PrintDialog1.PrinterSettings = New Drawing.Printing.PrinterSettings
        ' New PrinterSettings are assigned each click, so the dialog never carries over a previous
        ' choice.
        PrintDialog1.AllowSelection = True

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintForm1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            PrintForm1.PrinterSettings.DefaultPageSettings.Landscape = PrintDialog1.PrinterSettings.DefaultPageSettings.Landscape

            ' The copy count is passed on only when Collate is set; otherwise PrintForm1 keeps its
            ' own count.
            If PrintDialog1.PrinterSettings.Collate Then
                PrintForm1.PrinterSettings.Copies = PrintDialog1.PrinterSettings.Copies
            End If

            PrintForm1.PrintAction = Drawing.Printing.PrintAction.PrintToPrinter
            PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)

        End If

        ' This second PrintForm is built whether or not the dialog was confirmed. Its page
        ' settings are set to landscape independently of PrintForm1.
        Dim pf As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm(Me)
        ' プレビュー表示
        pf.PrintAction = Drawing.Printing.PrintAction.PrintToPreview
        ' プリンタ特有の設定
        pf.PrinterSettings = New Drawing.Printing.PrinterSettings
        ' 用紙の設定
        pf.PrinterSettings.DefaultPageSettings.Landscape = True

        pf.Print()

        ' プレビュー表示
        PrintForm1.PrintAction = Drawing.Printing.PrintAction.PrintToPreview

        PrintForm1.Print(Me, Microsoft.VisualBasic.PowerPacks.Printing.PrintForm.PrintOption.ClientAreaOnly)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Sends PrintDocument1 straight to its printer with no dialog; the page content comes from
        ' its PrintPage handling.
        PrintDocument1.Print()

    End Sub

    '印刷プレビューダイアログ表示ボタン
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Preview content also comes from the document attached to PrintPreviewDialog1.
        PrintPreviewDialog1.ShowDialog()

    End Sub

    ''' <summary>
    ''' Toggles the line-printer connection, keeping its state in the button text. "印刷中" means
    ''' connected, so clicking then only disconnects locally by resetting the text, the colour and
    ''' Printer_CheckBox.
    ''' </summary>
    Private Sub Printer_Setuzoku_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Printer_Setuzoku_Button.Click

        Dim txd_data As String
        Dim txd_ack As Long
        Dim ret As Integer

        ' The state test depends on the exact caption text set at the end of this method, so
        ' changing one string without the other breaks the toggle.
        If Printer_Setuzoku_Button.Text = "印刷中" Then

            Printer_Setuzoku_Button.Text = "ラインプリンタ 印刷"
            Printer_Setuzoku_Button.BackColor = Color.LightGray
            Printer_CheckBox.Checked = False

            Exit Sub
        End If

        ' The font size comes from Font_NumericUpDown, converted from Decimal to the Single that
        ' the Font constructor takes.
        PrintFont1 = New Font("ＭＳ Ｐゴシック", Font_NumericUpDown.Value)
        ' A nonzero return from NiiResetPrinter is treated as "not connected". Printer_flag is
        ' cleared only on this path.
        ret = nii.NiiResetPrinter(PrinterName_TextBox.Text)

        If ret <> 0 Then
            Printer_flag = False
            MessageBox.Show("ラインプリンタが接続されていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Printer_CheckBox.Checked = False
        Else

            '  プリンター14.4Code入力
            txd_data = "1B2110"

            ' The command is passed as six hex-digit characters, and its length of 6 is passed
            ' with it.
            ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)

            If ret <> 0 Then
                MessageBox.Show("ラインプリンタが接続されていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Printer_CheckBox.Checked = False
            Else

                ' The box must be checked before 紙カット is called, because 紙カット and every other
                ' print helper exit while it is unchecked.
                Printer_CheckBox.Checked = True
                Printer_Setuzoku_Button.Text = "印刷中"
                Printer_Setuzoku_Button.BackColor = Color.Orange
                紙カット()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Performs the same connect/disconnect toggle as the button handler, so other code can trigger
    ''' it. It uses the idle caption "プリンタ 印刷" and leaves the button colour unchanged.
    ''' </summary>
    Public Sub Line_Printer_Setuzoku()
        Dim txd_data As String
        Dim txd_ack As Long
        Dim ret As Integer
        If Printer_Setuzoku_Button.Text = "印刷中" Then
            Printer_Setuzoku_Button.Text = "プリンタ 印刷"
            Printer_CheckBox.Checked = False
            Exit Sub
        End If
        PrintFont1 = New Font("ＭＳ Ｐゴシック", Font_NumericUpDown.Value)
        ret = nii.NiiResetPrinter(PrinterName_TextBox.Text)
        If ret <> 0 Then
            Printer_flag = False
            MessageBox.Show("ラインプリンタが接続されていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Printer_CheckBox.Checked = False
        Else
            txd_data = "1B2110"
            ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)

            If ret <> 0 Then
                MessageBox.Show("ラインプリンタが接続されていません", "エラー", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Printer_CheckBox.Checked = False
            Else
                Printer_CheckBox.Checked = True
                Printer_Setuzoku_Button.Text = "印刷中"
                紙カット()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Prints the header with feeds between the lines. Print_ff turns 5, 20, 80 and 100 into
    ''' "1B4A05", "1B4A14", "1B4A50" and "1B4A64". Each call checks Printer_CheckBox on its own.
    ''' </summary>
    Private Sub 競技名印刷()
        Print_ff(5)
        PrinterTxdData(競技名_ComboBox.Text)
        Print_ff(20)
        PrinterTxdData("-")
        Print_ff(80)
        PrinterTxdData("NAME")
        Print_ff(100)
        PrinterTxdData("BELONG")
        Print_ff(100)
        PrinterTxdData("")
        PrinterTxdData("START")
        PrinterTxdData("")
    End Sub

    Private Sub LF_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim ret As Integer                  'RESULT
        Dim txd_data As String              '送信データ
        Dim txd_ack As Long                 '返信データ

        If Printer_CheckBox.Checked = False Then
            Exit Sub
        End If

        ' FF is 255, the largest count that fits the two hex digits used after 1B4A.
        txd_data = "1B4AFF"


        ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)

        If ret <> 0 Then
            MessageBox.Show("Print Error 1")
        End If

    End Sub


    ' Cutボタン 押された
    Private Sub Cut_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        紙カット()

    End Sub

    '得点印刷
    Private Sub 得点印刷()

        Dim 本射_str As String

        Dim i As Integer = 0
        Dim Tkt As Double
        ' i is 弾数 minus 1 and indexes data1, so 弾数 must be at least 1.
        i = 弾数 - 1
        Tkt = data1(i).Tokuten

        If 本射_flag = True Then

            ' Pads i to four characters: i=7 gives "   7", and i=12 gives "  12".
            If i < 10 Then
                本射_str = "   " & i.ToString
            Else
                本射_str = "  " & i.ToString
            End If

            ' The text is converted to a number for the comparison, so 得点_TextBox must hold
            ' numeric text. "9.8" gets ten spaces and "10.2" gets nine, so both end in the same
            ' column.
            If 得点_TextBox.Text < 10 Then
                Print_Text(本射_str + "          " + 得点_TextBox.Text)
            Else
                Print_Text(本射_str + "         " + 得点_TextBox.Text)
                ' The X mark uses data1's Tokuten rather than the text box and is checked only for
                ' scores of 10 or more. It is sent without a line feed, so it lands on the score
                ' line.
                If Tkt > 10.39 Then
                    Print_Text("   X")
                End If
            End If


            ' An empty PrinterTxdData ends the line that Print_Text left open.
            PrinterTxdData("")

            ' Series totals follow when i is a multiple of 10. For example, 弾数=11 gives i=10,
            ' which prints the series 1 total. A total under 100 gets one extra space to keep
            ' columns aligned.
            If i = 10 Then      ' 10射終了
                If 合計点数10_TextBox.Text < 100 Then
                    PrinterTxdData("  TOTAL      " & 合計点数10_TextBox.Text & "    " & X点10_TextBox.Text)
                Else
                    PrinterTxdData("  TOTAL     " & 合計点数10_TextBox.Text & "    " & X点10_TextBox.Text)
                End If
                PrinterTxdData("")
            ElseIf i = 20 Then      ' 20発終了
                If 合計点数20_TextBox.Text < 100 Then
                    PrinterTxdData("  TOTAL      " & 合計点数20_TextBox.Text & "    " & X点20_TextBox.Text)
                Else
                    PrinterTxdData("  TOTAL     " & 合計点数20_TextBox.Text & "    " & X点20_TextBox.Text)
                End If
                PrinterTxdData("")
            ElseIf i = 30 Then      ' 30発終了
                If 合計点数30_TextBox.Text < 100 Then
                    PrinterTxdData("  TOTAL      " & 合計点数30_TextBox.Text & "    " & X点30_TextBox.Text)
                Else
                    PrinterTxdData("  TOTAL     " & 合計点数30_TextBox.Text & "    " & X点30_TextBox.Text)
                End If
                PrinterTxdData("")
            ElseIf i = 40 Then      ' 40発終了
                If 合計点数40_TextBox.Text < 100 Then
                    PrinterTxdData("  TOTAL      " & 合計点数40_TextBox.Text & "    " & X点40_TextBox.Text)
                Else
                    PrinterTxdData("  TOTAL     " & 合計点数40_TextBox.Text & "    " & X点40_TextBox.Text)
                End If
                PrinterTxdData("")
            ElseIf i = 50 And 競技名 = 0 Then      ' 50発終了
                If 合計点数50_TextBox.Text < 100 Then
                    PrinterTxdData("  TOTAL      " & 合計点数50_TextBox.Text & "    " & X点50_TextBox.Text)
                Else
                    PrinterTxdData("  TOTAL     " & 合計点数50_TextBox.Text & "    " & X点50_TextBox.Text)
                End If
                PrinterTxdData("")
            ElseIf i = 60 And 競技名 = 0 Then      ' 60発終了
                If 合計点数60_TextBox.Text < 100 Then
                    PrinterTxdData("  TOTAL      " & 合計点数60_TextBox.Text & "    " & X点60_TextBox.Text)
                Else
                    PrinterTxdData("  TOTAL     " & 合計点数60_TextBox.Text & "    " & X点60_TextBox.Text)
                End If
                PrinterTxdData("")
            End If

            ' The target print runs only on this branch, so "SS" shots never reach 標的印刷.
            If 標的印刷_CheckBox.Checked Then
                標的印刷()
            End If
        Else


            ' "SS" lines carry no shot number, no X mark and no totals, and each ends its own
            ' line.
            If 得点_TextBox.Text < 10 Then
                PrinterTxdData("  SS          " & 得点_TextBox.Text)
            Else
                PrinterTxdData("  SS         " & 得点_TextBox.Text)
            End If
        End If
    End Sub

    ' 終了
    Private Sub 終了印刷()

        ' An empty series-1 total prints blank rows for series 1–4 (plus 5–6 when 競技名 is 0) and
        ' the GLANDTOTAL label. Otherwise every listed series total must hold numeric text for the
        ' comparisons below.
        If 合計点数10_TextBox.Text = "" Then
            PrinterTxdData("  1          ")
            PrinterTxdData("  2          ")
            PrinterTxdData("  3          ")
            PrinterTxdData("  4          ")
            If 競技名 = 0 Then
                PrinterTxdData("  5          ")
                PrinterTxdData("  6          ")
            End If
            PrinterTxdData("  GLANDTOTAL ")

        Else

            '終了加算画面
            PrinterTxdData("")
            ' Same padding rule as 得点印刷: under 100 gets ten spaces after the label, otherwise
            ' nine.
            If 合計点数10_TextBox.Text < 100 Then
                PrinterTxdData("  1          " & 合計点数10_TextBox.Text & "    " & X点10_TextBox.Text)
            Else
                PrinterTxdData("  1         " & 合計点数10_TextBox.Text & "    " & X点10_TextBox.Text)
            End If
            If 合計点数20_TextBox.Text < 100 Then
                PrinterTxdData("  2          " & 合計点数20_TextBox.Text & "    " & X点20_TextBox.Text)
            Else
                PrinterTxdData("  2         " & 合計点数20_TextBox.Text & "    " & X点20_TextBox.Text)
            End If
            If 合計点数30_TextBox.Text < 100 Then
                PrinterTxdData("  3          " & 合計点数30_TextBox.Text & "    " & X点30_TextBox.Text)
            Else
                PrinterTxdData("  3         " & 合計点数30_TextBox.Text & "    " & X点30_TextBox.Text)
            End If
            If 合計点数40_TextBox.Text < 100 Then
                PrinterTxdData("  4          " & 合計点数40_TextBox.Text & "    " & X点40_TextBox.Text)
            Else
                PrinterTxdData("  4         " & 合計点数40_TextBox.Text & "    " & X点40_TextBox.Text)
            End If
            If 競技名 = 0 Then
                If 合計点数50_TextBox.Text < 100 Then
                    PrinterTxdData("  5          " & 合計点数50_TextBox.Text & "    " & X点50_TextBox.Text)
                Else
                    PrinterTxdData("  5         " & 合計点数50_TextBox.Text & "    " & X点50_TextBox.Text)
                End If
                If 合計点数60_TextBox.Text < 100 Then
                    PrinterTxdData("  6          " & 合計点数60_TextBox.Text & "    " & X点60_TextBox.Text)
                Else
                    PrinterTxdData("  6         " & 合計点数60_TextBox.Text & "    " & X点60_TextBox.Text)
                End If
            End If
            PrinterTxdData("  GLANDTOTAL ")
            ' The grand total and X total go on their own line beneath the label.
            PrinterTxdData("            " & 合計点数_TextBox.Text & "    " & X点合計_TextBox.Text)

        End If


        PrinterTxdData("")
        PrinterTxdData("")
        ' Two blank lines and a NAME line are printed before the cut, which 紙カット adds only while
        ' Printer_CheckBox is checked.
        PrinterTxdData(" NAME ")


        紙カット()

    End Sub

    ''' <summary>
    ''' "1B4A801B6D" is "1B4A80", the string Print_ff(128) would build, followed by "1B6D", the
    ''' string Print_cut sends, combined in one NiiPrint call.
    ''' </summary>
    Private Sub 紙カット()
        Dim ret As Integer                  'RESULT
        Dim txd_data As String              '送信データ
        Dim txd_ack As Long                 '返信データ
        If Printer_CheckBox.Checked = False Then
            Exit Sub
        End If
        txd_data = "1B4A801B6D"
        '実行
        ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)
        If ret <> 0 Then
            MessageBox.Show("Print Error 3")
        End If
    End Sub

    Private Sub Print_ff(ByVal data As Integer)
        Dim ret As Integer                  'RESULT
        Dim txd_data As String              '送信データ
        Dim txd_ack As Long                 '返信データ

        If Printer_CheckBox.Checked = False Then
            Exit Sub
        End If
        ' X2 gives two uppercase hex digits: 5 becomes "05" and 100 becomes "64". Values above 255
        ' give more digits, so callers keep data within 0–255.
        txd_data = data.ToString("X2")
        txd_data = "1B4A" & txd_data
        ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)

        If ret <> 0 Then
            MessageBox.Show("Print Error 4")
        End If
    End Sub

    Private Sub Print_cut()

        Dim ret As Integer                  'RESULT
        Dim txd_data As String              '送信データ
        Dim txd_ack As Long                 '返信データ

        If Printer_CheckBox.Checked = False Then
            Exit Sub
        End If

        ' Sends only the "1B6D" tail that 紙カット uses, with no feed before it.
        txd_data = "1B6D"
        '実行
        ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)

        If ret <> 0 Then
            MessageBox.Show("Print Error 5")
        End If

    End Sub

    Private Sub PrinterTxdData(ByVal data As String)

        Dim ret As Integer                  'RESULT
        Dim txd_data As String              '送信データ
        Dim txd_ack As Long                 '返信データ

        If Printer_CheckBox.Checked = False Then
            Exit Sub
        End If
        ' Wraps the text in double quotes and appends "0A", the hex code of a line feed. For
        ' example, "START" is sent as "START" in quotes followed by 0A.
        txd_data = """" & data & """" & "0A"
        '実行
        ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)
        ' Only a negative return is reported here, whereas the feed and cut helpers report any
        ' nonzero return.
        If ret < 0 Then
            MessageBox.Show("Print Error 6")
        End If

    End Sub

    Private Sub Print_Text(ByVal data As String)
        Dim ret As Integer                  'RESULT
        Dim txd_data As String              '送信データ
        Dim txd_ack As Long                 '返信データ

        If Printer_CheckBox.Checked = False Then
            Exit Sub
        End If

        ' Same quoting as PrinterTxdData but without 0A, so further text stays on the current
        ' line.
        txd_data = """" & data & """"

        '実行
        ret = nii.NiiPrint(PrinterName_TextBox.Text, txd_data, txd_data.Length, txd_ack)
        If ret < 0 Then
            MessageBox.Show("Print Error 7")
        End If
    End Sub

    Private Sub 標的印刷()

        ' Shows Print_Form and fills it with the current score and the X and Y position of
        ' data1(弾数 - 1). 弾数 must therefore be at least 1.
        If Printer_CheckBox.Checked Then
            'プリンター標的印刷
            Print_Form.Show()
            Print_Form.S_TextBox.Text = 得点_TextBox.Text
            Print_Form.Xpos_TextBox.Text = data1(弾数 - 1).Xpos.ToString
            Print_Form.Ypos_TextBox.Text = data1(弾数 - 1).Ypos.ToString
        End If
    End Sub

    ' 標的印刷Ｂボタン 押された
    Private Sub Print_Test_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print_Test_Button.Click

        ' Sends the same current-shot data to Print_Form as 標的印刷, on demand from the button.
        If Printer_CheckBox.Checked Then
            'プリンター標的印刷
            Print_Form.Show()
            Print_Form.S_TextBox.Text = 得点_TextBox.Text
            Print_Form.Xpos_TextBox.Text = data1(弾数 - 1).Xpos.ToString
            Print_Form.Ypos_TextBox.Text = data1(弾数 - 1).Ypos.ToString
        End If
    End Sub

End Class
