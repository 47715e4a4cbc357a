Imports Mp3FindDuplicate

Public Class ListTests
    <Fact>
    Public Sub AddAndRemoveFoldersAndSearchSubFolders()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("song.mp3")
                Dim subDir = Path.Combine(dir, "sub")
                Directory.CreateDirectory(subDir)
                Add(subDir, "song.mp3", "song.mp3")
                ' The list is cleared first, so only the two added folders are left to compare.
                frm.lstFolders.Items.Clear()
                Browse(frm.FolderBrowserDialog1, dir)
                ClickLink(frm.AddFolder)
                Browse(frm.FolderBrowserDialog1, subDir)
                ClickLink(frm.AddFolder)
                Assert.Equal({dir, subDir}, frm.lstFolders.Items.Cast(Of String)())
                ' With no selection, Remove does nothing.
                frm.lstFolders.SelectedIndex = -1
                ClickLink(frm.RemoveFolder)
                Assert.Equal({dir, subDir}, frm.lstFolders.Items.Cast(Of String)())
                frm.lstFolders.SelectedIndex = 0
                ClickLink(frm.RemoveFolder)
                Assert.Equal({subDir}, frm.lstFolders.Items.Cast(Of String)())
                frm.chkRecSearch.Checked = False
                Scan(frm, frm.chkTitle, dir)
                ' The scan is given dir directly, so with recursion off only dir's own file is
                ' counted.
                Assert.Equal("Total Files : 1", frm.lblTotal.Text)
                frm.chkRecSearch.Checked = True
                Scan(frm, frm.chkTitle, dir)
                ' With recursion on, both song.mp3 files are found, and column 13 holds their full
                ' paths.
                Assert.Equal({Path.Combine(dir, "song.mp3"), Path.Combine(subDir, "song.mp3")}, Column(frm, 13))
            End Sub)
    End Sub

    <Fact>
    Public Sub CancelAsksAndStopsTheScanOnYes()
        Run(Sub()
                Dim frm = MainForm()
                Dim scan = LongScan(frm)
                Message("Cancel Search", "No")
                frm.cmdStop.PerformClick()
                ' Answering No must leave the scan thread running and the Stop button enabled.
                Assert.True(scan.IsAlive AndAlso frm.cmdStop.Enabled, "No goes on scanning")
                Message("Cancel Search", "Yes")
                ' The menu item asks the same question as the Stop button, so Shown records the
                ' prompt twice.
                frm.m_cancel.PerformClick()
                WaitFor(Function() Not scan.IsAlive)
                ' This lets pending UI updates run before the label and buttons are read.
                Application.DoEvents()
                Assert.Equal("Search Terminated.", frm.lblProgress.Text)
                ' How many rows exist when the scan stops depends on timing, so only a range is
                ' checked.
                Assert.InRange(frm.dgvResult.RowCount, 0, 250)
                Assert.True(frm.cmdSearch.Enabled)
                Assert.Equal({"Cancel Search: Are you sure to cancel searching?", "Cancel Search: Are you sure to cancel searching?"}, Shown)
            End Sub)
    End Sub

    Private Function Marks(ByVal frm As newMainFrm) As String
        ' Column 0 becomes one character per row, x for marked and - for unmarked.
        Return String.Join("", Column(frm, 0).Select(Function(v) If(v = "True", "x", "-")))
    End Function

    <Fact>
    Public Sub MarkingAndRemovingMarkedRows()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("a.mp3", "b.mp3")
                Add(dir, "song.wma", "c.wma", "d.wma")
                Scan(frm, frm.chkTitle, dir)
                ' The real mouse on row 1's mark box, twice.
                Dim cell = frm.dgvResult.GetCellDisplayRectangle(0, 1, False)
                ' The cell centre is converted to screen coordinates, because the click goes
                ' through the real pointer and not through PerformClick.
                Dim box = frm.dgvResult.PointToScreen(New Drawing.Point(cell.X + cell.Width \ 2, cell.Y + cell.Height \ 2))
                Xdo("mousemove " & box.X & " " & box.Y & " click 1")
                ' The click reaches the grid later, so the expected marks are waited for rather
                ' than read at once.
                WaitFor(Function() Marks(frm) = "-x--", "a click to mark row 1")
                Xdo("click 1")
                WaitFor(Function() Marks(frm) = "----", "a click to unmark row 1")
                frm.t_markallduplicates.PerformClick()
                ' Marking all duplicates marks rows 1 and 3 and leaves rows 0 and 2 unmarked.
                Assert.Equal("-x-x", Marks(frm))
                frm.c_invertmark.PerformClick()
                Assert.Equal("x-x-", Marks(frm))
                frm.m_none.PerformClick()
                Assert.Equal("----", Marks(frm))
                frm.dgvResult.ClearSelection()
                frm.dgvResult.Rows(2).Selected = True
                frm.m_markselected.PerformClick()
                Assert.Equal("--x-", Marks(frm))
                frm.dgvResult.Rows(2).Selected = False
                frm.dgvResult.Rows(3).Selected = True
                frm.c_markselected.PerformClick()
                frm.dgvResult.Rows(2).Selected = True
                ' Row 3 was marked through the context menu; unmarking with rows 2 and 3 selected
                ' clears both.
                frm.t_unmarkselected.PerformClick()
                Assert.Equal("----", Marks(frm))
                frm.m_markall.PerformClick()
                frm.m_removefromthelist.PerformClick()
                ' After Mark All and removal, a.mp3 and c.wma remain, so b.mp3 and d.wma were the
                ' rows dropped.
                Assert.Equal({"a.mp3", "c.wma"}, Column(frm, 1))
            End Sub)
    End Sub
End Class
