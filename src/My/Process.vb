' Stand-in for the one member of System.Diagnostics.Process that the program calls and that fails
' here: under Mono 6.8, Process.Start(fileName) of a document, a folder or a web address never
' reaches the desktop's opener (it throws "Access denied" or "Cannot find the specified file"
' without running xdg-open). So on Unix the name goes to xdg-open as one argument, in quotes, its
' quotes and backslashes escaped as Mono's argument parser takes them; elsewhere it is handed on to
' System.Diagnostics.Process.Start.
Friend Class Process
    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        If Environment.OSVersion.Platform = PlatformID.Unix Then
            Return System.Diagnostics.Process.Start("xdg-open", """" & fileName.Replace("\", "\\").Replace("""", "\""") & """")
        End If
        Return System.Diagnostics.Process.Start(fileName)
    End Function
End Class
