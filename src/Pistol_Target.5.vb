' Draws the pistol target faces and the graph backgrounds, and paints shot markers onto copies of
' the faces. make_mato or make_r_mato paints the blank faces Mato10_1, Mato10_6, Mato10_1_S and
' Mato10_9 into bitmaps that must already exist, and make_graph does the same for the three graph
' backgrounds. The display methods then copy a face with CopyBitmap, so the blank templates stay
' unmarked, draw dots on the copy, and hand it to PictureBox1 and usually PictureBox2. 拡大_flag
' picks the enlarged face with the fixed scale GMAGx2; otherwise 本射標的_flag picks the match or
' sighting face, and GMAGx1 gives the scale by whole score. The buttons toggle graph flags and
' redraw through 軌跡再表示, or switch to sighting mode and send a command over SerialPort1.
Imports System.Drawing.Drawing2D

Partial Public Class Pistol_Target
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a clean face for the current mode in PictureBox1 and PictureBox2 and the clean graph
    ''' in PictureBox3.
    ''' </summary>
    Private Sub 標的クリア()
        ' The enlarged face wins over the match/sighting choice whenever 拡大_flag is 1, the same
        ' priority the dot-drawing methods use, so the face shown here matches the one they copy.
        If 拡大_flag = 1 Then
            PictureBox1.Image = CopyBitmap(Mato10_6)
        ElseIf 本射標的_flag = True Then
            PictureBox1.Image = CopyBitmap(Mato10_1)
        Else
            PictureBox1.Image = CopyBitmap(Mato10_1_S)
        End If
        ' Both boxes get the same Bitmap object rather than separate copies, so drawing into one
        ' would show in the other.
        PictureBox2.Image = PictureBox1.Image
        ' Graph3 itself is assigned, not a copy, so drawing onto this image would alter the Graph3
        ' template.
        PictureBox3.Image = Graph3
    End Sub

    ''' <summary>
    ''' The match-shot twin of 着弾点表示3: the last ten shots up to No, earlier ones black and shot No
    ''' red on top, with positions and scores both from data1. An exception leaves the old images.
    ''' </summary>
    Private Sub 着弾点表示2(ByRef No As Integer)

        Dim X0, C1S, C2S, S1, S2 As Integer
        Dim C1, G As Single
        Dim W As Integer

        ' The face is laid out on a 180-unit scale, with X0 as the centre on both axes and C1 as
        ' pixels per unit. For example, W = 540 gives X0 = 270 and C1 = 3, so each dot is 6*C1 =
        ' 18 px across.
        W = Me.PictureBox1.Width
        X0 = CInt(W / 2)
        Try
            Dim mapBuffer1 As Bitmap

            If 拡大_flag = 1 Then
                ' Enlarged mode doubles C1, which sets only the dot size; dot positions use G,
                ' which in that mode is GMAGx2 whatever the score.
                C1 = CSng((W / 180) * 2)
                mapBuffer1 = CopyBitmap(Mato10_6)
            Else
                C1 = CSng(W / 180)
                If 本射標的_flag = True Then
                    mapBuffer1 = CopyBitmap(Mato10_1)
                Else
                    mapBuffer1 = CopyBitmap(Mato10_1_S)
                End If
            End If

            Dim TempGraphics As Graphics = Graphics.FromImage(mapBuffer1)

            ' The window holds at most ten shots and ends at No: No = 15 gives 6..15 and No = 4
            ' gives 1..4, so the loop treats index 1 as the first shot.
            If No > 10 Then
                C2S = No - 9
            Else
                C2S = 1
            End If

            ' Shot No comes last, so its red dot sits on top of the black ones.
            For C1S = C2S To No
                If 拡大_flag = 1 Then
                    G = CSng(GMAGx2)
                Else
                    ' The scale depends on the shot's own score: Tokuten 9.7 is floored to 9 and
                    ' GMAGx1(9) is used, so a dot's distance from the centre depends on both
                    ' position and score band.
                    G = CSng(GMAGx1(CInt(Math.Floor(data1(C1S).Tokuten))))
                End If

                ' Positions are divided by 100 and then scaled by G, and y is subtracted because
                ' screen y grows downward. With X0 = 270, G = 2, Xpos = 250 and Ypos = -100 this
                ' gives S2 = 275 and S1 = 272.
                S2 = CInt(X0 + (data1(C1S).Xpos / 100) * G)
                S1 = CInt(X0 - (data1(C1S).Ypos / 100) * G)

                If C1S = No Then
                    ' The bounding box starts 3*C1 left of and above the point, so the dot of
                    ' diameter 6*C1 is centred on (S2, S1).
                    TempGraphics.FillEllipse(Brushes.Red, S2 - 3 * C1, S1 - 3 * C1, 6 * C1, 6 * C1)
                Else
                    TempGraphics.FillEllipse(Brushes.Black, S2 - 3 * C1, S1 - 3 * C1, 6 * C1, 6 * C1)
                End If
            Next

            TempGraphics.Dispose()

            PictureBox1.Image = mapBuffer1
            PictureBox2.Image = mapBuffer1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Adds the hit to the picture that 軌跡表示 has just drawn: a red dot at the newest sample, scaled
    ''' by the score as the faces are.
    ''' </summary>
    Private Sub 着弾点表示(ByVal tokuten As Decimal)

        Dim X0, S1, S2 As Integer
        Dim C1, G As Single
        Dim W As Integer

        W = Me.PictureBox1.Width
        X0 = CInt(W / 2)

        ' Scale and dot size follow the same rules as 着弾点表示2, but the score comes from the tokuten
        ' argument instead of data1.
        If 拡大_flag = 1 Then
            C1 = CSng((W / 180) * 2)
            G = CSng(GMAGx2)
        Else
            C1 = CSng(W / 180)
            G = CSng(GMAGx1(CInt(Math.Floor(tokuten))))
        End If

        ' Pos_Cnt selects the entry of the Xpos_T/Ypos_T sample arrays that becomes the hit point.
        S2 = CInt(X0 + (Xpos_T(Pos_Cnt) / 100) * G)
        S1 = CInt(X0 - (Ypos_T(Pos_Cnt) / 100) * G)

        ' The base is whatever PictureBox1 shows now, not a clean face, and there is no Try here,
        ' so an out-of-range Pos_Cnt or score index reaches the caller.
        Dim mapBuffer1 As Bitmap = CopyBitmap(PictureBox1.Image)
        Dim TempGraphics As Graphics = Graphics.FromImage(mapBuffer1)
        TempGraphics.FillEllipse(Brushes.Red, S2 - 3 * C1, S1 - 3 * C1, 6 * C1, 6 * C1)
        TempGraphics.Dispose()

        PictureBox1.Image = mapBuffer1
        PictureBox2.Image = mapBuffer1
    End Sub

    ''' <summary>
    ''' Redraws up to ten recent shots ending at No on a fresh face, black for earlier shots and red
    ''' for No. Positions are read from data2, but the score that picks the scale is read from
    ''' data1. Exceptions are swallowed, and since the boxes are only assigned at the end, the old
    ''' images stay.
    ''' </summary>
    Private Sub 着弾点表示3(ByRef No As Integer)

        Dim X0, C1S, C2S, S1, S2 As Integer
        Dim C1 As Single
        Dim W As Integer
        Dim G As Single

        W = Me.PictureBox1.Width

        X0 = CInt(W / 2)
        Try
            Dim mapBuffer1 As Bitmap

            If 拡大_flag = 1 Then
                C1 = CSng((W / 180) * 2)
                G = CSng(GMAGx2)
                mapBuffer1 = CopyBitmap(Mato10_6)
            Else
                C1 = CSng(W / 180)
                G = CSng(GMAG)
                If 本射標的_flag = True Then
                    mapBuffer1 = CopyBitmap(Mato10_1)
                Else
                    mapBuffer1 = CopyBitmap(Mato10_1_S)
                End If

            End If

            Dim TempGraphics As Graphics = Graphics.FromImage(mapBuffer1)

            If No > 10 Then
                C2S = No - 9

            Else
                C2S = 1

            End If

            ' Walks backwards from No - 1 to the window start. Shot No is drawn after the loop, so
            ' it is red and on top. When No is 1 or less, the loop body never runs.
            C1S = No - 1
            Do While C1S >= C2S

                If 拡大_flag = 1 Then
                    G = CSng(GMAGx2)
                Else
                    G = CSng(GMAGx1(CInt(Math.Floor(data1(C1S).Tokuten))))
                End If


                ' Negating Xpos here and subtracting in the next step gives X0 + Xpos/100*G, the
                ' same horizontal mapping as 着弾点表示2. The value passes through Integer S2 first, so
                ' any fraction is rounded before scaling.
                S2 = -data2(C1S).Xpos
                S1 = data2(C1S).Ypos


                S2 = CInt(X0 - (S2 / 100) * G)
                S1 = CInt(X0 - (S1 / 100) * G)

                TempGraphics.FillEllipse(Brushes.Black, S2 - 3 * C1, S1 - 3 * C1, 6 * C1, 6 * C1)


                C1S = C1S - 1

            Loop

            If 拡大_flag = 1 Then
                G = CSng(GMAGx2)
            Else
                ' The red shot's scale is looked up outside the loop, again from its data1 score.
                G = CSng(GMAGx1(CInt(Math.Floor(data1(No).Tokuten))))
            End If

            S2 = -data2(No).Xpos
            S1 = data2(No).Ypos


            S2 = CInt(X0 - (S2 / 100) * G)
            S1 = CInt(X0 - (S1 / 100) * G)

            TempGraphics.FillEllipse(Brushes.Red, S2 - 3 * C1, S1 - 3 * C1, 6 * C1, 6 * C1)

            TempGraphics.Dispose()


            PictureBox1.Image = mapBuffer1
            PictureBox2.Image = mapBuffer1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Shows only shot No as a red dot on a fresh face, with position and score both from data1.
    ''' Unlike the other variants it updates PictureBox1 only, so PictureBox2 keeps its previous
    ''' picture, and any exception is swallowed.
    ''' </summary>
    Private Sub 着弾点表示4(ByRef No As Integer)

        Dim X0, S1, S2 As Integer
        Dim C1, G As Single
        Dim W As Integer

        W = Me.PictureBox1.Width

        X0 = CInt(W / 2)
        Try
            Dim mapBuffer1 As Bitmap

            If 拡大_flag = 1 Then
                C1 = CSng((W / 180) * 2)
                G = CSng(GMAGx2)
                mapBuffer1 = CopyBitmap(Mato10_6)
            Else
                C1 = CSng(W / 180)
                G = CSng(GMAG)
                If 本射標的_flag = True Then
                    mapBuffer1 = CopyBitmap(Mato10_1)
                Else
                    mapBuffer1 = CopyBitmap(Mato10_1_S)
                End If

            End If

            Dim TempGraphics As Graphics = Graphics.FromImage(mapBuffer1)

            ' The scale that actually places the dot is chosen here: GMAGx2 when enlarged,
            ' otherwise GMAGx1 by the floored data1 score.
            If 拡大_flag = 1 Then
                G = CSng(GMAGx2)
            Else
                G = CSng(GMAGx1(CInt(Math.Floor(data1(No).Tokuten))))
            End If

            S2 = -data1(No).Xpos
            S1 = data1(No).Ypos


            S2 = CInt(X0 - (S2 / 100) * G)
            S1 = CInt(X0 - (S1 / 100) * G)

            TempGraphics.FillEllipse(Brushes.Red, S2 - 3 * C1, S1 - 3 * C1, 6 * C1, 6 * C1)

            TempGraphics.Dispose()


            PictureBox1.Image = mapBuffer1

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Returns a new Bitmap with the same size and pixels as source, so callers can draw on the
    ''' result without touching the template faces; the caller owns the returned bitmap.
    ''' </summary>
    Function CopyBitmap(ByVal source As Bitmap) As Bitmap
        Return New Bitmap(source)
    End Function

    ''' <summary>
    ''' Paints the standard blank faces into the existing bitmaps Mato10_1, Mato10_6, Mato10_1_S and
    ''' Mato10_9, sized from PictureBox1, with C1 = W/180 pixels per unit and X0 = W/2 as the centre
    ''' on both axes.
    ''' </summary>
    Private Sub make_mato()

        Dim W, H As Integer
        Dim X0, S1 As Integer
        Dim C1, I As Single
        Dim s As Font
        Dim s2 As Font
        Dim Gr1, Gr2, Gr3, Gr4 As Graphics


        W = Me.PictureBox1.Width
        H = Me.PictureBox1.Height
        C1 = CSng(W / 180)


        X0 = CInt(W / 2)
        Gr1 = Graphics.FromImage(Mato10_1)
        s = New Font("MS UI Gothic", 12)
        Gr1.FillRectangle(Brushes.White, 0, 0, W, H)
        ' The gray disc has a radius of 6 + 24 = 30 units, or 90 px when C1 = 3, and it coincides
        ' with the ring drawn at I = 24 below.
        I = 6 + 18
        Gr1.FillEllipse(Brushes.Gray, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
        Gr1.DrawEllipse(Pens.White, X0 - 6 * C1 / 2, X0 - 6 * C1 / 2, 6 * C1, 6 * C1)       '中心線の追加
        I = 0
        Do While I <= 72
            If I < 24 Then

                Gr1.DrawEllipse(Pens.White, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
            Else
                Gr1.DrawEllipse(Pens.Black, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)

            End If

            I = I + 8
        Loop


        ' Labels count down from 10 as J steps by 8, each placed on the ring of radius 6 + J. J =
        ' 0 and J = 8 are skipped, so 8 down to 1 are written: 8 and 7 in white, 6 to 1 in black.
        S1 = 10
        Dim J As Single
        J = 0
        Do While J <= 72
            If J > 8 And J <= 18 + 6 Then
                ' The +4 moves the top label just inside its ring and the -18 lifts the bottom
                ' label above its ring. For example, C1 = 3, X0 = 270 and J = 16 put the top label
                ' at y = 208.
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 + (6 + J) * C1 - 18, X0 - 6)
            ElseIf J > 18 + 6 Then
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 + (6 + J) * C1 - 18, X0 - 6)
            End If

            S1 = S1 - 1
            J = J + 8
        Loop

        ' The enlarged face has a gray disc of radius 60 units, white rings at radii 3.5, 10.5, 27
        ' and 43.5, and black rings at 60 and 76.
        Gr2 = Graphics.FromImage(Mato10_6)
        Gr2.FillRectangle(Brushes.White, 0, 0, W, H)
        I = 60
        Gr2.FillEllipse(Brushes.Gray, X0 - I * C1, X0 - 60 * C1, 60 * C1 * 2, 60 * C1 * 2)
        I = 3.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 7 * C1, 7 * C1)       '.5cmの追加
        I = 10.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 21 * C1, 21 * C1)       '10.5cmの追加
        I = 6 * 4.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 54 * C1, 54 * C1)       '4.5cmの追加
        I = 43.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 87 * C1, 87 * C1)       '10の追加
        I = 6 * 10
        Gr2.DrawEllipse(Pens.Black, X0 - I * C1, X0 - I * C1, 120 * C1, 120 * C1)       '9の追加
        I = 152 / 2
        Gr2.DrawEllipse(Pens.Black, X0 - I * C1, X0 - I * C1, 152 * C1, 152 * C1)       '8の追加

        s2 = New Font("MS UI Gothic", 16)
        ' J steps by 16 here, so with the J > 1 test the loop writes 9, 8 and 7 in white and 6 in
        ' black, on radii 22, 38, 54 and 70 units; J = 80 ends it.
        S1 = 10
        J = 0
        Do While J <= 72
            If J > 1 And J <= (6 * 8) Then
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 - 6, X0 - (6 + J) * C1 - 8)
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 - 6, X0 + (6 + J) * C1 - 8)
                '左右書き込み    
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 - (6 + J) * C1 - 4, X0 - 6)
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 + (6 + J) * C1 - 8, X0 - 6)
            ElseIf J > (6 * 8) Then
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 - 6, X0 - (6 + J) * C1 - 8)
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 - 6, X0 + (6 + J) * C1 - 8)
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 - (6 + J) * C1 - 4, X0 - 6)
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 + (6 + J) * C1 - 8, X0 - 6)
            End If

            S1 = S1 - 1
            J = J + 16
        Loop


        ' The sighting face is drawn exactly like Mato10_1 and then marked with the black corner
        ' triangle below; 標的クリア shows it when 本射標的_flag is False.
        Gr3 = Graphics.FromImage(Mato10_1_S)
        Gr3.FillRectangle(Brushes.White, 0, 0, W, H)
        I = 24
        Gr3.FillEllipse(Brushes.Gray, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
        Gr3.DrawEllipse(Pens.White, X0 - 6 * C1 / 2, X0 - 6 * C1 / 2, 6 * C1, 6 * C1)       '中心線の追加
        I = 0
        Do While I <= 72
            If I < 24 Then

                Gr3.DrawEllipse(Pens.White, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
            Else
                Gr3.DrawEllipse(Pens.Black, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)

            End If

            I = I + 8
        Loop


        S1 = 10
        J = 0
        Do While J <= 72
            If J > 8 And J <= 24 Then
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 + (6 + J) * C1 - 18, X0 - 6)
            ElseIf J > 24 Then
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 + (6 + J) * C1 - 18, X0 - 6)
            End If

            S1 = S1 - 1
            J = J + 8
        Loop

        ' The triangle uses fixed pixel corners rather than C1, so its place does not follow the
        ' picture size.
        Dim points() As Point = {New Point(350, 0), New Point(500, 0), New Point(500, 150)}
        Gr3.FillPolygon(Brushes.Black, points)

        ' Mato10_9 is gray all over, with four white rings of radius 4.5, 20.1, 48 and 76 units
        ' and no labels.
        Gr4 = Graphics.FromImage(Mato10_9)
        Gr4.FillRectangle(Brushes.Gray, 0, 0, W, H)
        I = 4.5
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 9 * C1, 9 * C1)       '.5cmの追加
        I = 10 + 10.1
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, CSng(40.2 * C1), CSng(40.2 * C1))      '10cmの追加
        I = 76 - 28
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 96 * C1, 96 * C1)       '10の追加
        I = 76
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 152 * C1, 152 * C1)       '9の追加

        ' The Graphics objects and fonts are released here; the bitmaps keep what was drawn on
        ' them.
        Gr1.Dispose()
        Gr2.Dispose()
        Gr3.Dispose()
        Gr4.Dispose()

        s.Dispose()
        s2.Dispose()

    End Sub

    ''' <summary>
    ''' Paints the same four bitmaps as make_mato, so whichever of the two ran last decides the
    ''' faces. Mato10_6 and Mato10_1_S come out identical to make_mato's; only Mato10_1 and Mato10_9
    ''' differ.
    ''' </summary>
    Private Sub make_r_mato()

        Dim W, H As Integer
        Dim X0, S1 As Integer
        Dim C1, I As Single
        Dim s As Font
        Dim s2 As Font
        Dim Gr1, Gr2, Gr3, Gr4 As Graphics


        W = Me.PictureBox1.Width
        H = Me.PictureBox1.Height
        C1 = CSng(W / 180)


        X0 = CInt(W / 2)
        Gr1 = Graphics.FromImage(Mato10_1)
        s = New Font("MS UI Gothic", 12)
        Gr1.FillRectangle(Brushes.White, 0, 0, W, H)
        ' Here the gray disc reaches radius 6 + 48 = 54 units and there is no small centre ring.
        ' Rings up to I = 40 are therefore white, and the white labels run from 8 down to 4.
        I = 48
        Gr1.FillEllipse(Brushes.Gray, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
        I = 0
        Do While I <= 72
            If I < 6 * 8 Then

                Gr1.DrawEllipse(Pens.White, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
            Else
                Gr1.DrawEllipse(Pens.Black, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)

            End If

            I = I + 8
        Loop


        S1 = 10
        Dim J As Single
        J = 0
        Do While J <= 72
            If J > 8 And J <= 48 Then
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr1.DrawString(S1.ToString, s, Brushes.White, X0 + (6 + J) * C1 - 18, X0 - 6)
            ElseIf J > 48 Then
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr1.DrawString(S1.ToString, s, Brushes.Black, X0 + (6 + J) * C1 - 18, X0 - 6)
            End If

            S1 = S1 - 1
            J = J + 8
        Loop

        Gr2 = Graphics.FromImage(Mato10_6)
        Gr2.FillRectangle(Brushes.White, 0, 0, W, H)
        I = 60
        Gr2.FillEllipse(Brushes.Gray, X0 - I * C1, X0 - 60 * C1, 60 * C1 * 2, 60 * C1 * 2)
        I = 3.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 7 * C1, 7 * C1)       '.5cmの追加
        I = 10.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 21 * C1, 21 * C1)       '10.5cmの追加
        I = 6 * 4.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 54 * C1, 54 * C1)       '4.5cmの追加
        I = 43.5
        Gr2.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 87 * C1, 87 * C1)       '10の追加
        I = 6 * 10
        Gr2.DrawEllipse(Pens.Black, X0 - I * C1, X0 - I * C1, 120 * C1, 120 * C1)       '9の追加
        I = 152 / 2
        Gr2.DrawEllipse(Pens.Black, X0 - I * C1, X0 - I * C1, 152 * C1, 152 * C1)       '8の追加

        s2 = New Font("MS UI Gothic", 16)
        S1 = 10
        J = 0
        Do While J <= 72
            If J > 1 And J <= (6 * 8) Then
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 - 6, X0 - (6 + J) * C1 - 8)
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 - 6, X0 + (6 + J) * C1 - 8)
                '左右書き込み    
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 - (6 + J) * C1 - 4, X0 - 6)
                Gr2.DrawString(S1.ToString, s2, Brushes.White, X0 + (6 + J) * C1 - 8, X0 - 6)
            ElseIf J > (6 * 8) Then
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 - 6, X0 - (6 + J) * C1 - 8)
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 - 6, X0 + (6 + J) * C1 - 8)
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 - (6 + J) * C1 - 4, X0 - 6)
                Gr2.DrawString(S1.ToString, s2, Brushes.Black, X0 + (6 + J) * C1 - 8, X0 - 6)
            End If

            S1 = S1 - 1
            J = J + 16
        Loop



        Gr3 = Graphics.FromImage(Mato10_1_S)
        Gr3.FillRectangle(Brushes.White, 0, 0, W, H)
        I = 24
        Gr3.FillEllipse(Brushes.Gray, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
        Gr3.DrawEllipse(Pens.White, X0 - 6 * C1 / 2, X0 - 6 * C1 / 2, 6 * C1, 6 * C1)       '中心線の追加
        I = 0
        Do While I <= 72
            If I < 24 Then

                Gr3.DrawEllipse(Pens.White, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)
            Else
                Gr3.DrawEllipse(Pens.Black, X0 - (6 + I) * C1, X0 - (6 + I) * C1, (6 + I) * C1 * 2, (6 + I) * C1 * 2)

            End If

            I = I + 8
        Loop


        S1 = 10
        J = 0
        Do While J <= 72
            If J > 8 And J <= 24 Then
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr3.DrawString(S1.ToString, s, Brushes.White, X0 + (6 + J) * C1 - 18, X0 - 6)
            ElseIf J > 24 Then
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 - (6 + J) * C1 + 4)
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 - 6, X0 + (6 + J) * C1 - 18)
                '左右書き込み    
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 - (6 + J) * C1 + 4, X0 - 6)
                Gr3.DrawString(S1.ToString, s, Brushes.Black, X0 + (6 + J) * C1 - 18, X0 - 6)
            End If

            S1 = S1 - 1
            J = J + 8
        Loop

        Dim points() As Point = {New Point(350, 0), New Point(500, 0), New Point(500, 150)}
        Gr3.FillPolygon(Brushes.Black, points)

        ' This Mato10_9 has three white rings, of radius 13.8, 31.8 and 76 units.
        Gr4 = Graphics.FromImage(Mato10_9)
        Gr4.FillRectangle(Brushes.Gray, 0, 0, W, H)
        I = 13.8
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, CSng(27.6 * C1), CSng(27.6 * C1))       '.5cmの追加
        I = 13.8 + 18
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, CSng(63.6 * C1), CSng(63.6 * C1))      '10cmの追加
        I = 76
        Gr4.DrawEllipse(Pens.White, X0 - I * C1, X0 - I * C1, 152 * C1, 152 * C1)       '10の追加
        Gr1.Dispose()
        Gr2.Dispose()
        Gr3.Dispose()
        Gr4.Dispose()

        s.Dispose()
        s2.Dispose()

    End Sub

    ''' <summary>
    ''' Paints three blank graph backgrounds, Graph3, Graph2 and Graph1, sized from PictureBox3,
    ''' each with the same grid but a different axis scale.
    ''' </summary>
    Private Sub make_graph()

        Dim W, H As Integer
        Dim X0 As Integer
        Dim S1, S2 As Integer
        Dim s As Font
        Dim Gr4, Gr5, Gr6 As Graphics


        W = Me.PictureBox3.Width
        H = Me.PictureBox3.Height
        ' X0 = W/11 is the grid step: vertical lines fall at 2, 4, 6, 8 and 10 steps, with zero at
        ' 8 steps. For example, W = 440 gives X0 = 40 and zero at x = 320. S1 = H/2 is the height
        ' of the horizontal centre line.
        X0 = CInt(W / 11)
        S2 = CInt(W / 2)
        S1 = CInt(H / 2)

        Gr4 = Graphics.FromImage(Graph3)
        s = New Font("MS UI Gothic", 12)
        Gr4.FillRectangle(Brushes.White, 0, 0, W, H)
        Gr4.DrawLine(Pens.Black, 0, S1, W, S1)

        ' Vertical lines start at y = 20, leaving a band above them for the labels drawn at y = 2.
        Gr4.DrawLine(Pens.Black, X0 * 2, 20, X0 * 2, H)
        Gr4.DrawLine(Pens.Black, X0 * 4, 20, X0 * 4, H)
        Gr4.DrawLine(Pens.Black, X0 * 6, 20, X0 * 6, H)
        Gr4.DrawLine(Pens.Black, X0 * 8, 20, X0 * 8, H)
        Gr4.DrawLine(Pens.Black, X0 * 10, 20, X0 * 10, H)
        ' A second line one pixel to the right makes the zero line two pixels wide.
        Gr4.DrawLine(Pens.Black, X0 * 8 + 1, 20, X0 * 8 + 1, H)


        ' Labels read outward from 0.0 at eight steps, with three steps to the left and one to the
        ' right; the -12 shifts each label back toward its line.
        Gr4.DrawString("3.0", s, Brushes.Black, X0 * 2 - 12, 2)
        Gr4.DrawString("2.0", s, Brushes.Black, X0 * 4 - 12, 2)
        Gr4.DrawString("1.0", s, Brushes.Black, X0 * 6 - 12, 2)
        Gr4.DrawString("0.0", s, Brushes.Black, X0 * 8 - 12, 2)
        Gr4.DrawString("1.0", s, Brushes.Black, X0 * 10 - 12, 2)


        Gr5 = Graphics.FromImage(Graph2)
        Gr5.FillRectangle(Brushes.White, 0, 0, W, H)
        Gr5.DrawLine(Pens.Black, 0, S1, W, S1)

        Gr5.DrawLine(Pens.Black, X0 * 2, 20, X0 * 2, H)
        Gr5.DrawLine(Pens.Black, X0 * 4, 20, X0 * 4, H)
        Gr5.DrawLine(Pens.Black, X0 * 6, 20, X0 * 6, H)
        Gr5.DrawLine(Pens.Black, X0 * 8, 20, X0 * 8, H)
        Gr5.DrawLine(Pens.Black, X0 * 10, 20, X0 * 10, H)
        Gr5.DrawLine(Pens.Black, X0 * 8 + 1, 20, X0 * 8 + 1, H)


        ' Graph2 has the same grid with every label half of Graph3's, and Graph1 below halves them
        ' once more.
        Gr5.DrawString("1.5", s, Brushes.Black, X0 * 2 - 12, 2)
        Gr5.DrawString("1.0", s, Brushes.Black, X0 * 4 - 12, 2)
        Gr5.DrawString("0.5", s, Brushes.Black, X0 * 6 - 12, 2)
        Gr5.DrawString("0.0", s, Brushes.Black, X0 * 8 - 12, 2)
        Gr5.DrawString("0.5", s, Brushes.Black, X0 * 10 - 12, 2)


        Gr6 = Graphics.FromImage(Graph1)
        Gr6.FillRectangle(Brushes.White, 0, 0, W, H)
        Gr6.DrawLine(Pens.Black, 0, S1, W, S1)

        Gr6.DrawLine(Pens.Black, X0 * 2, 20, X0 * 2, H)
        Gr6.DrawLine(Pens.Black, X0 * 4, 20, X0 * 4, H)
        Gr6.DrawLine(Pens.Black, X0 * 6, 20, X0 * 6, H)
        Gr6.DrawLine(Pens.Black, X0 * 8, 20, X0 * 8, H)
        Gr6.DrawLine(Pens.Black, X0 * 10, 20, X0 * 10, H)
        Gr6.DrawLine(Pens.Black, X0 * 8 + 1, 20, X0 * 8 + 1, H)


        Gr6.DrawString("0.75", s, Brushes.Black, X0 * 2 - 12, 2)
        Gr6.DrawString("0.5", s, Brushes.Black, X0 * 4 - 12, 2)
        Gr6.DrawString("0.25", s, Brushes.Black, X0 * 6 - 12, 2)
        Gr6.DrawString("0.0", s, Brushes.Black, X0 * 8 - 12, 2)
        Gr6.DrawString("0.25", s, Brushes.Black, X0 * 10 - 12, 2)

        Gr6.Dispose()
        Gr5.Dispose()
        Gr4.Dispose()
        s.Dispose()

    End Sub

    ''' <summary>
    ''' Does nothing while 開始_flag is True. Otherwise it toggles 水平グラフ_flag, shows the state by
    ''' colour (red on, gray off) and redraws through 軌跡再表示 for the shot number in 弾数2_TextBox.
    ''' Integer.Parse throws if that box does not hold a whole number, and nothing here catches it.
    ''' </summary>
    Private Sub 水平_Button_Click(sender As Object, e As EventArgs) Handles 水平_Button.Click

        If 開始_flag Then
        Else

            If 水平グラフ_flag Then
                水平グラフ_flag = False
                Me.水平_Button.BackColor = Color.Gray
            Else
                水平グラフ_flag = True
                Me.水平_Button.BackColor = Color.Red
            End If
            軌跡再表示(Integer.Parse(Me.弾数2_TextBox.Text), 0)
        End If

    End Sub

    ''' <summary>
    ''' Follows the same pattern as 水平_Button_Click for 垂直グラフ_flag, with blue marking the on state.
    ''' </summary>
    Private Sub 垂直_Button_Click(sender As Object, e As EventArgs) Handles 垂直_Button.Click

        If 開始_flag Then
        Else
            If 垂直グラフ_flag Then
                垂直グラフ_flag = False
                Me.垂直_Button.BackColor = Color.Gray
            Else
                垂直グラフ_flag = True
                垂直_Button.BackColor = Color.Blue
            End If
            軌跡再表示(Integer.Parse(Me.弾数2_TextBox.Text), 0)
        End If

    End Sub

    ''' <summary>
    ''' Switches to sighting mode: clears the match and autoplay flags and the timer, locks the shot
    ''' and score boxes, hides the replay controls and shows a blank face. 本射標的_flag is cleared
    ''' before 標的クリア, so unless 拡大_flag is 1 the sighting face Mato10_1_S is the one shown.
    ''' </summary>
    Private Sub 試射_Button_Click(sender As Object, e As EventArgs) Handles 試射_Button.Click

        試射_Button.BackColor = Color.Orange
        本射_Button.BackColor = Color.LightGray

        本射_flag = 0
        本射標的_flag = 0
        自動再生_flag = 0
        自動再生_timer = 0
        弾数2_TextBox.Enabled = False '試射 暫定
        得点2_TextBox.Enabled = False '試射 暫定

        標的クリア()

        再表示_Button.Visible = False
        自動再生_CheckBox.Visible = False
        表示時間_ComboBox2.Visible = False

        Label17.Visible = False

        自動再生_CheckBox.Enabled = False
        再表示_Button.Enabled = False

        ' Sends "S" over SerialPort1 last. Any error, such as a closed port, is swallowed, so the
        ' screen still switches when the command is not sent.
        Try
            SerialPort1.Write("S")
        Catch ex As Exception
        End Try

    End Sub

End Class
