' Stand-in for My.Computer.Clipboard.GetImage, which Mono's clipboard cannot give: it reads the
' image/png that the X clipboard holds, through xclip.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property Clipboard As XClipboard
            Get
                Return New XClipboard()
            End Get
        End Property
    End Class

    Friend Class XClipboard
        ''' <summary>The clipboard's image, or Nothing when it holds none.</summary>
        Public Function GetImage() As System.Drawing.Image
            Dim info As New ProcessStartInfo("xclip", "-selection clipboard -t image/png -o") With
                {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
            Dim data As New System.IO.MemoryStream()
            Using xclip As Process = Process.Start(info)
                xclip.StandardOutput.BaseStream.CopyTo(data)
                xclip.WaitForExit()
                If xclip.ExitCode <> 0 OrElse data.Length = 0 Then Return Nothing
            End Using
            Return System.Drawing.Image.FromStream(data)
        End Function
    End Class
End Namespace
