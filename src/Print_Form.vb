''' <summary>
''' Renders a ringed target face with one shot marker into PictureBox1, sends that image to a
''' printer through NiiPrinterCLib, and then closes. Load sets print_flag to 1 and starts Timer1,
''' and the tick handler steps through print_flag. The first tick draws the target, and the next
''' prints it and closes the form; state 3 stops the timer. Drawing has to come first, because print
''' reads PictureBox1.Image.
''' </summary>
Public Class Print_Form

#Region "   Vars Global   "

    Private nii As New NiiPrinterCLib.NIIClassLib
    Private print_flag As Integer

#End Region

    Private Sub Print_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        print_flag = 1
        Timer1.Enabled = True

    End Sub


    Private Sub 標的印画()

        Dim haba As Integer
        Dim ta_xpos As Integer
        Dim taihi As Single
        Dim tate As Integer
        Dim xx As Single
        Dim yy As Integer
        Dim sup As Integer
        Dim a As Integer
        Dim b As Integer

        ' taihi scales target units to pixels so that 180 units span the width, and the horizontal
        ' centre also serves as the vertical centre. With a width of 360, taihi is 2 and the
        ' centre is (180, 180).
        haba = PictureBox1.Width
        tate = PictureBox1.Height
        taihi = haba / 180
        ta_xpos = haba / 2
        Dim myBitmap As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        Dim myGraphics2 As Graphics = Graphics.FromImage(myBitmap)
        myGraphics2.FillRectangle(Brushes.White, 0, 0, haba, tate)
        Dim fff_2 As New Font("MS UI Gothic", 12)
        myGraphics2.DrawRectangle(Pens.Black, 0, 0, haba, tate)

        yy = 24
        myGraphics2.FillEllipse(Brushes.Gray, ta_xpos - (6 + yy) * taihi, ta_xpos - (6 + yy) * taihi, (6 + yy) * taihi * 2, (6 + yy) * taihi * 2)
        myGraphics2.DrawEllipse(Pens.White, ta_xpos - 6 * taihi / 2, ta_xpos - 6 * taihi / 2, 6 * taihi, 6 * taihi)

        ' Ring radii are 6 + j units for j = 0, 8, … 72. The three rings inside the gray 30-unit
        ' disc are drawn white and the rest black.
        For j As Integer = 0 To 40 + 32 Step 8
            If j < 24 Then
                myGraphics2.DrawEllipse(Pens.White, ta_xpos - (6 + j) * taihi, ta_xpos - (6 + j) * taihi, (6 + j) * taihi * 2, (6 + j) * taihi * 2)
            Else
                myGraphics2.DrawEllipse(Pens.Black, ta_xpos - (6 + j) * taihi, ta_xpos - (6 + j) * taihi, (6 + j) * taihi * 2, (6 + j) * taihi * 2)
            End If
        Next
        sup = 10

        ' sup falls from 10 as j rises, so labels run from 8 at j = 16 down to 1 at j = 72. Each
        ' label is drawn above, below, left and right of the centre, using fixed pixel offsets.
        For j As Integer = 0 To 40 + 32 Step 8

            If j > 8 And j <= 24 Then

                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.White, ta_xpos - 6, ta_xpos - (6 + j) * taihi)
                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.White, ta_xpos - 6, ta_xpos + (6 + j) * taihi - 16)
                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.White, ta_xpos - (6 + j) * taihi + 4, ta_xpos - 6)
                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.White, ta_xpos + (6 + j) * taihi - 14, ta_xpos - 6)

            ElseIf j > 24 Then

                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.Black, ta_xpos - 6, ta_xpos - (6 + j) * taihi)
                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.Black, ta_xpos - 6, ta_xpos + (6 + j) * taihi - 16)
                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.Black, ta_xpos - (6 + j) * taihi + 4, ta_xpos - 6)
                myGraphics2.DrawString(sup.ToString, fff_2, Brushes.Black, ta_xpos + (6 + j) * taihi - 14, ta_xpos - 6)

            End If
            sup = sup - 1
        Next
        ' A failure in any of the three parses zeroes all three values, so the xx >= 1 test below
        ' skips the marker.
        Try
            a = Integer.Parse(Xpos_TextBox.Text)
            b = Integer.Parse(Ypos_TextBox.Text)
            xx = Single.Parse(S_TextBox.Text)
        Catch ex As Exception
            a = 0
            b = 0
            xx = 0
        End Try
        If xx >= 1 Then
            ' Inputs are in hundredths of a unit, and Y grows upward. With taihi 2 and centre 180,
            ' Xpos 500 and Ypos 500 place the mark at (190, 170).
            a = ta_xpos - (0 - a) / 100 * taihi
            b = ta_xpos - b / 100 * taihi
            ' The marker is a circle with a radius of 3 units, and its fill and outline depend on
            ' which band xx falls in.
            If xx > 8.1 Then
                myGraphics2.FillEllipse(Brushes.White, a - 3 * taihi, b - 3 * taihi, 6 * taihi, 6 * taihi)
            ElseIf xx > 7.2 Then
                myGraphics2.FillEllipse(Brushes.White, a - 3 * taihi, b - 3 * taihi, 6 * taihi, 6 * taihi)
                myGraphics2.DrawEllipse(Pens.Black, a - 3 * taihi, b - 3 * taihi, 6 * taihi, 6 * taihi)
            ElseIf xx > 7 Then
                myGraphics2.FillEllipse(Brushes.Black, a - 3 * taihi, b - 3 * taihi, 6 * taihi, 6 * taihi)
                myGraphics2.DrawEllipse(Pens.White, a - 3 * taihi, b - 3 * taihi, 6 * taihi, 6 * taihi)
            Else
                myGraphics2.FillEllipse(Brushes.Black, a - 3 * taihi, b - 3 * taihi, 6 * taihi, 6 * taihi)
            End If

        End If
        myGraphics2.Dispose()
        fff_2.Dispose()
        PictureBox1.Image = myBitmap
        ' When this runs from Timer1_Tick, the handler sets print_flag to 2 right after it
        ' returns.
        print_flag = 1
        Timer1.Enabled = True

    End Sub


    ''' <summary>
    ''' Draws the image onto the picture box surface and passes that surface's device context and
    ''' the image size to NiiImagePrint, then sends a second command with NiiPrint. A nonzero result
    ''' from either call only shows a message; the rest still runs.
    ''' </summary>
    Private Sub print()
        Dim printGraphics As Graphics = Me.PictureBox1.CreateGraphics()
        printGraphics.DrawImage(Me.PictureBox1.Image, 0, 0, Me.PictureBox1.Image.Width, Me.PictureBox1.Image.Height)

        Dim hdc As IntPtr = printGraphics.GetHdc()

        Dim jobId As Long
        Dim r As Integer
        r = nii.NiiImagePrint(PrinterName_TextBox.Text, hdc, Me.PictureBox1.Image.Width, Me.PictureBox1.Image.Height, True, jobId)
        If r <> 0 Then
            MessageBox.Show("Print Error 10")
        End If
        r = nii.NiiPrint(PrinterName_TextBox.Text, "1B4A40", &H6, 0)
        If r <> 0 Then
            MessageBox.Show("Print Error 11")
        End If

        ' ReleaseHdc has to come before Dispose, since the Graphics cannot be used while its HDC
        ' is held.
        printGraphics.ReleaseHdc(hdc)
        printGraphics.Dispose()

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        If print_flag = 1 Then
            標的印画()
            print_flag = 2

        ElseIf print_flag = 2 Then
            print()
            print_flag = 3
            Me.Close()
        ElseIf print_flag = 3 Then
            Timer1.Enabled = False
            Me.Close()

        End If

    End Sub

End Class
