' Stand-in for Microsoft.Samples.MediaCatalog.MetadataEditor, outside code over the Windows
' Media Format SDK that no registry serves. It has only the members that Tag.vb calls, and
' reads the file through TagLibSharp.
Namespace Microsoft.Samples.MediaCatalog

    Public Class MetadataEditor
        Implements IDisposable

        Private file As TagLib.File

        Public Sub New(ByVal filename As String)
            file = TagLib.File.Create(filename)
        End Sub

        ''' <summary>
        ''' "Duration" in 100-ns units and "Bitrate" in bits per second; Nothing for any other name.
        ''' </summary>
        Public Function GetAttributeByName(ByVal name As String) As Object
            Select Case name
                Case "Duration"
                    Return CULng(file.Properties.Duration.Ticks)
                Case "Bitrate"
                    Return CUInt(file.Properties.AudioBitrate * 1000)
            End Select
            Return Nothing
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            file.Dispose()
        End Sub
    End Class

End Namespace
