''' <summary>
''' Deletes the files checked in newMainFrm's result grid and logs any skipped or failed rows in
''' lv_error as a code, a message and a path. A first pass counts the checked rows to size the
''' progress bar. A second pass deletes them and advances the bar. Loading the form re-enables the
''' OK button, which a finished run disables.
''' </summary>
Public Class Form3

    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click
        Dim count As Integer, count2 As Integer
        Dim i As Integer
        ' Errors while counting are ignored, so a row whose checkbox cell can't be compared is
        ' simply not counted.
        On Error Resume Next

        'To find percentage bar's maximum value
        For i = newMainFrm.dgvResult.RowCount - 1 To 0 Step -1
            If newMainFrm.dgvResult.Item(0, i).Value = True Then
                count2 += 1

            End If
        Next
        pbar.Maximum = count2
        ' count2 is reused as the progress position for the deletion pass.
        count2 = 0

        On Error GoTo Err

        For i = 0 To newMainFrm.dgvResult.RowCount - 1

            If newMainFrm.dgvResult.Item(0, i).Value = True Then 'If the checkbox is checked
                ' 2097152 is 2 × 1024 × 1024 bytes, so a file of exactly that size counts as too
                ' large.
                If newMainFrm.dgvResult.Item(3, i).Value < 2097152 Then 'If file size < 2MB

                    ' Only files under the size limit are counted, so the 51st such file stops the
                    ' run after 50 deletions.
                    count += 1
                    'Trial Limitation
                    If count > 50 Then
                        Dim lst As ListViewItem = lv_error.Items.Add("2001")
                        lst.SubItems.Add("Trial Limitation - Maximum 50 files can be delete per run")
                        lst.SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)
                        pbar.Value = pbar.Maximum
                        Exit For
                    End If

                    If chk2.Checked = True Then
                        My.Computer.FileSystem.DeleteFile(newMainFrm.dgvResult.Item(13, i).Value, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.SendToRecycleBin)
                    Else
                        My.Computer.FileSystem.DeleteFile(newMainFrm.dgvResult.Item(13, i).Value, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                    End If

                Else
                    Dim lst As ListViewItem = lv_error.Items.Add("1001")
                    lst.SubItems.Add("Trial Limitation - FileSize > 2 MB")
                    lst.SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)

                End If

                ' Skipped oversized files reach this too, so the bar still ends at the checked-row
                ' total.
                count2 += 1
                pbar.Value = count2
            End If

        Next

        cmd_ok.Enabled = False

        Exit Sub
Err:
        ' A failure logs the current row's path, and Resume Next carries on with the statement
        ' after the failing one, so later rows are still processed.
        Dim lst2 As ListViewItem = lv_error.Items.Add(Err.Number)
        lst2.SubItems.Add(Err.Description)
        lst2.SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)
        Resume Next

    End Sub

    Private Sub cmd_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    Private Sub Form3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cmd_ok.Enabled = True
    End Sub
End Class
