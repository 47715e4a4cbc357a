' Stand-in for one member of Mono's Visual Basic runtime that fails here: its
' My.Computer.FileSystem.DeleteFile(file, showUI, recycle) deletes a directory named file, not the
' file. So My.Computer.FileSystem is this proxy, which hands the program's calls on to
' Microsoft.VisualBasic.FileIO.FileSystem, whose DeleteFile works.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly proxy As New FileSystemProxy

        Public Shadows ReadOnly Property FileSystem() As FileSystemProxy
            Get
                Return proxy
            End Get
        End Property

        Friend Class FileSystemProxy
            Public Function FileExists(ByVal file As String) As Boolean
                Return FileIO.FileSystem.FileExists(file)
            End Function

            Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String)
                FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName)
            End Sub

            Public Sub MoveFile(ByVal sourceFileName As String, ByVal destinationFileName As String)
                FileIO.FileSystem.MoveFile(sourceFileName, destinationFileName)
            End Sub

            Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
                FileIO.FileSystem.DeleteFile(file, showUI, recycle)
            End Sub
        End Class
    End Class

End Namespace
