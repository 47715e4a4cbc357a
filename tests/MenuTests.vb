Imports Mp3FindDuplicate

''' <summary>The Action menu's path items, Help, and closing.</summary>
Public Class MenuTests
    <Fact>
    Public Sub OpenFileOpenContainingFolderAndCopyPathTakeTheSelectedRowsFile()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("a.mp3", "b ""live"".mp3", "c.mp3")
                Scan(frm, frm.chkTitle, dir)
                ' Row 1 holds the file whose name contains quotes, so the path must pass through
                ' with its quotes unchanged.
                frm.dgvResult.CurrentCell = frm.dgvResult(1, 1)
                Dim file = Path.Combine(dir, "b ""live"".mp3")
                Assert.Equal(file, Opened(Sub() frm.m_openfile.PerformClick()))
                Assert.Equal(dir, Opened(Sub() frm.c_opencontaining.PerformClick()))
                frm.m_copypath.PerformClick()
                ' Copy Path puts the full path on the clipboard, the same path that Open File
                ' used.
                Assert.Equal(file, Clipboard.GetText())
            End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheSplashAgainItsOkHidesItAndBuyNowOpensThePurchasePages()
        Run(Sub()
                Dim frm = MainForm()
                Dim splash = Mp3FindDuplicate.My.MyProject.Forms.SplashScreen1
                frm.AboutToolStripMenuItem.PerformClick()
                Assert.True(splash.Visible)
                ' About shows the splash screen again, and its button now reads OK.
                Assert.Equal("OK", splash.cmd_try.Text)
                Assert.Equal("http://www.purchase-page.example/purchase.htm", Opened(Sub() frm.BuyNowToolStripMenuItem.PerformClick()))
                Assert.Equal("http://www.tagtools.example/purchase.htm", Opened(Sub() splash.cmd_buy.PerformClick()))
                Assert.Equal("http://www.tagtools.example", Opened(Sub() ClickLink(splash.LinkLabel1)))
                ' Neither purchase link nor the web link may close the main window or the splash.
                Assert.True(frm.Visible AndAlso splash.Visible, "the program goes on")
                splash.cmd_try.PerformClick()
                Assert.False(splash.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub ClosingTheWindowDisposesTheDialogsAndStopsTheScan()
        Run(Sub()
                Dim frm = MainForm()
                Dim forms = Mp3FindDuplicate.My.MyProject.Forms
                ' The dialogs are captured before closing, so their disposal can still be checked
                ' once the main form is gone.
                Dim dialogs As Form() = {forms.SplashScreen1, forms.frmEditColumns, forms.frmExport}
                Dim scan = LongScan(frm)
                ' The window is closed while a scan is running, and the scan thread must then
                ' finish.
                frm.Close()
                WaitFor(Function() Not scan.IsAlive)
                Assert.True(frm.IsDisposed)
                Assert.All(dialogs, Sub(d) Assert.True(d.IsDisposed))
            End Sub)
    End Sub
End Class
