Imports System.Reflection
Imports System.Runtime.InteropServices
Imports WindowsApplication89

Public Class Form1Tests

    ' Shows the form and pumps its messages until its Paint has started Timer1.
    Private Shared Function Start() As Form1
        Dim f As New Form1
        f.Show()
        Pump(10000, Function() f.Timer1.Enabled)
        Return f
    End Function

    ''' <summary>
    ''' Calls a non-public instance handler such as OnTick or OnKeyPress by reflection, so the
    ''' handler runs at once on the test thread without real input or waiting for a timer interval.
    ''' </summary>
    Private Shared Sub Raise(target As Object, method As String, args As EventArgs)
        target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {args})
    End Sub

    ''' <summary>
    ''' Runs one Tick handler directly, whether or not Timer1 is enabled; tests that disable the
    ''' timer rely on this so that only their own ticks change the picture.
    ''' </summary>
    Private Shared Sub Tick(f As Form1)
        Raise(f.Timer1, "OnTick", EventArgs.Empty)
    End Sub

    ' Pumps the form's messages for ms milliseconds, or until done returns True.
    Private Shared Sub Pump(ms As Integer, Optional done As Func(Of Boolean) = Nothing)
        Dim until = DateTime.Now.AddMilliseconds(ms)
        Do Until (done IsNot Nothing AndAlso done()) OrElse DateTime.Now > until
            Application.DoEvents()
        Loop
    End Sub

    Private Shared Function Pixels(image As Image) As Integer()
        Dim b = CType(image, Bitmap)
        ' Locking the whole bitmap as 32bpp ARGB makes each row exactly Width*4 bytes, so one copy
        ' of Width*Height integers covers every pixel; a 300x200 image yields 60000 values, with
        ' fully transparent pixels read as 0.
        Dim data = b.LockBits(New Rectangle(0, 0, b.Width, b.Height), Imaging.ImageLockMode.ReadOnly, Imaging.PixelFormat.Format32bppArgb)
        Dim result(b.Width * b.Height - 1) As Integer
        Marshal.Copy(data.Scan0, result, 0, result.Length)
        b.UnlockBits(data)
        Return result
    End Function

    <Fact>
    Public Sub StartDrawsAndSpinsThePicture()
        Using f = Start()
            Assert.True(f.Timer1.Enabled)
            Assert.Same(f.PictureBox1, f.PictureBox2.Parent)
            ' Repaints must not shift the spinning picture off its bitmap.
            f.Refresh() : f.Refresh()
            Tick(f)
            Assert.Contains(Pixels(f.PictureBox1.Image), Function(p) p <> 0)
            ' Samples the warehouse resource at (200, 200) and expects that exact ARGB value
            ' somewhere in PictureBox2's image.
            Dim placeholder = Global.WindowsApplication89.My.Resources.warehouse.GetPixel(200, 200).ToArgb()
            Assert.Contains(placeholder, Pixels(f.PictureBox2.Image))
        End Using
    End Sub

    <Fact>
    Public Sub KeyPressPausesAndResumes()
        Using f = Start()
            Tick(f)
            Raise(f, "OnKeyPress", New KeyPressEventArgs("a"c))
            ' Repaints after the pause, so the assertion below also shows that Paint does not
            ' restart the timer while paused.
            f.Refresh()
            Assert.False(f.Timer1.Enabled)
            Dim before = Pixels(f.PictureBox1.Image)
            Pump(300)
            Assert.Equal(before, Pixels(f.PictureBox1.Image))
            Raise(f, "OnKeyPress", New KeyPressEventArgs("a"c))
            Assert.True(f.Timer1.Enabled)
            Pump(300)
            Assert.NotEqual(before, Pixels(f.PictureBox1.Image))
        End Using
    End Sub

    <Fact>
    Public Sub RainbowCurvesRampInColour()
        Using f = Start()
            f.Timer1.Enabled = False
            Tick(f)
            ' Masking with &HFFFFFF drops alpha, so only RGB values are compared.
            Dim colours = Pixels(f.PictureBox1.Image).Where(Function(p) p <> 0).Select(Function(p) p And &HFFFFFF)
            Assert.True(colours.Distinct().Count() > 1)
        End Using
    End Sub

    <Fact>
    Public Sub ColoursWrapWithinRange()
        Using f = Start()
            f.Timer1.Enabled = False
            ' Passes only if none of the 260 ticks throws.
            For n = 1 To 260
                Tick(f)
            Next
        End Using
    End Sub
End Class
