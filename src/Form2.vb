''' <summary>
''' Copies or moves the files whose rows are checked in newMainFrm.dgvResult into a folder the user
''' picks. The caller sets the form caption to choose which. OK dispatches to NowCopy or NowMove,
''' and the two follow the same steps. Each first counts the checked rows to size the progress bar.
''' It then walks the grid top to bottom, skips files of 2 MB or more, stops after 50 transfers and
''' renames on name collisions. Runtime errors during the walk are logged to lv_error and processing
''' carries on with the next statement.
''' </summary>
Public Class Form2


    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click
        ' OK acts only when the caller has set the caption to exactly one of these two strings.
        ' The designer caption "Copy files to..." matches neither, so with it OK does nothing.
        ' With no destination folder nothing is copied or moved.
        If TextBox1.Text = "" Then
            MsgBox("Please select destination folder.", MsgBoxStyle.Information, "Error")
        ElseIf Me.Text = "Copying files to..." Then
            NowCopy()
        ElseIf Me.Text = "Moving files to..." Then
            NowMove()
        End If
    End Sub

    Sub NowMove()

        ' While counting, any error is ignored, so a bad cell read does not abort the count.
        On Error Resume Next
        Dim j As Integer
        Dim tmp As Integer
        Dim dest As String

        Dim Number_Of_File_Sel As Integer = 0
        ' Column 0 holds the check state. pbar.Maximum becomes the number of checked rows, and the
        ' loop direction does not affect the count.
        For k = newMainFrm.dgvResult.RowCount - 1 To 0 Step -1
            If (newMainFrm.dgvResult.Item(0, k).Value = True) Then
                Number_Of_File_Sel = Number_Of_File_Sel + 1
            End If
        Next

        Me.pbar.Maximum = Number_Of_File_Sel
        Dim current_pbar As Integer = 0

        ' From here each error jumps to L0, which logs it and resumes at the statement after the
        ' one that failed.
        On Error GoTo L0

        For i = 0 To newMainFrm.dgvResult.RowCount - 1
            If (newMainFrm.dgvResult.Item(0, i).Value = True) Then
                ' Column 3 is compared with 2,097,152 (2 MB in bytes). A row at or above that gets
                ' a 1001 entry but still advances the progress bar.
                If (newMainFrm.dgvResult.Item(3, i).Value < 1024 * 1024 * 2) Then

                    j = j + 1

                    ' j counts only rows under the size limit. The 51st such row logs 2001, fills
                    ' the bar and ends the loop, so at most 50 files are transferred per run.
                    If j > 50 Then
                        With lv_error.Items.Add("2001")
                            .SubItems.Add("Trial Limitation - Maximum 50 files can be move per run")
                            .SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)
                        End With
                        Me.pbar.Value = Me.pbar.Maximum
                        Exit For
                    End If
                    dest = TextBox1.Text & "\" & newMainFrm.dgvResult.Item(1, i).Value

                    ''Check for file existance'''
                    tmp = -1

                    ' If "a.txt" already exists, the loop tries "Copy of(0) a.txt", then "Copy
                    ' of(1) a.txt", and so on until it finds an unused name.
                    Do While My.Computer.FileSystem.FileExists(dest) = True
                        tmp = tmp + 1
                        dest = TextBox1.Text & "\" & "Copy of(" & tmp & ") " & newMainFrm.dgvResult.Item(1, i).Value
                    Loop

                    ' Column 13 supplies the source path, and column 1 the file name used at the
                    ' destination.
                    My.Computer.FileSystem.MoveFile(newMainFrm.dgvResult.Item(13, i).Value, dest)

                Else
                    With lv_error.Items.Add("1001")
                        .SubItems.Add("Trial Limitation - FileSize > 2 MB")
                        .SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)
                    End With
                End If
                current_pbar = current_pbar + 1
                Me.pbar.Value = current_pbar
            End If

        Next

        ' chk2 decides whether the destination folder is opened in the shell afterwards. OK is
        ' disabled after a run.
        If Me.chk2.Checked = True Then Process.Start(TextBox1.Text)
        cmd_ok.Enabled = False
        Exit Sub
L0:
        ' dest holds the most recently built destination path when the error is raised.
        With lv_error.Items.Add(Err.Number)
            .SubItems.Add(Err.Description)
            .SubItems.Add(dest)
        End With
        Resume Next
    End Sub

    ''' <summary>
    ''' Follows NowMove step for step and differs only in calling CopyFile and in the wording of the
    ''' 2001 message.
    ''' </summary>
    Sub NowCopy()

        On Error Resume Next
        Dim j As Integer
        Dim tmp As Integer
        Dim dest As String

        Dim Number_Of_File_Sel As Integer = 0
        For k = newMainFrm.dgvResult.RowCount - 1 To 0 Step -1
            If (newMainFrm.dgvResult.Item(0, k).Value = True) Then
                Number_Of_File_Sel = Number_Of_File_Sel + 1
            End If
        Next

        Me.pbar.Maximum = Number_Of_File_Sel
        Dim current_pbar As Integer = 0

        On Error GoTo L0

        For i = 0 To newMainFrm.dgvResult.RowCount - 1
            If (newMainFrm.dgvResult.Item(0, i).Value = True) Then
                If (newMainFrm.dgvResult.Item(3, i).Value < 1024 * 1024 * 2) Then

                    j = j + 1

                    If j > 50 Then
                        With lv_error.Items.Add("2001")
                            .SubItems.Add("Trial Limitation - Maximum 50 files can be copy per run")
                            .SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)
                        End With
                        Me.pbar.Value = Me.pbar.Maximum
                        Exit For
                    End If
                    dest = TextBox1.Text & "\" & newMainFrm.dgvResult.Item(1, i).Value

                    ''Check for file existance'''
                    tmp = -1

                    Do While My.Computer.FileSystem.FileExists(dest) = True
                        tmp = tmp + 1
                        dest = TextBox1.Text & "\Copy of(" & tmp & ") " & newMainFrm.dgvResult.Item(1, i).Value
                    Loop

                    ' Unlike MoveFile, this leaves the source file in place.
                    My.Computer.FileSystem.CopyFile(newMainFrm.dgvResult.Item(13, i).Value, dest)

                Else
                    With lv_error.Items.Add("1001")
                        .SubItems.Add("Trial Limitation - FileSize > 2 MB")
                        .SubItems.Add(newMainFrm.dgvResult.Item(13, i).Value)
                    End With
                End If
                current_pbar = current_pbar + 1
                Me.pbar.Value = current_pbar
            End If
        Next
        If Me.chk2.Checked = True Then Process.Start(TextBox1.Text)
        cmd_ok.Enabled = False
        Exit Sub
L0:
        With lv_error.Items.Add(Err.Number)
            .SubItems.Add(Err.Description)
            .SubItems.Add(dest)
        End With
        Resume Next
    End Sub

    Private Sub cmd_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    Private Sub cmd_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_browse.Click
        Dim tmp As DialogResult


        ' On Cancel, TextBox1 keeps its previous value. Any other result overwrites it with the
        ' selected path.
        tmp = FolderBrowserDialog1.ShowDialog
        ' Exit the Sub procedure with Cancel button.
        If tmp = DialogResult.Cancel Then Exit Sub
        TextBox1.Text = FolderBrowserDialog1.SelectedPath
    End Sub
End Class
