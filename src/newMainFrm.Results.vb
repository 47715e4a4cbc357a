' Drives the results side of the main form: it restores saved match settings at startup, cancels a
' running search, and acts on the result grid dgvResult. The grid is the shared state for all of
' this. Column 0 holds each row's mark, column 5 may hold "---", column 6 a group number and
' column 13 the file path. Entering a cell rebuilds the Player array of Preview controls for that
' row's group, and those controls write back to the grid through CheckClick and PlayClick. The
' mark, remove, delete, copy and move commands all read or change column 0 or column 13.
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

Partial Public Class newMainFrm
    Inherits System.Windows.Forms.Form

    Public Delegate Sub GetFilesDelegate(ByVal dir As System.IO.DirectoryInfo)
    Public Delegate Sub UpdateUIDelegate(ByVal FileIndex As Integer, ByVal DupCount As Integer, ByVal TotalSimilarity As Integer, ByVal i As Integer, ByVal j As Integer)

    Private Sub newMainFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Any missing or malformed line in settings.ini is skipped here, and loading carries on
        ' with the next statement.
        On Error Resume Next
        SplashScreen1.ShowDialog()
        ' Mono enables the forms that a dialog disabled only when it closes, and the splash hides.
        Me.Enabled = True
        dgvResult.DefaultCellStyle.ForeColor = Color.DarkSlateGray
        ' The file is read by position, not by key: a header line, then ten key=value lines in the
        ' order below, then two skipped lines, a count line and that many folder lines. Each value
        ' is the text after the first "=".
        If File.Exists(Application.StartupPath & "\settings.ini") Then
            Dim i As Integer
            Dim st As New StreamReader(New FileStream(Application.StartupPath & "\settings.ini", FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            st.ReadLine()
            chkArtist.Checked = Boolean.Parse(st.ReadLine.Split("=")(1))
            ud_artist.Value = Integer.Parse(st.ReadLine.Split("=")(1))
            chkTitle.Checked = Boolean.Parse(st.ReadLine.Split("=")(1))
            ud_title.Value = Integer.Parse(st.ReadLine.Split("=")(1))
            chkAlbumTitle.Checked = Boolean.Parse(st.ReadLine.Split("=")(1))
            ud_album.Value = Integer.Parse(st.ReadLine.Split("=")(1))
            chkFilename.Checked = Boolean.Parse(st.ReadLine.Split("=")(1))
            ud_filename.Value = Integer.Parse(st.ReadLine.Split("=")(1))
            chkTimeDiff.Checked = Boolean.Parse(st.ReadLine.Split("=")(1))
            nudTimeDiff.Text = Integer.Parse(st.ReadLine.Split("=")(1))
            st.ReadLine()
            st.ReadLine()
            ' The count line drives the loop. For example, "Folders=2" runs i from 0 to 1 and adds
            ' the next two raw lines as folders.
            For i = 0 To Integer.Parse(st.ReadLine.Split("=")(1)) - 1
                lstFolders.Items.Add(st.ReadLine)
            Next
            st.ReadLine()
            st.Close()
            st.Dispose()
        End If
    End Sub

    Private Sub cmdStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdStop.Click, t_cancel.Click, m_cancel.Click
        ' DefaultButton2 makes No the default, so pressing Enter does not cancel.
        If MsgBox("Are you sure to cancel searching?", MsgBoxStyle.Information + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, "Cancel Search") = MsgBoxResult.Yes Then
            Try
                ' The flag is set before the thread is aborted, so a search loop that checks
                ' DoCancel can stop on its own.
                DoCancel = True

                DoEnable(True)
                ' This drops the last grid row. On an empty grid, setting RowCount to -1 throws,
                ' and the Catch then skips the label update and the abort.
                dgvResult.RowCount -= 1

                lblProgress.Text = "Search Terminated."

                ' Only a thread in the Running state is aborted. In any other state it has to
                ' notice DoCancel itself.
                If SearchSim.ThreadState = Threading.ThreadState.Running Then
                    SearchSim.Abort()
                End If
            Catch exp As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each match check box enables or disables its own threshold control, here and in the four
    ''' handlers below.
    ''' </summary>
    Private Sub chkFilename_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFilename.CheckedChanged
        ud_filename.Enabled = chkFilename.Checked
    End Sub

    Private Sub chkArtist_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkArtist.CheckedChanged
        ud_artist.Enabled = chkArtist.Checked
    End Sub

    Private Sub chkTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTitle.CheckedChanged
        ud_title.Enabled = chkTitle.Checked
    End Sub

    Private Sub chkAlbumTitle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlbumTitle.CheckedChanged
        ud_album.Enabled = chkAlbumTitle.Checked
    End Sub

    Private Sub chkTimeDiff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTimeDiff.CheckedChanged
        nudTimeDiff.Enabled = chkTimeDiff.Checked
    End Sub

    Private Sub t_preview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles t_preview.Click, m_preview.Click
        ' The menu item's check mark follows whether the preview panel is shown.
        If sp_second.Panel2Collapsed Then
            sp_second.Panel2Collapsed = False
            m_preview.Checked = True
        Else
            sp_second.Panel2Collapsed = True
            m_preview.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Handles a Preview's CheckClick. Row is the grid index the Preview was built with, so its
    ''' mark lands in column 0 of that row.
    ''' </summary>
    Private Sub Player_CheckClick(ByVal Row As Integer, ByVal Check As Boolean)
        dgvResult(0, Row).Value = Check
    End Sub

    Private Sub Player_PlayClick(ByVal Row As Integer)
        ' Clearing the selection first leaves the played row as the only selected row.
        dgvResult.ClearSelection()
        dgvResult.Rows(Row).Selected = True
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        sp_second.Panel2Collapsed = True
    End Sub

    Private Sub sp_main_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles sp_main.SplitterMoved
        ' Keeps GroupBox1 20 pixels narrower than the panel, with a minimum of 260. A 400-pixel
        ' panel gives 380, and a 270-pixel panel gives 260.
        If sp_main.Panel1.Width > 280 Then
            GroupBox1.Width = sp_main.Panel1.Width - 20
        Else
            GroupBox1.Width = 260
        End If
    End Sub

    Private Sub t_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t_export.Click, m_export.Click
        frmExport.ShowDialog()
        frmExport.Dispose()
    End Sub

    Private Sub EditColumnsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditColumnsToolStripMenuItem.Click
        frmEditColumns.ShowDialog()
        frmEditColumns.Dispose()
    End Sub

    Private Sub dgvResult_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvResult.CellEnter
        ' lst_selected_grp remembers the group last shown. Re-entering a row of the same group
        ' keeps the existing previews instead of rebuilding them.
        If dgvResult.Rows.Count <= 1 Then Exit Sub
        If lst_selected_grp = dgvResult(6, e.RowIndex).Value Then Exit Sub
        lst_selected_grp = dgvResult(6, e.RowIndex).Value
        FL.Controls.Clear()
        Dim i, j As Integer
        ' Player(0) is never filled. Previews live at indexes 1 and up, so only those are disposed
        ' before the array shrinks back to one slot.
        For j = 1 To UBound(Player)
            Player(j).Dispose()
        Next
        ReDim Player(0)

        Dim grp, n1, n2 As Integer

        grp = dgvResult(6, e.RowIndex).Value
        n1 = -1
        n2 = -1
        Try

            ' Finds the first row n1 and last row n2 of the group, assuming its rows are
            ' contiguous. With groups 1,1,2,2,2 and row 3 entered, n1 becomes 2 and n2 becomes 4
            ' at the last row. Indexing row RowCount then throws, which the Catch absorbs.
            For j = 0 To dgvResult.RowCount
                If dgvResult(6, j).Value = grp And n1 = -1 Then n1 = j
                If dgvResult(6, j).Value <> grp And n1 >= 0 Then
                    n2 = j - 1

                    Exit For
                End If
                If n2 = -1 And dgvResult.RowCount = j + 1 Then n2 = j
            Next
        Catch exp As Exception

        End Try

        ' Builds one Preview per group row. Each receives the path (column 13), a caption from
        ' column 14, its grid row index, its mark (column 0) and column 11.
        For i = 1 To n2 - n1 + 1
            ReDim Preserve Player(i)
            With dgvResult.Rows(n1 + (i - 1))
                Player(i) = New Preview(.Cells(13).Value, "File ID: " & .Cells(14).Value, n1 + (i - 1), .Cells(0).Value, Color.White, .Cells(11).Value)
                AddHandler Player(i).CheckClick, AddressOf Player_CheckClick
                AddHandler Player(i).PlayClick, AddressOf Player_PlayClick
                FL.Controls.Add(Player(i))
            End With
        Next

    End Sub

    Private Sub nudTimeDiff_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudTimeDiff.Validated
        ' Any non-numeric text is reset to 0, so later reads of the time difference can parse it.
        If Not IsNumeric(nudTimeDiff.Text) Then nudTimeDiff.Text = 0
    End Sub

    Private Sub m_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_exit.Click
        End
    End Sub

    Private Sub dgvResult_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgvResult.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' The context menu opens only on a right click and only when the grid has more than
            ' one row.
            If dgvResult.RowCount <= 1 Then Exit Sub
            c_menu.Show(dgvResult, e.X, e.Y)
        End If
    End Sub

    Private Sub dgvResult_CellMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvResult.CellMouseUp
        ' A row index of 0 or more skips the header. RefreshEdit makes the check box show the
        ' toggled value even while the cell is in edit mode.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            dgvResult(0, e.RowIndex).Value = Not dgvResult(0, e.RowIndex).Value
            dgvResult.RefreshEdit()
        End If
    End Sub

    Private Sub m_none_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_none.Click, t_marknone.Click, c_none.Click
        Dim i As Integer
        For i = 0 To dgvResult.RowCount - 1
            dgvResult(0, i).Value = False
        Next
        ' One RefreshEdit after the loop is enough, because only stored values changed.
        dgvResult.RefreshEdit()
    End Sub

    Private Sub m_invertmark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_invertmark.Click, t_invertmark.Click, c_invertmark.Click
        Dim i As Integer

        For i = 0 To dgvResult.RowCount - 1
            dgvResult(0, i).Value = Not dgvResult(0, i).Value
            dgvResult.RefreshEdit()
        Next
    End Sub

    ''' <summary>
    ''' Rows whose column 5 holds "---" are unmarked and every other row is marked, so each run also
    ''' clears any earlier mark on those rows.
    ''' </summary>
    Private Sub m_markall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_markall.Click, t_markallduplicates.Click, c_markallduplicates.Click
        Dim i As Integer
        For i = 0 To dgvResult.RowCount - 1
            If dgvResult(5, i).Value = "---" Then
                dgvResult(0, i).Value = False
                dgvResult.RefreshEdit()
            Else
                dgvResult(0, i).Value = True
                dgvResult.RefreshEdit()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only a selected cell in column 0 counts. A row selected through another cell is marked only
    ''' if its column 0 cell is selected too.
    ''' </summary>
    Private Sub m_markselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_markselected.Click, t_markselected.Click, c_markselected.Click
        Dim i As Integer
        For i = 0 To dgvResult.RowCount - 1
            If dgvResult(0, i).Selected = True Then
                dgvResult(0, i).Value = True
                dgvResult.RefreshEdit()
            End If
        Next
    End Sub

    Private Sub m_unmarkselected_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_unmarkselected.Click, t_unmarkselected.Click, c_unmarkselected.Click
        Dim i As Integer
        For i = 0 To dgvResult.RowCount - 1
            If dgvResult(0, i).Selected = True Then
                dgvResult(0, i).Value = False
                dgvResult.RefreshEdit()
            End If
        Next
    End Sub

    Private Sub t_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_delete.Click, t_delete.Click, c_delete.Click
        ' Form3 shows as a modal dialog and is disposed as soon as it closes.
        Form3.ShowDialog()
        Form3.Dispose()

        ' After the dialog, rows whose column 13 path no longer exists on disk are dropped.
        ' Walking backward keeps the indexes still to visit valid as rows are removed.
        For i As Integer = dgvResult.RowCount - 1 To 0 Step -1
            If Not My.Computer.FileSystem.FileExists(CStr(dgvResult(13, i).Value)) Then _
            dgvResult.Rows.Remove(dgvResult.Rows(i))
        Next


    End Sub

    Private Sub t_copy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_copy.Click, t_copy.Click, c_copy.Click
        Dim x As DialogResult = FolderBrowserDialog1.ShowDialog
        If x = Windows.Forms.DialogResult.Cancel Then Exit Sub
        ' Form2 gets its target folder through TextBox1. This handler and the move handler differ
        ' only in the caption they set.
        Form2.TextBox1.Text = FolderBrowserDialog1.SelectedPath
        Form2.Text = "Copying files to..."
        Form2.ShowDialog()
        Form2.Dispose()

    End Sub

    Private Sub t_move_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_move.Click, t_move.Click, c_move.Click
        Dim x As DialogResult = FolderBrowserDialog1.ShowDialog
        If x = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Form2.TextBox1.Text = FolderBrowserDialog1.SelectedPath
        Form2.Text = "Moving files to..."
        Form2.ShowDialog()
        Form2.Dispose()
    End Sub

    Private Sub BuyNowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BuyNowToolStripMenuItem.Click
        ' Opens the purchase web page through the shell's default handler.
        Process.Start("http://www.purchase-page.example/purchase.htm")
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The splash screen doubles as the About box, shown without blocking the form.
        SplashScreen1.Show()
    End Sub

    Private Sub m_removefromthelist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_removefromthelist.Click, c_removefromthelist.Click
        Dim i As Integer

        ' Marked rows are removed from the list only, and no file is touched. The backward loop
        ' keeps indexes valid.
        For i = dgvResult.RowCount - 1 To 0 Step -1
            If dgvResult(0, i).Value = True Then
                dgvResult.Rows.Remove(dgvResult.Rows(i))
            End If
        Next
    End Sub

    Private Sub m_opencontaining_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_opencontaining.Click, c_opencontaining.Click
        ' With no selected cell, SelectedCells(0) throws and the handler ends without opening
        ' anything.
        On Error Resume Next
        ' The folder that holds the selected file, whichever separator its path uses.
        Dim whrPath As String = IO.Path.GetDirectoryName(dgvResult.Item(13, dgvResult.SelectedCells(0).RowIndex).Value)
        Process.Start(whrPath)
    End Sub

    Private Sub m_openfile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_openfile.Click, c_openfile.Click
        On Error Resume Next
        ' Opens the selected row's file with the program the shell associates with it.
        Process.Start(dgvResult.Item(13, dgvResult.SelectedCells(0).RowIndex).Value)

    End Sub

    Private Sub m_copypath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles m_copypath.Click
        On Error Resume Next
        ' Copies the full path from column 13 of the first selected cell's row.
        My.Computer.Clipboard.SetText(dgvResult.Item(13, dgvResult.SelectedCells(0).RowIndex).Value)
    End Sub
End Class
