' Stand-in for Process.Start as the main window calls it, to hand a document, a mailto: or a web
' link to the desktop's browser or mail program. This Mono cannot hand them on (it throws), so
' they go to the desktop's xdg-open; the browser and the mail program are the host's part.
Public Class Process

    Public Shared Sub Start(ByVal fileName As String)
        ' The code's Windows paths (StartupPath & "\Help.htm") take the platform's separator.
        Dim psi As New System.Diagnostics.ProcessStartInfo("xdg-open", """" & fileName.Replace("\"c, IO.Path.DirectorySeparatorChar) & """")
        psi.UseShellExecute = False
        System.Diagnostics.Process.Start(psi)
    End Sub

    ' The program named is the browser (IEXPLORE.EXE): the desktop's own opens the link instead.
    Public Shared Sub Start(ByVal fileName As String, ByVal arguments As String)
        Start(arguments)
    End Sub

End Class
