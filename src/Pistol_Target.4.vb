' Reads a shooting target's serial feed and draws aim traces on the target face and on a time
' graph. SerialPort1_DataReceived reads each line on the port's thread and queues it with
' BeginInvoke to Pistol_RcvData on the form's thread. Pistol_RcvData parses the score, X, Y and a
' state letter, pushes each parsed sample into the ring buffer Xpos_T/Ypos_T at Pos_Cnt and, while
' a test runs, acts on T (shot), R and B lines. A shot draws the live trace and stores its score
' and position in data1 or data2; fifteen B lines later, 軌跡保存 copies the newest 76 samples into
' that shot's Kiseki arrays. The shot buttons and the replay routines redraw those stored samples,
' turning hundredths into pixels through zero_x and a scale chosen by 拡大_flag and the score.
Imports System.IO.Ports
Imports Microsoft.VisualBasic.PowerPacks

Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shows a stored shot on the second tab: the button's number and score go to that tab's boxes,
    ''' the trace is redrawn at once (Time 0) and 弾数_Button_flag is set. A blank button has no shot
    ''' yet and does nothing.
    ''' </summary>
    Private Sub 弾数6_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数6_Button.Click
        Dim no As Integer
        If 弾数6_Button.Text = "" Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数6_Button.Text
        得点2_TextBox.Text = 点数6_TextBox.Text
        ' The button text is used directly as the data1 index for both drawing calls, so any
        ' non-blank text must parse as an integer.
        no = Integer.Parse(弾数6_Button.Text)
        Call 軌跡再表示(no, 0)
        Call 着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same as 弾数6_Button_Click, for button and score box 5.
    ''' </summary>
    Private Sub 弾数5_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数5_Button.Click
        Dim no As Integer
        If 弾数5_Button.Text = "" Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数5_Button.Text
        得点2_TextBox.Text = 点数5_TextBox.Text
        no = Integer.Parse(弾数5_Button.Text)
        Call 軌跡再表示(no, 0)
        Call 着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same as 弾数6_Button_Click, for button and score box 4.
    ''' </summary>
    Private Sub 弾数4_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数4_Button.Click
        Dim no As Integer
        If 弾数4_Button.Text = "" Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数4_Button.Text
        得点2_TextBox.Text = 点数4_TextBox.Text
        no = Integer.Parse(弾数4_Button.Text)
        Call 軌跡再表示(no, 0)
        Call 着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same as 弾数6_Button_Click, for button and score box 3.
    ''' </summary>
    Private Sub 弾数3_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数3_Button.Click
        Dim no As Integer
        If 弾数3_Button.Text = "" Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数3_Button.Text
        得点2_TextBox.Text = 点数3_TextBox.Text
        no = Integer.Parse(弾数3_Button.Text)
        Call 軌跡再表示(no, 0)
        Call 着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same as 弾数6_Button_Click, for button and score box 2.
    ''' </summary>
    Private Sub 弾数2_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数2_Button.Click
        Dim no As Integer
        If 弾数2_Button.Text = "" Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数2_Button.Text
        得点2_TextBox.Text = 点数2_TextBox.Text
        no = Integer.Parse(弾数2_Button.Text)
        Call 軌跡再表示(no, 0)
        Call 着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Same as 弾数6_Button_Click, for button and score box 1.
    ''' </summary>
    Private Sub 弾数1_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 弾数1_Button.Click
        Dim no As Integer
        If 弾数1_Button.Text = "" Then
            Exit Sub
        End If
        TabControl1.SelectedTab = TabPage2
        弾数2_TextBox.Text = 弾数1_Button.Text
        得点2_TextBox.Text = 点数1_TextBox.Text
        no = Integer.Parse(弾数1_Button.Text)
        Call 軌跡再表示(no, 0)
        Call 着弾点表示4(no)
        弾数_Button_flag = 1
    End Sub

    ''' <summary>
    ''' Draws stored shot No on a fresh copy of the face for PictureBox2 and its X/Y graph for
    ''' PictureBox3. It walks the Kiseki index upward, from the newest kept sample to older ones,
    ''' and calls SleepDoEvents(Time) between segments. Both bitmaps are copies, so the stored faces
    ''' and graphs stay blank for the next call.
    ''' </summary>
    Private Sub 軌跡再表示(ByRef No As Integer, ByRef Time As Integer)
        Dim i As Integer
        Dim last_i As Integer
        Dim Flag As Boolean
        Dim end_i As Integer
        Dim gpos As Integer
        Dim g1 As Graphics
        Dim g2 As Graphics
        Dim zero_x As Integer
        Dim x0101 As Integer, x0102 As Integer
        Dim y0101 As Integer, y0102 As Integer
        Dim x0201 As Integer, x0202 As Integer
        Dim graph As Bitmap
        Dim gmagx As Double
        Dim gmagy As Double
        Dim mato As Bitmap


        Dim dwidth As Integer = PictureBox1.Width

        ' zero_x is the centre for both axes, so the face is taken as square; a 400-pixel box
        ' gives 200.
        zero_x = dwidth / 2
        ' The graph width is split into 11 units, and drawing starts at unit 10 and moves left.
        gmagy = PictureBox3.Width / 11

        ' The magnified view uses one fixed scale. Otherwise GMAGx1 is indexed by the whole-point
        ' score, so a 9.7 shot uses GMAGx1(9).
        If 拡大_flag = 1 Then
            gmagx = GMAGx2
            mato = CopyBitmap(Mato10_6)
        Else
            gmagx = GMAGx1(Math.Floor(data1(No).Tokuten))
            If 本射標的_flag = True Then
                mato = CopyBitmap(Mato10_1)
            Else
                mato = CopyBitmap(Mato10_1_S)
            End If
        End If

        ' Each display time picks a graph and a Kiseki range: 0 to 74 in 6-pixel steps, 7 to 45 in
        ' 12, or 11 to 30 in 24. That is 74, 38 and 19 segments, spanning 444, 456 and 456 pixels,
        ' so all three cover about the same width. No selection (-1) takes the first branch.
        If 表示時間_ComboBox.SelectedIndex <= 0 Then '200msec
            graph = CopyBitmap(Graph3)
            i = 0
            last_i = 74
            end_i = 6
            gpos = gmagy * 10
        ElseIf 表示時間_ComboBox.SelectedIndex = 1 Then '400msec
            graph = CopyBitmap(Graph2)
            i = 7
            last_i = 45
            end_i = 12
            gpos = gmagy * 10
        Else '800msec
            graph = CopyBitmap(Graph1)
            i = 11
            last_i = 30
            end_i = 24
            gpos = gmagy * 10
        End If

        g1 = Graphics.FromImage(mato)
        g2 = Graphics.FromImage(graph)

        ' Negating X and then subtracting gives zero_x + X/100*gmagx, so positive X lands right
        ' and positive Y lands up. With zero_x 200, gmagx 2 and X 500, the cross sits at pixel
        ' 210.
        x0101 = -data1(No).Xpos
        y0101 = data1(No).Ypos
        x0101 = zero_x - (x0101 / 100) * gmagx
        y0101 = zero_x - (y0101 / 100) * gmagx
        g1.DrawLine(Pens.Red, x0101 - 10, y0101, x0101 + 10, y0101)
        g1.DrawLine(Pens.Red, x0101, y0101 - 10, x0101, y0101 + 10)

        ' Each pass draws the segment from index i to i+1. It is skipped when either end is a
        ' status sample (X of 9999 or more), but gpos still moves, so later segments keep their
        ' place in time.
        Do While True
            Flag = False
            If data1(No).Kiseki_X(i) >= 9999 Then
                Flag = True
            End If
            x0101 = -data1(No).Kiseki_X(i)
            ' The graph uses X without the negation, so a move right plots upward, just as a move
            ' up does for Y.
            x0201 = data1(No).Kiseki_X(i)
            y0101 = data1(No).Kiseki_Y(i)
            x0101 = zero_x - (x0101 / 100) * gmagx
            x0201 = zero_x - (x0201 / 100) * gmagx
            y0101 = zero_x - (y0101 / 100) * gmagx

            i = i + 1
            If data1(No).Kiseki_X(i) >= 9999 Then
                Flag = True
            End If
            y0102 = data1(No).Kiseki_Y(i)
            x0102 = -data1(No).Kiseki_X(i)
            x0202 = data1(No).Kiseki_X(i)
            x0102 = zero_x - (x0102 / 100) * gmagx
            x0202 = zero_x - (x0202 / 100) * gmagx
            y0102 = zero_x - (y0102 / 100) * gmagx

            If Flag = False Then
                ' Colour goes by the later index: red for segments ending below 15, which are the
                ' samples after the trigger; blue for those ending at 15 to 30; black for older
                ' ones.
                If i < 15 Then
                    g1.DrawLine(Pens.Red, x0101, y0101, x0102, y0102)
                ElseIf i >= 15 And i <= 30 Then
                    g1.DrawLine(Pens.Blue, x0101, y0101, x0102, y0102)
                Else
                    g1.DrawLine(Pens.Black, x0101, y0101, x0102, y0102)
                End If
                If 水平グラフ_flag = True Then g2.DrawLine(Pens.Red, gpos, x0201, gpos - end_i, x0202)
                If 垂直グラフ_flag = True Then g2.DrawLine(Pens.Blue, gpos, y0101, gpos - end_i, y0102)
            End If
            gpos = gpos - end_i

            ' i is now the index just drawn to, so the last segment ends at last_i.
            If i >= last_i Then Exit Do
            SleepDoEvents(Time)
        Loop
        g1.Dispose()
        g2.Dispose()

        ' The images are assigned only after the loop, so the finished trace appears in one step
        ' whatever Time is.
        PictureBox2.Image = mato
        PictureBox3.Image = graph
    End Sub

    ''' <summary>
    ''' Draws the live aim on a fresh face in PictureBox1: a red cross at the newest sample and, when
    ''' 表示 is True, the trace through the samples before it, over the range and in the colours of
    ''' 軌跡再表示 for the chosen display time. The sample k back stands in for Kiseki index k.
    ''' </summary>
    Private Sub 軌跡表示(ByVal tokuten As Decimal, ByVal 表示 As Boolean)
        Dim i As Integer
        Dim last_i As Integer
        Dim g1 As Graphics
        Dim zero_x As Integer
        Dim x0101 As Integer, x0102 As Integer
        Dim y0101 As Integer, y0102 As Integer
        Dim gmagx As Double
        Dim mato As Bitmap

        zero_x = PictureBox1.Width / 2

        If 拡大_flag = 1 Then
            gmagx = GMAGx2
            mato = CopyBitmap(Mato10_6)
        Else
            gmagx = GMAGx1(Math.Floor(tokuten))
            If 本射標的_flag = True Then
                mato = CopyBitmap(Mato10_1)
            Else
                mato = CopyBitmap(Mato10_1_S)
            End If
        End If

        If 表示時間_ComboBox.SelectedIndex <= 0 Then '200msec
            i = 0
            last_i = 74
        ElseIf 表示時間_ComboBox.SelectedIndex = 1 Then '400msec
            i = 7
            last_i = 45
        Else '800msec
            i = 11
            last_i = 30
        End If

        g1 = Graphics.FromImage(mato)

        ' The cross marks the newest ring sample, the one Pistol_RcvData has just stored.
        x0101 = zero_x + (Xpos_T(Pos_Cnt) / 100) * gmagx
        y0101 = zero_x - (Ypos_T(Pos_Cnt) / 100) * gmagx
        g1.DrawLine(Pens.Red, x0101 - 10, y0101, x0101 + 10, y0101)
        g1.DrawLine(Pens.Red, x0101, y0101 - 10, x0101, y0101 + 10)

        ' With 表示 False the loop never runs and only the cross is drawn. Here i counts back from
        ' the newest ring slot through 軌跡位置, not through a stored shot.
        Do While 表示
            x0101 = Xpos_T(軌跡位置(i))
            y0101 = Ypos_T(軌跡位置(i))
            i = i + 1
            x0102 = Xpos_T(軌跡位置(i))
            y0102 = Ypos_T(軌跡位置(i))

            ' A segment that touches a status sample (9999) is not drawn.
            If x0101 < 9999 And x0102 < 9999 Then
                x0101 = zero_x + (x0101 / 100) * gmagx
                y0101 = zero_x - (y0101 / 100) * gmagx
                x0102 = zero_x + (x0102 / 100) * gmagx
                y0102 = zero_x - (y0102 / 100) * gmagx
                If i < 15 Then
                    g1.DrawLine(Pens.Red, x0101, y0101, x0102, y0102)
                ElseIf i >= 15 And i <= 30 Then
                    g1.DrawLine(Pens.Blue, x0101, y0101, x0102, y0102)
                Else
                    g1.DrawLine(Pens.Black, x0101, y0101, x0102, y0102)
                End If
            End If

            If i >= last_i Then Exit Do
        Loop
        g1.Dispose()

        PictureBox1.Image = mato
    End Sub

    ''' <summary>
    ''' Draws the X (red) and Y (blue) graph of the newest samples on PictureBox3, as 軌跡再表示 draws
    ''' a stored shot, with the sample k back in place of Kiseki index k.
    ''' </summary>
    Private Sub グラフ表示()
        Dim i As Integer
        Dim last_i As Integer
        Dim end_i As Integer
        Dim gpos As Integer
        Dim g2 As Graphics
        Dim zero_x As Integer
        Dim y0101 As Integer, y0102 As Integer
        Dim x0201 As Integer, x0202 As Integer
        Dim graph As Bitmap
        Dim gmagx As Double
        Dim gmagy As Double

        zero_x = PictureBox1.Width / 2
        gmagy = PictureBox3.Width / 11

        If 拡大_flag = 1 Then
            gmagx = GMAGx2
        Else
            ' Unlike the stored replay, the unmagnified scale is the fixed GMAG, not one chosen by
            ' score.
            gmagx = GMAG
        End If

        If 表示時間_ComboBox.SelectedIndex <= 0 Then '200msec
            graph = CopyBitmap(Graph3)
            i = 0
            last_i = 74
            end_i = 6
        ElseIf 表示時間_ComboBox.SelectedIndex = 1 Then '400msec
            graph = CopyBitmap(Graph2)
            i = 7
            last_i = 45
            end_i = 12
        Else '800msec
            graph = CopyBitmap(Graph1)
            i = 11
            last_i = 30
            end_i = 24
        End If
        ' gpos starts at ten of the eleven width units for every display time.
        gpos = gmagy * 10

        g2 = Graphics.FromImage(graph)

        Do While True
            x0201 = Xpos_T(軌跡位置(i))
            y0101 = Ypos_T(軌跡位置(i))
            i = i + 1
            x0202 = Xpos_T(軌跡位置(i))
            y0102 = Ypos_T(軌跡位置(i))

            ' Only X is tested for a status sample, as in 軌跡表示; the segment is skipped but gpos
            ' still advances.
            If x0201 < 9999 And x0202 < 9999 Then
                x0201 = zero_x - (x0201 / 100) * gmagx
                x0202 = zero_x - (x0202 / 100) * gmagx
                y0101 = zero_x - (y0101 / 100) * gmagx
                y0102 = zero_x - (y0102 / 100) * gmagx
                If 水平グラフ_flag = True Then g2.DrawLine(Pens.Red, gpos, x0201, gpos - end_i, x0202)
                If 垂直グラフ_flag = True Then g2.DrawLine(Pens.Blue, gpos, y0101, gpos - end_i, y0102)
            End If
            gpos = gpos - end_i

            If i >= last_i Then Exit Do
        Loop
        g2.Dispose()

        PictureBox3.Image = graph
    End Sub

    ''' <summary>
    ''' Keeps the newest 76 samples as the trace of shot No: index k is the sample k back, so index
    ''' 15 is the trigger when this runs on the 15th B line after it.
    ''' </summary>
    Private Sub 軌跡保存(ByVal No As Integer)
        Dim k As Integer

        ' Indexes 0 to 75 read the 76 newest ring slots. They are distinct samples only if Xpos_T
        ' has at least 76 slots, and each shot's Kiseki arrays must hold index 75.
        For k = 0 To 75
            data1(No).Kiseki_X(k) = Xpos_T(軌跡位置(k))
            data1(No).Kiseki_Y(k) = Ypos_T(軌跡位置(k))
        Next
    End Sub

    ''' <summary>
    ''' The slot of the sample k back from the newest (Pos_Cnt) in the ring buffer Xpos_T/Ypos_T.
    ''' </summary>
    Private Function 軌跡位置(ByVal k As Integer) As Integer
        ' Adding the length first keeps the dividend non-negative, since Mod takes the sign of the
        ' dividend. For a 100-slot buffer with Pos_Cnt 3, k 5 gives (3 - 5 + 100) Mod 100 = 98.
        ' This holds for k up to the length, and callers pass at most 75.
        Return (Pos_Cnt - k + Xpos_T.Length) Mod Xpos_T.Length
    End Function

    ''' <summary>
    ''' Replays stored shot No in time order, from the oldest kept index down to last_i, with the
    ''' graph growing left to right. The images are assigned inside the loop before each pause, so
    ''' the trace shows as it is drawn.
    ''' </summary>
    Private Sub 軌跡再表示2(ByRef No As Integer, ByRef Time As Integer)
        Dim i As Integer
        Dim last_i As Integer
        Dim Flag As Boolean
        Dim end_i As Integer
        Dim gpos As Integer
        Dim g1 As Graphics
        Dim g2 As Graphics
        Dim zero_x As Integer
        Dim x0101 As Integer, x0102 As Integer
        Dim y0101 As Integer, y0102 As Integer
        Dim x0201 As Integer, x0202 As Integer
        Dim graph As Bitmap
        Dim gmagx As Double
        Dim gmagy As Double
        Dim mato As Bitmap

        Dim dwidth As Integer = PictureBox1.Width

        zero_x = dwidth / 2
        gmagy = PictureBox3.Width / 11

        If 拡大_flag = 1 Then
            gmagx = GMAGx2
            mato = CopyBitmap(Mato10_6)
        Else
            gmagx = GMAGx1(Math.Floor(data1(No).Tokuten))
            If 本射標的_flag = True Then
                mato = CopyBitmap(Mato10_1)
            Else
                mato = CopyBitmap(Mato10_1_S)
            End If
        End If

        ' The ranges run from 74 to 0, 45 to 6 and 30 to 10, giving 74, 39 and 20 segments that
        ' end at x 450, 462 and 474. A start of -6 puts the first segment's left end outside the
        ' bitmap.
        If 表示時間_ComboBox.SelectedIndex <= 0 Then '200msec
            graph = CopyBitmap(Graph3)
            last_i = 0
            i = 74
            end_i = 6
            gpos = 6
        ElseIf 表示時間_ComboBox.SelectedIndex = 1 Then '400msec
            graph = CopyBitmap(Graph2)
            last_i = 6
            i = 45
            end_i = 12
            gpos = -6
        Else '800msec
            graph = CopyBitmap(Graph1)
            last_i = 10
            i = 30
            end_i = 24
            gpos = -6
        End If

        g1 = Graphics.FromImage(mato)
        g2 = Graphics.FromImage(graph)

        x0101 = -data1(No).Xpos
        y0101 = data1(No).Ypos
        x0101 = zero_x - (x0101 / 100) * gmagx
        y0101 = zero_x - (y0101 / 100) * gmagx
        g1.DrawLine(Pens.Red, x0101 - 10, y0101, x0101 + 10, y0101)
        g1.DrawLine(Pens.Red, x0101, y0101 - 10, x0101, y0101 + 10)

        Do While True
            Flag = False
            If data1(No).Kiseki_X(i) >= 9999 Then
                Flag = True
            End If
            x0101 = -data1(No).Kiseki_X(i)
            x0201 = data1(No).Kiseki_X(i)
            y0101 = data1(No).Kiseki_Y(i)
            x0101 = zero_x - (x0101 / 100) * gmagx
            x0201 = zero_x - (x0201 / 100) * gmagx
            y0101 = zero_x - (y0101 / 100) * gmagx

            ' The colour test uses the index after the step, so the segment from 15 to 14 is drawn
            ' red.
            i = i - 1
            If data1(No).Kiseki_X(i) >= 9999 Then
                Flag = True
            End If
            y0102 = data1(No).Kiseki_Y(i)
            x0102 = -data1(No).Kiseki_X(i)
            x0202 = data1(No).Kiseki_X(i)
            x0102 = zero_x - (x0102 / 100) * gmagx
            x0202 = zero_x - (x0202 / 100) * gmagx
            y0102 = zero_x - (y0102 / 100) * gmagx

            If Flag = False Then
                If i < 15 Then
                    g1.DrawLine(Pens.Red, x0101, y0101, x0102, y0102)
                ElseIf i >= 15 And i <= 30 Then
                    g1.DrawLine(Pens.Blue, x0101, y0101, x0102, y0102)
                Else
                    g1.DrawLine(Pens.Black, x0101, y0101, x0102, y0102)
                End If

                If 水平グラフ_flag = True Then g2.DrawLine(Pens.Red, gpos, x0201, gpos + end_i, x0202)
                If 垂直グラフ_flag = True Then g2.DrawLine(Pens.Blue, gpos, y0101, gpos + end_i, y0102)
            End If
            gpos = gpos + end_i

            ' The exit test comes before the image assignment and the pause, so the final segment
            ' is drawn into the bitmaps with no pause after it.
            If i <= last_i Then
                Exit Do
            End If
            PictureBox2.Image = mato
            PictureBox3.Image = graph
            SleepDoEvents(Time)
        Loop
        g1.Dispose()
        g2.Dispose()
    End Sub

    ''' <summary>
    ''' Same reverse-order replay as 軌跡再表示2, but it also puts the face in PictureBox1 and stops at
    ''' the next step once 自動再生_flag is 0.
    ''' </summary>
    Private Sub 軌跡再表示3(ByRef No As Integer, ByRef Time As Integer)
        Dim i As Integer
        Dim last_i As Integer
        Dim Flag As Boolean
        Dim end_i As Integer
        Dim gpos As Integer
        Dim g1 As Graphics
        Dim g2 As Graphics
        Dim zero_x As Integer
        Dim x0101 As Integer, x0102 As Integer
        Dim y0101 As Integer, y0102 As Integer
        Dim x0201 As Integer, x0202 As Integer
        Dim graph As Bitmap
        Dim gmagx As Double
        Dim gmagy As Double
        Dim mato As Bitmap

        Dim dwidth As Integer = PictureBox1.Width

        zero_x = dwidth / 2
        gmagy = PictureBox3.Width / 11

        If 拡大_flag = 1 Then
            gmagx = GMAGx2
            mato = CopyBitmap(Mato10_6)
        Else
            gmagx = GMAGx1(Math.Floor(data1(No).Tokuten))
            If 本射標的_flag = True Then
                mato = CopyBitmap(Mato10_1)
            Else
                mato = CopyBitmap(Mato10_1_S)
            End If
        End If

        If 表示時間_ComboBox.SelectedIndex <= 0 Then '200msec
            graph = CopyBitmap(Graph3)
            last_i = 0
            i = 74
            end_i = 6
            gpos = 6
        ElseIf 表示時間_ComboBox.SelectedIndex = 1 Then '400msec
            graph = CopyBitmap(Graph2)
            last_i = 6
            i = 45
            end_i = 12
            gpos = -6
        Else '800msec
            graph = CopyBitmap(Graph1)
            last_i = 10
            i = 30
            end_i = 24
            gpos = -6
        End If

        g1 = Graphics.FromImage(mato)
        g2 = Graphics.FromImage(graph)

        x0101 = -data1(No).Xpos
        y0101 = data1(No).Ypos
        x0101 = zero_x - (x0101 / 100) * gmagx
        y0101 = zero_x - (y0101 / 100) * gmagx
        g1.DrawLine(Pens.Red, x0101 - 10, y0101, x0101 + 10, y0101)
        g1.DrawLine(Pens.Red, x0101, y0101 - 10, x0101, y0101 + 10)

        Do While True
            Flag = False
            If data1(No).Kiseki_X(i) >= 9999 Then
                Flag = True
            End If
            x0101 = -data1(No).Kiseki_X(i)
            x0201 = data1(No).Kiseki_X(i)
            y0101 = data1(No).Kiseki_Y(i)
            x0101 = zero_x - (x0101 / 100) * gmagx
            x0201 = zero_x - (x0201 / 100) * gmagx
            y0101 = zero_x - (y0101 / 100) * gmagx

            i = i - 1
            If data1(No).Kiseki_X(i) >= 9999 Then
                Flag = True
            End If
            y0102 = data1(No).Kiseki_Y(i)
            x0102 = -data1(No).Kiseki_X(i)
            x0202 = data1(No).Kiseki_X(i)
            x0102 = zero_x - (x0102 / 100) * gmagx
            x0202 = zero_x - (x0202 / 100) * gmagx
            y0102 = zero_x - (y0102 / 100) * gmagx

            If Flag = False Then
                If i < 15 Then
                    g1.DrawLine(Pens.Red, x0101, y0101, x0102, y0102)
                ElseIf i >= 15 And i <= 30 Then
                    g1.DrawLine(Pens.Blue, x0101, y0101, x0102, y0102)
                Else
                    g1.DrawLine(Pens.Black, x0101, y0101, x0102, y0102)
                End If

                If 水平グラフ_flag = True Then g2.DrawLine(Pens.Red, gpos, x0201, gpos + end_i, x0202)
                If 垂直グラフ_flag = True Then g2.DrawLine(Pens.Blue, gpos, y0101, gpos + end_i, y0102)
            End If
            gpos = gpos + end_i

            If i <= last_i OrElse 自動再生_flag = 0 Then
                Exit Do
            End If
            ' PictureBox1 and PictureBox2 are given the same bitmap object.
            PictureBox1.Image = mato
            PictureBox2.Image = mato
            PictureBox3.Image = graph
            SleepDoEvents(Time)
        Loop
        g1.Dispose()
        g2.Dispose()
    End Sub

    ''' <summary>
    ''' Toggles SerialPort1. An open port is closed, logged, and followed by a click on 終了_Button; a
    ''' closed port is configured from the selected name and opened.
    ''' </summary>
    Private Sub 接続_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 接続_Button.Click
        Dim dt As DateTime = DateTime.Now

        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            接続_Button.Text = "接続"
            Rxd1_TextBox.AppendText(Me.TargetPortNameComboBox.SelectedItem.ToString + "ポートを閉じました" + vbCrLf)
            終了_Button.PerformClick()
        Else
            Try
                ' With no port selected, SelectedItem is Nothing and ToString throws inside the
                ' Try, which shows the port error box.
                SerialPort1.PortName = TargetPortNameComboBox.SelectedItem.ToString()
                ' The rifle target runs at 9600 baud and the pistol target at 115200. Both use 8
                ' data bits, no parity, one stop bit and no handshake.
                If ライフル_CheckBox.Checked = True Then
                    SerialPort1.BaudRate = 9600
                Else
                    SerialPort1.BaudRate = 115200
                End If
                SerialPort1.DataBits = 8
                SerialPort1.Parity = Parity.None    'パリティ－
                SerialPort1.StopBits = StopBits.One 'ストップビット
                SerialPort1.Handshake = Handshake.None
                ' The encoding matters because ReadLine in the receive handler decodes the
                ' incoming bytes with it.
                SerialPort1.Encoding = System.Text.Encoding.ASCII

                SerialPort1.Open()    'シリアルポートOPEN

                接続_Button.Text = "切断"
                Rxd1_TextBox.AppendText(Me.TargetPortNameComboBox.SelectedItem.ToString + "ポートを開きました" + vbCrLf)
                Rxd1_TextBox.AppendText(dt.ToString + vbCrLf)
            Catch ex As Exception
                MsgBox("ターゲット接続ポートエラー" & vbCrLf & "ＣＯＭ番号を確認してください！")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as 接続_Button_Click, for calls from code rather than a click.
    ''' </summary>
    Private Sub 接続()
        Dim dt As DateTime = DateTime.Now

        If SerialPort1.IsOpen Then
            SerialPort1.Close()
            接続_Button.Text = "接続"
            Rxd1_TextBox.AppendText(Me.TargetPortNameComboBox.SelectedItem.ToString + "ポートを閉じました" + vbCrLf)
            終了_Button.PerformClick()
        Else
            Try
                SerialPort1.PortName = TargetPortNameComboBox.SelectedItem.ToString()
                If ライフル_CheckBox.Checked = True Then
                    SerialPort1.BaudRate = 9600
                Else
                    SerialPort1.BaudRate = 115200
                End If
                SerialPort1.DataBits = 8
                SerialPort1.Parity = Parity.None    'パリティ－
                SerialPort1.StopBits = StopBits.One 'ストップビット
                SerialPort1.Handshake = Handshake.None
                SerialPort1.Encoding = System.Text.Encoding.ASCII

                SerialPort1.Open()    'シリアルポートOPEN

                接続_Button.Text = "切断"
                Rxd1_TextBox.AppendText(Me.TargetPortNameComboBox.SelectedItem.ToString + "ポートを開きました" + vbCrLf)
                Rxd1_TextBox.AppendText(dt.ToString + vbCrLf)
            Catch ex As Exception
                MsgBox("ターゲット接続ポートエラー" & vbCrLf & "ＣＯＭ番号を確認してください！")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' SerialPort raises this on a worker thread, not on the form's thread.
    ''' </summary>
    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
        If SerialPort1.IsOpen = False Then
            Exit Sub
        End If

        Try
            ' ReadLine blocks until the port's NewLine text arrives, and Trim then drops the
            ' trailing carriage return and spaces. Any read error, such as the port closing
            ' mid-read, is swallowed along with the partial line.
            Rxd_data = SerialPort1.ReadLine()
            Rxd_data = Rxd_data.Trim()
            Rxd_flag = 1

            ' Controls may only be touched on the form's thread, so the line is queued there with
            ' BeginInvoke, which returns at once. The string travels as an argument, so a later
            ' line overwriting Rxd_data does not change it.
            BeginInvoke(New Delegate_RcvDataToTextBox(AddressOf RcvDataToTextBox), Rxd_data)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RcvDataToTextBox(ByVal data As String)
        ' The checkbox is read when the queued line is handled, not when the line arrived.
        If ライフル_CheckBox.Checked = False Then
            Call Pistol_RcvData(data)
        Else
            Call Rifle_RcvData(data)
        End If
    End Sub

    ''' <summary>
    ''' Parses one line laid out as score,X,Y,_,_,state with an optional version field. It updates
    ''' the readouts and the ring buffer, then acts on the state letter; any line that fails parsing
    ''' goes to Err_TextBox and stops here.
    ''' </summary>
    Private Sub Pistol_RcvData(ByVal data As String)
        Dim i As Integer
        Dim tokuten As Decimal
        Dim xpos As Double
        Dim ypos As Double
        ' V_max_NO holds one factor for each whole-point score from 0 to 10, all 1, so X and Y
        ' pass through unchanged. A score of 11 or more indexes past the array and the line is
        ' reported as bad data.
        Dim V_max_NO() As Double = New Double() {1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1}
        Dim Rcvcmd(6) As String

        Rcvcmd(5) = "O"
        If Not IsNothing(data) Then
            Try
                Rcvcmd = Split(data, ",", -1, CompareMethod.Text)
            Catch ex As Exception
                Err_TextBox.AppendText(data + vbCrLf)
                Err_TextBox.AppendText("区切り文字が違います！" & vbCrLf)
                Exit Sub
            End Try

            Try
                ' A line shorter than its six fields up to the state is bad data.
                If Rcvcmd.Length < 6 Then Throw New IndexOutOfRangeException()
                ' X of 9999 marks a status line: the readouts are cleared, and field 6, when
                ' present, gives the target version.
                If Not (Rcvcmd(1) = "9999") Then
                    Tokuten_TextBox.Text = Rcvcmd(0)
                    XPOS_TextBox.Text = Rcvcmd(1)
                    YPOS_TextBox.Text = Rcvcmd(2)
                Else
                    Tokuten_TextBox.Text = ""
                    XPOS_TextBox.Text = ""
                    YPOS_TextBox.Text = ""
                    If Rcvcmd.Length >= 7 Then
                        T_Ver_Label.Text = "Target V" + Rcvcmd(6)
                    Else
                        T_Ver_Label.Text = "Target V1.01"
                    End If
                End If
                If Rcvcmd(0) IsNot Nothing Then
                    ' A four-character score keeps only its first three characters before parsing,
                    ' so 10.4 becomes 10.
                    If Rcvcmd(0).Length = 4 Then '得点が3桁の時、100点と出力する
                        Rcvcmd(0) = Rcvcmd(0).Substring(0, 3)
                        Tokuten_TextBox4.Text = Rcvcmd(0).Substring(0, 3)
                    End If
                End If
                tokuten = Convert.ToDecimal(Rcvcmd(0))
                ' Scores below 1, negative ones included, become 0, so they index V_max_NO and the
                ' scale table at 0.
                If tokuten < 1 Then
                    tokuten = 0
                End If
                ' Convert.ToInt32 rejects fractional or non-numeric X and Y text, which sends the
                ' line to the error box.
                xpos = Convert.ToInt32(Rcvcmd(1)) * V_max_NO(Math.Floor(tokuten))
                ypos = Convert.ToInt32(Rcvcmd(2)) * V_max_NO(Math.Floor(tokuten))
            Catch ex As Exception
                Err_TextBox.AppendText(data + vbCrLf)
                Err_TextBox.AppendText("DATAが違います！" & vbCrLf)
                Exit Sub
            End Try

            ' The log shows the first five fields, with any shortened score.
            Rxd1_TextBox.AppendText(Rcvcmd(0) & "," & Rcvcmd(1) & "," & Rcvcmd(2) & "," & Rcvcmd(3) & "," & Rcvcmd(4) & vbCrLf)

            ' The count advances before the store, so Pos_Cnt always names the newest sample.
            ' Status samples are stored too and skipped later when drawing. The buffer fills
            ' whether or not a test runs, so a full trace is ready as soon as one starts.
            Pos_Cnt = Pos_Cnt + 1
            If Pos_Cnt > (Xpos_T.Length) - 1 Then
                Pos_Cnt = 0
            End If
            Xpos_T(Pos_Cnt) = xpos
            Ypos_T(Pos_Cnt) = ypos

            Label4.Text = Pos_Cnt

            ' State letters act only during a test; the R and B branches depend on Trigger_flag
            ' and 軌跡_cnt, which the T branch sets.
            If 開始_flag = True Then    'テスト中の時

                If Rcvcmd(5) = "T" Then 'トリガー時

                    If サウンドON_CheckBox.Checked = True Then playsound2()

                    ' Final mode shows tenths; otherwise the score is cut to whole points, so 9.7
                    ' shows as 9.
                    If ファイナルCheckBox.Checked = True Then
                        得点_TextBox.Text = tokuten.ToString("F1")
                    Else
                        得点_TextBox.Text = Math.Floor(tokuten).ToString
                    End If

                    Call 軌跡表示(tokuten, True)
                    Call 着弾点表示(tokuten)

                    軌跡_cnt = 1
                    ' 軌跡_cnt at 1 starts the count of B lines that ends in the graph and the trace
                    ' save. Trigger_flag keeps the plain R handling off until an R line with real
                    ' coordinates follows the shot.
                    Trigger_flag = True

                    ' 弾数 advances after the record is stored, so it points at the next free slot.
                    ' From 71 on, each new shot overwrites slot 71, and 弾数 - 1 stays the shot just
                    ' stored.
                    If 本射_flag Then
                        If 弾数 >= 72 Then 弾数 = 71
                        data1(弾数).Xpos = xpos
                        data1(弾数).Ypos = ypos
                        data1(弾数).Tokuten = tokuten
                        data1(弾数).Pos = Pos_Cnt

                        Call 得点表表示(xpos, ypos)
                        弾数 = 弾数 + 1
                        Trigger_timer = 1   '黄色中心番号再表示
                        Print_flag = 1      'プリンターON
                        If 自動再生_CheckBox.Checked = True Then 自動再生_timer = 1
                    Else
                        ' Sighting shots keep positions only, in data2 from 試射弾数 on. Once the
                        ' count reaches 11, entries 2 to 10 move down one, dropping entry 1, and
                        ' the count returns to 10, so the next shot lands in entry 10 again.
                        data2(試射弾数).Xpos = xpos
                        data2(試射弾数).Ypos = ypos
                        試射弾数 = 試射弾数 + 1
                        Trigger_timer = 1
                        If 試射弾数 >= 11 Then
                            For i = 2 To 10
                                data2(i - 1).Xpos = data2(i).Xpos
                                data2(i - 1).Ypos = data2(i).Ypos
                            Next
                            試射弾数 = 10
                        End If
                    End If
                    If Printer_CheckBox.Checked = True Then Call 得点印刷()
                ElseIf Rcvcmd(5) = "R" And Trigger_flag = False Then
                    ' Before any shot, or after the shot's R line has cleared Trigger_flag, each R
                    ' line redraws the live aim at the score-0 scale, with or without the trace.
                    READY_Button.Visible = True
                    If 軌跡表示_CheckBox.Checked = True Then
                        Call 軌跡表示(0, True)
                    Else
                        Call 軌跡表示(0, False)
                    End If
                    Print_flag = 0

                ElseIf Rcvcmd(5) = "R" And Trigger_flag = True And xpos <> 9999 Then
                    ' The first R line with real coordinates after a shot ends that shot:
                    ' Trigger_flag clears and any automatic replay is marked stopped.
                    READY_Button.Visible = True
                    Trigger_flag = False
                    自動再生_flag = 0
                    自動再生_timer = 0
                ElseIf Rcvcmd(5) = "R" Then
                    ' This branch gets R lines while Trigger_flag is still set and X is 9999. Only
                    ' the first, with auto replay checked in match mode, starts a replay of the
                    ' shot in 弾数2_TextBox at 80 per step; 自動再生_flag keeps later lines from
                    ' starting another.
                    READY_Button.Visible = True
                    If 自動再生_CheckBox.Checked = True And 自動再生_flag = 0 And 本射_flag = True Then
                        自動再生_flag = 1
                        ' The replay runs within this call, so the handler returns only after it
                        ' ends or 自動再生_flag drops to 0.
                        Call 軌跡再表示3(Integer.Parse(弾数2_TextBox.Text), 80)
                        自動再生_timer = 1
                    End If
                ElseIf Rcvcmd(5) = "B" Then
                    READY_Button.Visible = False
                    ' 軌跡_cnt is 0 until a shot sets it to 1, so only B lines after a shot count.
                    ' The 15th one takes it to 16, which draws the live graph, saves the match
                    ' trace and sets the count back to 0 to stop counting.
                    If 軌跡_cnt > 0 Then

                        軌跡_cnt = 軌跡_cnt + 1
                        If 軌跡_cnt >= 16 Then
                            軌跡_cnt = 0
                            Call グラフ表示()
                            If 本射_flag Then Call 軌跡保存(弾数 - 1)
                        End If
                    End If
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The rifle target sends the same lines as the pistol target; it differs only in its baud rate
    ''' and its face (make_r_mato).
    ''' </summary>
    Private Sub Rifle_RcvData(ByVal data As String)
        Call Pistol_RcvData(data)
    End Sub

End Class
