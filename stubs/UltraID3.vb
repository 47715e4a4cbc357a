' Stand-in for HundredMilesSoftware's UltraID3Lib, an outside library that no registry serves.
' It has only the members that Tag.vb calls, and reads the file through TagLibSharp.
Namespace HundredMilesSoftware.UltraID3Lib

    Public Class UltraID3
        Public Property Title As String
        Public Property Artist As String
        Public Property Album As String
        Public Property Genre As String
        Public Property FirstMPEGFrameInfo As MPEGFrameInfo

        ''' <summary>Reads the tags and the first frame's figures; a file that can't be read throws.</summary>
        Public Sub Read(ByVal filename As String)
            Using f As TagLib.File = TagLib.File.Create(filename)
                Title = f.Tag.Title
                Artist = f.Tag.FirstPerformer
                Album = f.Tag.Album
                Genre = f.Tag.FirstGenre
                FirstMPEGFrameInfo = New MPEGFrameInfo(f.Properties.AudioBitrate, f.Properties.Duration)
            End Using
        End Sub
    End Class

    Public Class MPEGFrameInfo
        ''' <summary>In kbit/s.</summary>
        Public ReadOnly Property Bitrate As Integer
        Public ReadOnly Property Duration As TimeSpan

        Public Sub New(ByVal bitrate As Integer, ByVal duration As TimeSpan)
            Me.Bitrate = bitrate
            Me.Duration = duration
        End Sub
    End Class

End Namespace
