Imports System.Reflection
Imports Mp3FindDuplicate

Public Class PreviewTests
    ''' <summary>
    ''' Pumps the UI message loop through WaitFor for ms milliseconds, so timers and handlers keep
    ''' running while the test waits. With 600, it returns once Now passes the start time plus 0.6
    ''' s.
    ''' </summary>
    Private Sub Pump(ByVal ms As Integer)
        Dim until = Now.AddMilliseconds(ms)
        WaitFor(Function() Now > until)
    End Sub

    <Fact>
    Public Sub PreviewWindowShowsAndHides()
        ' The preview pane is Panel2 of sp_second. The menu item m_preview toggles the pane and
        ' its own check mark together, the toolbar button t_preview brings the pane back and sets
        ' the check, and the link label collapses it again.
        Run(Sub()
                Dim frm = MainForm()
                frm.sp_second.Panel2Collapsed = False
                frm.m_preview.Checked = True
                frm.m_preview.PerformClick()
                Assert.True(frm.sp_second.Panel2Collapsed)
                Assert.False(frm.m_preview.Checked)
                frm.t_preview.PerformClick()
                Assert.False(frm.sp_second.Panel2Collapsed)
                Assert.True(frm.m_preview.Checked)
                ClickLink(frm.LinkLabel1)
                Assert.True(frm.sp_second.Panel2Collapsed)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnteringAGroupFillsThePreviewsThatPlayPauseSeekStopAndMark()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("song.mp3", "song copy.mp3")
                Add(dir, "other.mp3", "a.mp3", "b.mp3", "c.mp3")
                ' Setting CurrentCell to Nothing first makes the next assignment a real change of
                ' cell. That way, the group is entered again after the second scan, and the test
                ' then expects three previews, not six.
                For Each again In {False, True}
                    Scan(frm, frm.chkTitle, dir)
                    frm.dgvResult.CurrentCell = Nothing
                    frm.dgvResult.CurrentCell = frm.dgvResult(1, 0)
                Next
                ' The previews sit in the flow panel FL in File ID order. The second one is used
                ' for all the playback checks.
                Dim previews = frm.FL.Controls.Cast(Of Preview)().ToArray()
                Assert.Equal({"File ID: 1", "File ID: 2", "File ID: 3"}, previews.Select(Function(p) p.Label1.Text))
                Dim b = previews(1)
                b.cmdPlay.PerformClick()
                ' The track bar counts milliseconds, so the roughly five-second sample gives a
                ' maximum of 5000, give or take 100. The label reads 00:05 before playback moves
                ' on.
                Assert.InRange(b.TrackOffset.Maximum, 4900, 5100)
                Assert.Equal("Time: 00:05   ", b.Label2.Text)
                Assert.True(frm.dgvResult.Rows(1).Selected AndAlso frm.dgvResult.SelectedRows.Count = 1, "Play selects its row")
                WaitFor(Function() b.Label2.Text = "Time: 00:01", "the time label")
                Assert.InRange(b.TrackOffset.Value, 500, 2500)
                ' A second click pauses playback: the caption becomes Resume, and the bar keeps
                ' its value through 600 ms of pumping.
                b.cmdPlay.PerformClick()
                Assert.Equal("Resume", b.cmdPlay.Text)
                Dim held = b.TrackOffset.Value
                Pump(600)
                Assert.Equal(held, b.TrackOffset.Value)
                b.cmdPlay.PerformClick()
                b.TrackOffset.Value = 4000
                ' Setting Value raises no Scroll event, so OnScroll is called through reflection,
                ' as a drag would call it. A seek to 4000 ms then shows as 00:04.
                GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(b.TrackOffset, {EventArgs.Empty})
                WaitFor(Function() b.Label2.Text = "Time: 00:04", "the seek")
                b.cmdStop.PerformClick()
                Assert.Equal({"0", "Play"}, {CStr(b.TrackOffset.Value), b.cmdPlay.Text})
                ' Ticking a preview's check box ticks column 0 of its row. Here the third preview
                ' marks grid row 2.
                previews(2).CheckBox1.Checked = True
                Assert.Equal(True, frm.dgvResult(0, 2).Value)
            End Sub)
    End Sub
End Class
