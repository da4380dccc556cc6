''' <summary>
''' Animated generative art that keeps building on the same picture. Each timer tick draws a fan of
''' nested rectangles or ellipses in a slowly shifting colour onto bmp1, then a set of closed curves
''' through five drifting points, and shows bmp1 in PictureBox1. Nothing ever clears bmp1, so every
''' frame piles on top of the earlier ones. A second canvas, bmp2, draws the warehouse image on a
''' rotating transform for PictureBox2, which sits transparently over PictureBox1. The first paint
''' loads the images and starts the timer, and any key press pauses or resumes the timer.
''' </summary>
Public Class Form1

    'space (no color clear)
    Dim r1 As Single, r2 As Single, r3 As Single, a = 5, d3! = 2, d2! = 1, d1! = 3, px%, py%, dr%, countN%, angN%
    Dim Rlimit% = 1200, Llimit% = 550


    'bitmap->graphic
    Dim bmp1 As Bitmap = New Bitmap(2000, 1000)
    Dim bmp2 As Bitmap = New Bitmap(800, 800)


    'rectangle
    Dim ctrR = 3, clr3%, clr2%, clr1%, x1%, y1%, x2%, y2%, i%
    Dim stpN = 3


    Dim g1 As Graphics = Graphics.FromImage(bmp1)
    Dim g2 As Graphics = Graphics.FromImage(bmp2)
    Dim pnt(4) As Point, ptx(10) As Integer, pty(10) As Integer

    Dim btm1 As Bitmap = New Bitmap(800, 800)

    Dim btm2 As Bitmap = New Bitmap(1200, 800)
    Dim btm3 As Bitmap = New Bitmap(1200, 800)
    Dim btm4 As Bitmap = New Bitmap(1200, 800)

    Private Sub Form1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Timer1.Enabled = True
        PictureBox2.BackColor = Color.Transparent
        PictureBox2.Parent = PictureBox1

        ' The handler detaches itself at the end, so the images load and the -200 offset is
        ' applied only on the first paint.
        btm1 = My.Resources.warehouse
        btm2 = My.Resources.warehouseH
        btm3 = My.Resources.warehouseV
        btm4 = My.Resources.warehouseVH
        btm1.MakeTransparent(Color.Black)
        btm2.MakeTransparent(Color.Black)
        btm3.MakeTransparent(Color.Black)
        btm4.MakeTransparent(Color.Black)
        g2.TranslateTransform(-200, -200)
        RemoveHandler Me.Paint, AddressOf Form1_Paint
    End Sub

    Private Sub picturebox1_click(sender As Object, e As EventArgs) Handles PictureBox1.Click


    End Sub


    Private Sub timer1_tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        r1 = Rnd() * 700 + 250
        r2 = Rnd() * 300 + 100
        x1 = Rnd() * 150 - 30 'random place
        y1 = Rnd() * 100 - 20
        ' Integer assignment rounds, so the loop step falls between 5 and 14.
        dr = Rnd() * 9 + 5 '##3 draw rate
        For i = 0 To 4
            ptx(i) = ptx(i) + 1  '#5 (life, landscapeNum, draw rate)  
            pty(i) = pty(i) + 1.5  '#5&1.5  
            ' Each point drifts down and to the right and jumps back when it passes a random
            ' limit; for i = 2, the X limit lies between 200 and 1300.
            If ptx(i) > i * 100 + Rnd() * 1100 Then ptx(i) = i * 100 + Rnd() * 1100
            If pty(i) > i * 100 + Rnd() * 900 Then pty(i) = i * 100 + Rnd() * 900
            pnt(0).X = ptx(0) : pnt(0).Y = pty(0)
            pnt(1).X = ptx(1) : pnt(1).Y = pty(1)
            pnt(2).X = ptx(2) : pnt(2).Y = pty(2)
            pnt(3).X = ptx(3) : pnt(3).Y = pty(3)
            pnt(4).X = ptx(4) : pnt(4).Y = pty(4)
        Next
        'color
        Dim pen As Pen = New Pen(Color.FromArgb(clr1, clr2, clr3))
        Dim brush As SolidBrush = New SolidBrush(Color.FromArgb(clr1, clr2, clr3))
        ' Subtracting 200 keeps each channel at 254 or less for Color.FromArgb; for example, clr1
        ' at 252 plus 3 gives 255, which wraps to 55.
        clr2 = clr2 + d2 : If clr2 > 254 Then clr2 = clr2 - 200
        clr1 = clr1 + d1 : If clr1 > 254 Then clr1 = clr1 - 200
        clr3 = clr3 + d3 : If clr3 > 254 Then clr3 = clr3 - 200


        'space
        countN = countN + 1
        ' countN runs from 0 to 2000, so the first 1000 ticks draw rectangles and the rest draw
        ' ellipses.
        If countN > 2000 Then countN = 0
        If countN < 1000 Then
            For i = r1 To Rlimit Step dr '#3 (life, width, amount) 
                ' The height keeps the ratio r2/r1, so every shape in a fan has the same
                ' proportions.
                g1.DrawRectangle(pen, x1, y1, i, i * r2 / r1)
                PictureBox1.Image = bmp1
            Next
        Else
            For i = r1 To Rlimit Step dr '#3 (life, width, amount) 
                g1.DrawEllipse(pen, x1, y1, i, i * r2 / r1)
                PictureBox1.Image = bmp1
            Next
        End If
        pen.Dispose() : brush.Dispose()
        ''''rainbow
        clr1 = 0
        For i = r1 To Rlimit Step dr
            clr1 = clr1 + 2
            If clr1 > 255 Then
                clr1 = clr1 / 2
                If clr1 > 255 Then
                    clr1 = clr1 / 2
                    If clr1 > 255 Then
                        clr1 = clr1 / 2
                    End If
                End If
            End If
            Dim pen1 As Pen = New Pen(Color.FromArgb(clr1, clr2, clr3))
            pnt(0).X = pnt(0).X + i
            g1.DrawClosedCurve(pen1, pnt)
            pen1.Dispose()
        Next
        ' The rotation adds to g2's existing transform, so the total turn grows by a larger angle
        ' each tick.
        g2.RotateTransform(angN)
        g2.DrawImage(btm1, 1, 1, 400, 400)

        PictureBox2.Image = bmp2
        angN = angN + 1

        If angN > 360 Then
            angN = angN - 360
        End If

    End Sub

    Private Sub Form1_keyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If Timer1.Enabled = True Then
            Timer1.Enabled = False
        Else
            Timer1.Enabled = True
        End If

    End Sub

End Class
