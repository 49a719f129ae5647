''' <summary>
''' Checks Form2 on a live display. The first test puts a red square on screen, shows Form2, and
''' waits for Form1 to open. It then expects Form2's picture box to hold a screen-sized capture
''' containing that red square. The theory raises click or double-click on the picture box and
''' expects every form to close.
''' </summary>
Public Class Form2Tests
    <Fact>
    Public Sub GrabsTheScreenIntoThePictureThenShowsForm1()
        ' A borderless red form at 300,200 sized 100 by 100 puts screen point 350,250 inside the
        ' red area.
        Dim marker As New Form With {.BackColor = Color.Red, .FormBorderStyle = FormBorderStyle.None,
            .StartPosition = FormStartPosition.Manual, .Bounds = New Rectangle(300, 200, 100, 100)}
        marker.Show()
        marker.Refresh()
        Dim grab As New Form2()
        grab.Show()
        Dim limit = Date.Now.AddSeconds(10)
        ' Pumps messages for up to ten seconds until a form named Form1 opens.
        While Application.OpenForms("Form1") Is Nothing AndAlso Date.Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While

        Dim screen = System.Windows.Forms.Screen.PrimaryScreen.Bounds
        Dim box = CType(grab.Controls("PictureBox1"), PictureBox)
        Assert.True(box.Visible)
        Dim picture = CType(box.Image, Bitmap)
        Assert.Equal(screen.Size, picture.Size)
        Assert.Equal(Color.Red.ToArgb(), picture.GetPixel(350, 250).ToArgb())
        Assert.Equal(New Size(screen.Width + 12, screen.Height + 12), grab.Size)
        Assert.True(Application.OpenForms("Form1").Visible)
        Application.Exit()
    End Sub

    <Theory>
    <InlineData("OnClick")>
    <InlineData("OnDoubleClick")>
    Public Sub ClickingThePictureEndsTheProgram(raise As String)
        Dim grab As New Form2()
        grab.Show()
        ' OnClick and OnDoubleClick are protected, so reflection raises the events without real
        ' mouse input.
        Dim onEvent = GetType(Control).GetMethod(raise, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        onEvent.Invoke(grab.Controls("PictureBox1"), {EventArgs.Empty})
        Assert.Equal(0, Application.OpenForms.Count)
    End Sub
End Class
