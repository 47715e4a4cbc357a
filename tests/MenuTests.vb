Imports Mp3FindDuplicate

''' <summary>The Action menu's path items, Help, and closing.</summary>
Public Class MenuTests
    <Fact>
    Public Sub CopyPathPutsTheSelectedRowsFileOnTheClipboard()
        Run(Sub()
                Dim frm = MainForm()
                Scan(frm, frm.chkTitle, Folder("a.mp3", "b.mp3", "c.mp3"))
                frm.dgvResult.CurrentCell = frm.dgvResult(1, 1)
                frm.m_copypath.PerformClick()
                Assert.Equal(CStr(frm.dgvResult(13, 1).Value), Clipboard.GetText())
                Assert.EndsWith("b.mp3", Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheSplashAgainAndItsOkHidesIt()
        Run(Sub()
                Dim frm = MainForm()
                Dim splash = Mp3FindDuplicate.My.MyProject.Forms.SplashScreen1
                frm.AboutToolStripMenuItem.PerformClick()
                Assert.True(splash.Visible)
                Assert.Equal("OK", splash.cmd_try.Text)
                splash.cmd_try.PerformClick()
                Assert.False(splash.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowDisposesTheDialogsAndStopsTheScan()
        Run(Sub()
                Dim frm = MainForm()
                Dim forms = Mp3FindDuplicate.My.MyProject.Forms
                Dim dialogs As Form() = {forms.SplashScreen1, forms.frmEditColumns, forms.frmExport}
                Dim scan = LongScan(frm)
                frm.Close()
                WaitFor(Function() Not scan.IsAlive)
                Assert.True(frm.IsDisposed)
                Assert.All(dialogs, Sub(d) Assert.True(d.IsDisposed))
            End Sub)
    End Sub
End Class
