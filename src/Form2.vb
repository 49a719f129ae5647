' Fakes a Print Screen key press so the screen image lands on the clipboard, then covers the
' primary screen with a borderless form that shows it in PictureBox1. Load starts Timer1, and the
' ticks counted in n run the later stages in order: size the picture box, read the clipboard,
' resize and show the form, then show Form1. Clicking or double-clicking the picture exits the
' application.
Imports System.Runtime.InteropServices
Public Class Form2
    Private Const VK_SNAPSHOT As Byte = &H2C

    <DllImport("user32", EntryPoint:="keybd_event", ExactSpelling:=True, CharSet:=CharSet.Ansi, _
    SetLastError:=True)> _
    Private Shared Sub keybd_event(ByVal bVk As Byte, _
    ByVal bScan As Byte, _
    ByVal dwFlags As Integer, ByVal _
    dwExtraInfo As IntPtr)
        '把此方法声明放到你的Form.VB类中
    End Sub

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Flags of 0 send only a key-down event for Print Screen.
        keybd_event(VK_SNAPSHOT, 0, 0, IntPtr.Zero)
        '发出按下PrintScreen键的一个虚拟击键事件

        Me.Top = 0
        Me.Left = 0
        ' The form ends up 12 pixels wider and taller than the primary screen.
        Me.Width = Screen.PrimaryScreen.Bounds.Width + 12
        Me.Height = Screen.PrimaryScreen.Bounds.Height + 12


        '把全屏图片存入到PictureBox1里
        Timer1.Enabled = True

        WindowState = FormWindowState.Maximized
        FormBorderStyle = FormBorderStyle.None

    End Sub

    Private Sub PictureBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        Application.Exit()
    End Sub
    Private n As Integer
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Because n only grows, each stage runs once, and ticks after 5 only count.
        n = n + 1
        If n = 2 Then

            PictureBox1.Top = 0
            PictureBox1.Left = 0
            PictureBox1.Width = Screen.PrimaryScreen.Bounds.Width + 12
            PictureBox1.Height = Screen.PrimaryScreen.Bounds.Height + 12


            '把全屏图片存入到PictureBox1里
        ElseIf n = 3 Then
            ' If the clipboard holds no image, GetImage returns Nothing and the box stays empty.
            PictureBox1.Image = My.Computer.Clipboard.GetImage()
        ElseIf n = 4 Then
            Me.Top = 0
            Me.Left = 0
            Me.Width = Screen.PrimaryScreen.Bounds.Width + 12
            Me.Height = Screen.PrimaryScreen.Bounds.Height + 12
            PictureBox1.Visible = True
            Me.Show()
        ElseIf n = 5 Then

            Form1.Show()
        End If
    End Sub



    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        Application.Exit()
    End Sub

End Class
