' A designer-built panel that previews one media file through an ApiVideo player. One button
' cycles through Play, Pause and Resume, and Stop closes the file. A timer keeps a track bar and a
' time label in step with playback, and dragging the bar seeks. The row number given at
' construction is sent back through CheckClick and PlayClick so the owner can tell which entry was
' acted on.
Option Strict On
Public Class Preview
    Private myFileName As String
    Private myRow As Integer
    Public Event CheckClick(ByVal Row As Integer, ByVal Check As Boolean)
    Public Event PlayClick(ByVal Row As Integer)
    Dim ApiPlay As New ApiVideo

    Private Sub cmdPlay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdPlay.Click
        ' The button caption doubles as the playback state: "Play" means nothing is open, "Resume"
        ' means paused, and any other caption ("Pause") means playing.
        If cmdPlay.Text = "Play" Then
            ApiPlay.Open(myFileName)

            TrackOffset.Value = 0
            TrackOffset.Minimum = 0
            TrackOffset.Maximum = CInt(ApiPlay.TotalTime())
            ' The track bar uses the player's raw time units, and seconds are that total divided
            ' by 1000; for example, 125400 gives 125 s and the label "02:05".
            Dim TotalSec As Long = CLng(ApiPlay.TotalTime / 1000)
            Label2.Text = "Time: " & CStr(Int(TotalSec / 60)).PadLeft(2, "0"c) & ":" & CStr(CInt(TotalSec Mod 60)).PadLeft(2, "0"c) & "   "

            ApiPlay.Play()
            Timer1.Enabled = True
            TrackOffset.Enabled = True
            cmdPlay.Text = "Pause"
            ' PlayClick is raised when playback starts or resumes, but not when it pauses.
            RaiseEvent PlayClick(myRow)

        ElseIf cmdPlay.Text = "Resume" Then
            ApiPlay.Resume()
            Timer1.Enabled = True
            TrackOffset.Enabled = True
            cmdPlay.Text = "Pause"
            RaiseEvent PlayClick(myRow)

        Else
            ApiPlay.Pause()
            Timer1.Enabled = False
            cmdPlay.Text = "Resume"
            TrackOffset.Enabled = False
        End If
    End Sub

    Public Sub New(ByVal FileName As String, ByVal File_ID As String, ByVal Row As Integer, ByVal Chk As Boolean, ByVal BColor As Color, ByVal TTime As String)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        myFileName = FileName
        Label1.Text = File_ID
        myRow = Row
        CheckBox1.Checked = Chk
        ' TTime is shown as given, so the caller must pass it already formatted.
        Label2.Text = "Time: " & TTime
        Me.BackColor = BColor
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        RaiseEvent CheckClick(myRow, CheckBox1.Checked)
    End Sub

    Private Sub cmdStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdStop.Click
        ApiPlay.Stop()
        ' Closing here means the next Play reopens the file and starts from zero.
        ApiPlay.Close()
        cmdPlay.Text = "Play"
        Timer1.Enabled = False
        TrackOffset.Enabled = False
        TrackOffset.Value = 0
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim CurSec As Long
        Dim CurPos As Long
        CurPos = ApiPlay.CurrentTime()
        ' A position outside the bar's range resets it to Minimum, because assigning an
        ' out-of-range Value to a track bar throws.
        If CurPos >= TrackOffset.Minimum And CurPos <= TrackOffset.Maximum Then
            TrackOffset.Value = CInt(CurPos)
        Else
            TrackOffset.Value = TrackOffset.Minimum
        End If
        CurSec = CLng(CurPos / 1000)
        Label2.Text = "Time: " & CStr(Int(CurSec / 60)).PadLeft(2, "0"c) & ":" & CStr(CInt(CurSec Mod 60)).PadLeft(2, "0"c)

    End Sub

    Private Sub TrackOffset_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackOffset.Scroll
        Dim SaveMute As ApiVideo.Channels = ApiPlay.Mute
        ' Saves the current mute setting, silences both channels for the seek, then restores the
        ' saved setting.
        ApiPlay.Mute = ApiVideo.Channels.Both
        ApiPlay.MoveToTime(TrackOffset.Value)
        ApiPlay.Mute = SaveMute
    End Sub
End Class
