' Stand-in for ApiVideo, the preview's player over Windows' MCI: this machine has neither MCI
' nor a sound device, so it plays no sound. TotalTime is the file's real length (TagLibSharp),
' and CurrentTime follows the clock while playing. Times are in milliseconds.
Public Class ApiVideo
    Implements IDisposable

    Public Enum Channels
        None
        Both
    End Enum

    Public Property Mute As Channels
    Private length As Long
    Private position As Long
    Private clock As New Stopwatch

    Public Sub Open(ByVal file As String)
        Using f As TagLib.File = TagLib.File.Create(file)
            length = CLng(f.Properties.Duration.TotalMilliseconds)
        End Using
        position = 0
        clock.Reset()
    End Sub

    Public Function TotalTime() As Long
        Return length
    End Function

    Public Function CurrentTime() As Long
        Return Math.Min(length, position + clock.ElapsedMilliseconds)
    End Function

    Public Sub Play()
        clock.Start()
    End Sub

    Public Sub Pause()
        clock.Stop()
    End Sub

    Public Sub [Resume]()
        clock.Start()
    End Sub

    Public Sub [Stop]()
        clock.Reset()
        position = 0
    End Sub

    Public Sub MoveToTime(ByVal time As Long)
        position = time
        If clock.IsRunning Then clock.Restart() Else clock.Reset()
    End Sub

    Public Sub Close()
        [Stop]()
        length = 0
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Close()
    End Sub
End Class
