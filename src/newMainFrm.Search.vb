' Runs the duplicate-audio search behind this form: the user's folder list and criteria are copied
' into shared fields, and a worker thread then scans for .mp3 and .wma files, drops repeated
' paths, loads a Tag.AudioFile for each and compares every pair. The UI thread sets those fields
' before starting the worker, and the worker reads them, so they must all be filled before
' SearchSim.Start. Results and progress reach the grid and labels only through UpdateUI, which
' moves itself onto the UI thread. Its FileIndex argument picks the job: -1 refreshes progress, -2
' ends the search, and zero or more adds result rows. DoEnable locks the controls while a search
' runs and unlocks them at the end.
Option Strict Off
Option Explicit On
Partial Public Class newMainFrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends the chosen folder, and Cancel leaves the list unchanged. The same folder can be
    ''' added twice, because the repeated paths it yields are removed after sorting in
    ''' SearchSimilar.
    ''' </summary>
    Private Sub AddFolder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles AddFolder.LinkClicked
        Dim Result As DialogResult
        Result = FolderBrowserDialog1.ShowDialog
        If Result = Windows.Forms.DialogResult.Cancel Then Exit Sub
        lstFolders.Items.Add(FolderBrowserDialog1.SelectedPath)
    End Sub

    ''' <summary>
    ''' Removes the selected folder, then selects the last remaining one. On an emptied list this
    ''' sets SelectedIndex to -1, which just clears the selection.
    ''' </summary>
    Private Sub RemoveFolder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles RemoveFolder.LinkClicked
        On Error Resume Next
        lstFolders.Items.Remove(lstFolders.SelectedItem)
        lstFolders.SelectedIndex = lstFolders.Items.Count - 1

    End Sub

    ''' <summary>
    ''' DoEnable(False) locks every input during a search and leaves only the Stop and cancel
    ''' commands usable; DoEnable(True) reverses that.
    ''' </summary>
    Sub DoEnable(ByVal Action As Boolean)
        cmdSearch.Enabled = Action
        cmdStop.Enabled = Not Action
        m_cancel.Enabled = cmdStop.Enabled
        m_file.Enabled = Action
        m_action.Enabled = Action
        m_view.Enabled = Action
        m_help.Enabled = Action
        t_scan.Enabled = Action
        t_cancel.Enabled = Not Action
        t_mark.Enabled = Action
        t_copy.Enabled = Action
        t_move.Enabled = Action
        t_delete.Enabled = Action
        t_export.Enabled = Action
        t_preview.Enabled = Action
        AddFolder.Enabled = Action
        RemoveFolder.Enabled = Action

        chkRecSearch.Enabled = Action
        chkTimeDiff.Enabled = Action
        chkAlbumTitle.Enabled = Action
        chkTitle.Enabled = Action
        chkArtist.Enabled = Action
        chkFilename.Enabled = Action

        ' When unlocking, each threshold box follows its checkbox, so a threshold can be edited
        ' only while its criterion is switched on.
        If Action = False Then
            ud_filename.Enabled = False
            ud_artist.Enabled = False
            ud_title.Enabled = False
            ud_album.Enabled = False
            nudTimeDiff.Enabled = False
        Else
            ud_filename.Enabled = chkFilename.Checked
            ud_artist.Enabled = chkArtist.Checked
            ud_title.Enabled = chkTitle.Checked

            ud_album.Enabled = chkAlbumTitle.Checked
            nudTimeDiff.Enabled = chkTimeDiff.Checked
        End If
    End Sub

#Region " Thread declaration "
    ''' <summary>
    ''' Shared by the button, toolbar and menu scan commands. It checks the input, clears the
    ''' previous result, copies the settings into fields for the worker, starts SearchSimilar and
    ''' then saves the settings.
    ''' </summary>
    Private Sub cmdSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSearch.Click, t_scan.Click, m_scan.Click
        Dim i As Integer
        Dim swSettings As System.IO.StreamWriter
        ' With no folders it offers a folder picker but returns even after a folder is chosen, so
        ' the user has to start the scan again.
        If Me.lstFolders.Items.Count <= 0 Then
            MsgBox("Please add search paths.", MsgBoxStyle.Information, "Error")
            Dim Result As DialogResult
            Result = FolderBrowserDialog1.ShowDialog
            If Result = Windows.Forms.DialogResult.Cancel Then Exit Sub
            lstFolders.Items.Add(FolderBrowserDialog1.SelectedPath)
            Exit Sub
        End If
        If (chkFilename.Checked Or chkArtist.Checked Or chkTitle.Checked Or chkAlbumTitle.Checked Or chkTimeDiff.Checked) = False Then
            MsgBox("Please select atleast one search criteria.", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' Disposes the preview players from index 1 upward before their host panel FL is cleared.
        For i = 1 To Player.GetUpperBound(0)
            Player(i).Dispose()
        Next

        FL.Controls.Clear()
        ' The previews are gone, so entering any row of the new result fills them again.
        lst_selected_grp = 0
        pbar.Value = 0
        DoCancel = False
        cmdSearch.Enabled = False
        cmdStop.Enabled = True
        vFile_ID = 0
        lblTotal.Text = "Total Files : 0"
        lblDuplicates.Text = "Duplicates Found : 0"
        DoEnable(False)
        pbar.Visible = False
        ' The folder list is copied into ipFolders because the worker thread reads this array, not
        ' the ListBox.
        ReDim ipFolders(Me.lstFolders.Items.Count - 1)
        For i = 0 To lstFolders.Items.Count - 1
            ipFolders(i) = lstFolders.Items.Item(i).ToString
        Next
        ' A non-numeric time limit is reset to 0 here. Under Option Strict Off the text is then
        ' converted implicitly when it is stored in val_nudTimeDiff.
        If Not IsNumeric(nudTimeDiff.Text) Then
            nudTimeDiff.Text = 0
        End If
        checkTimeDiff = chkTimeDiff.Checked
        val_nudTimeDiff = nudTimeDiff.Text
        checkArtist = chkArtist.Checked
        val_tbArtist = ud_artist.Value
        checkTitle = chkTitle.Checked
        val_tbTitle = ud_title.Value
        checkAlbumTitle = chkAlbumTitle.Checked
        val_tbAlbumTitle = ud_album.Value
        checkFileName = chkFilename.Checked
        val_tbFileName = ud_filename.Value
        ' Leaves one blank row. UpdateUI always writes into the row just above the last one and
        ' grows the grid as it goes, and the final -2 call drops the trailing row.
        Me.dgvResult.RowCount = 1
        DupGroupCnt = 0
        ' The worker starts before the settings file is written, so scanning and saving run at the
        ' same time.
        SearchSim = New Threading.Thread(AddressOf SearchSimilar)
        SearchSim.Start()
        ' FileMode.Create replaces any existing settings.ini. The file holds the criteria section,
        ' then the folder count, each path on its own line, and the recursion flag.
        swSettings = New IO.StreamWriter(New IO.FileStream(Application.StartupPath & "\settings.ini", IO.FileMode.Create))
        swSettings.WriteLine("[Comparison Settings]")
        swSettings.WriteLine("Artist=" & chkArtist.Checked.ToString)
        swSettings.WriteLine("ArtistVal=" & ud_artist.Value)
        swSettings.WriteLine("Title=" & chkTitle.Checked.ToString)
        swSettings.WriteLine("TitleVal=" & ud_title.Value)
        swSettings.WriteLine("Album=" & chkAlbumTitle.Checked.ToString)
        swSettings.WriteLine("AlbumVal=" & ud_album.Value)
        swSettings.WriteLine("FileName=" & chkFilename.Checked.ToString)
        swSettings.WriteLine("FileNameVal=" & ud_filename.Value)
        swSettings.WriteLine("MaxTimeDiff=" & chkTimeDiff.Checked.ToString)
        swSettings.WriteLine("MaxTimeDiffval=" & nudTimeDiff.Text)
        swSettings.WriteLine()
        swSettings.WriteLine("[LastInput]")
        swSettings.WriteLine("Count=" & ipFolders.Length)
        For i = 0 To ipFolders.Length - 1
            swSettings.WriteLine(ipFolders(i))
        Next
        swSettings.WriteLine()
        swSettings.WriteLine("RecSearch=" & chkRecSearch.Checked.ToString)
        swSettings.WriteLine()
        swSettings.Close()
        ' While the grid still has only its single row, that row is blanked: the checkbox cell is
        ' set to False and columns 1 to 13 are set to empty text.
        If Me.dgvResult.RowCount = 1 Then
            Me.dgvResult.Rows.Item(0).Cells(0).Value = False
            For i = 1 To 13
                Me.dgvResult.Rows.Item(0).Cells(i).Value = ""
            Next
        End If
    End Sub

    ''' <summary>
    ''' Runs on SearchSim in four stages: collect paths, remove repeated paths, load file data, and
    ''' compare pairs. DoCancel is checked inside every loop, and a cancel ends the method without
    ''' the final -2 update.
    ''' </summary>
    Private Sub SearchSimilar()
        Dim i, j, Comparison, similarity, DupCount As Integer
        Dim File1, File2 As String
        Dim FileIndex, timeDiff, totalSimilarity As Integer
        vStart = Now
        ProgText = "Please wait. Scanning..."
        ' During scanning, progress counts folders rather than files.
        ProgMax = ipFolders.Length
        For i = 0 To ipFolders.Length - 1
            If DoCancel = True Then Exit Sub
            If IO.Directory.Exists(ipFolders(i)) Then
                GetFiles(New IO.DirectoryInfo(ipFolders(i)))
            Else
                MessageBox.Show("Folder doesnot exist: " & ipFolders(i), "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ProgVal = i + 1
        Next
        ' Sorting places repeats of a path next to each other, for example when a folder was added
        ' twice or is also reached as a subfolder during a recursive scan.
        files.Sort()
        'Removes duplicate files from collection
        i = 0
        ProgMax = Math.Max(1, files.Count - 1)
        Do While i < (files.Count - 1)
            If DoCancel = True Then Exit Sub
            File1 = CType(files.Item(i), String)
            File2 = CType(files.Item(i + 1), String)
            ' While entry i equals the next entry, ignoring case, entry i is removed, so the last
            ' copy stays. For example, [a\x.mp3, A\X.mp3, b.mp3] becomes [A\X.mp3, b.mp3].
            Do While File1.ToLower = File2.ToLower And (i < (files.Count - 1))
                If DoCancel = True Then Exit Sub
                files.RemoveAt(i)
                ' Stops once i is the last index, so Item(i + 1) is never read past the end.
                If i = files.Count - 1 Then Exit Do
                File1 = CType(files.Item(i), String)
                File2 = CType(files.Item(i + 1), String)
            Loop
            i += 1
            ' Progress is pushed only every 25 items, which limits the number of blocking Invoke
            ' calls.
            If (i Mod 25) = 0 Then
                ProgVal = i
                UpdateUI(-1, 0, 0, 0, 0)
            End If
        Loop
        ' With no files this gives an empty array, and the indexing and comparison loops then do
        ' nothing.
        ReDim FileData(files.Count - 1)
        ' Math.Max keeps the progress bar maximum at 1 or more, even for one file or none.
        ProgMax = Math.Max(1, FileData.Length - 1)
        ProgVal = 0
        TotalFiles = files.Count
        ProgText = "Indexing Result, it may take few minutes..."
        For i = 0 To files.Count - 1
            If DoCancel = True Then Exit Sub
            ' The enabled-criterion flags are passed to each AudioFile as it is built.
            FileData(i) = New Tag.AudioFile(files(i).ToString, checkTitle, checkArtist, checkAlbumTitle, checkTimeDiff)
            If (i Mod 25) = 0 Then
                ProgVal = i
                UpdateUI(-1, 0, 0, 0, 0)
            End If
        Next
        ' The path list is replaced, so the next search starts collecting into an empty list.
        files = New ArrayList()
        ProgVal = 0
        totalSimilarity = 0
        Comparison = 0
        FileIndex = 0
        ProgText = "Comparing..."
        ' Each file i is compared only with later files j, so every unordered pair is tested once.
        For i = 0 To FileData.Length - 2
            ' A DupCount of 1 means no match has been found yet for i. UpdateUI uses this to write
            ' i's header row before its first match.
            DupCount = 1
            ProgVal = i
            If DoCancel = True Then Exit Sub
            For j = (i + 1) To FileData.Length - 1
                If DoCancel = True Then Exit Sub
                ' Each enabled criterion either rejects the pair with Continue For or adds its
                ' 0-100 score to totalSimilarity. A pair is listed only if every enabled criterion
                ' reaches its threshold.
                If Not ((FileData(i).isDuplicate Or FileData(j).isDuplicate)) Then
                    Comparison = 0
                    totalSimilarity = 0
                    If checkTimeDiff Then
                        ' This is the absolute difference in play time, in seconds.
                        timeDiff = Math.Abs(FileData(i).TotalSeconds - FileData(j).TotalSeconds)
                        If timeDiff > val_nudTimeDiff Then
                            Continue For
                        Else
                            If val_nudTimeDiff > 0 Then
                                ' The score falls linearly with the gap. For example, a limit of
                                ' 10 and a gap of 4 give (10 - 4) / 10 * 100 = 60.
                                similarity = CInt(((val_nudTimeDiff - timeDiff) / val_nudTimeDiff) * 100)
                            Else
                                ' With a limit of 0, only equal lengths pass this check, and they
                                ' score 100.
                                similarity = 100
                            End If
                            totalSimilarity += similarity
                            Comparison += 1
                        End If
                    End If
                    If checkArtist Then
                        ' Blank tags score 0 in GetSimilarity, so they fail any threshold above 0.
                        similarity = GetSimilarity(FileData(i).Artist, FileData(j).Artist)
                        If similarity < val_tbArtist Then
                            Continue For
                        Else
                            totalSimilarity += similarity
                            Comparison += 1
                        End If
                    End If
                    If checkTitle Then
                        similarity = GetSimilarity(FileData(i).Title, FileData(j).Title)
                        If similarity < val_tbTitle Then
                            Continue For
                        Else
                            totalSimilarity += similarity
                            Comparison += 1
                        End If
                    End If
                    If checkAlbumTitle Then
                        similarity = GetSimilarity(FileData(i).Album, FileData(j).Album)
                        If similarity < val_tbAlbumTitle Then
                            Continue For
                        Else
                            totalSimilarity += similarity
                            Comparison += 1
                        End If
                    End If
                    If checkFileName Then
                        similarity = GetSimilarity(FileData(i).Name, FileData(j).Name)
                        If similarity < val_tbFileName Then
                            Continue For
                        Else
                            totalSimilarity += similarity
                            Comparison += 1
                        End If
                    End If
                    ' totalSimilarity becomes the average score of the enabled criteria. For example,
                    ' a time score of 60 and an artist score of 80 give totalSimilarity = 140 and
                    ' Comparison = 2, so 70 is shown.
                    If (Comparison > 0) And (totalSimilarity > 0) Then totalSimilarity = totalSimilarity / Comparison 'Avg. the result
                    ProgText = "Comparing... " & i & "/" & FileData.Length
                    ' Called once per accepted pair with its averaged score. The average is stored
                    ' in an Integer, so a fraction is rounded: three scores totalling 250 show 83.
                    UpdateUI(FileIndex, DupCount, totalSimilarity, i, j)
                    ' Marks j as grouped so it cannot join a later group or start one.
                    FileData(j).isDuplicate = True
                    DupCount += 1
                    Comparison = 0
                    totalSimilarity = 0
                End If
            Next j
            ' Only the sign of FileIndex matters to UpdateUI.
            FileIndex += DupCount
            ' After each anchor, a -1 call refreshes the progress bar and the elapsed time.
            UpdateUI(-1, 0, 0, 0, 0)
        Next i
        ProgText = "Search Completed."
        UpdateUI(-2, 0, 0, 0, 0)
    End Sub

    ''' <summary>
    ''' UI-thread writer for the search. FileIndex -1 refreshes progress only, -2 also ends the
    ''' search, and zero or more adds file j, plus file i first when DupCount is 1.
    ''' </summary>
    Private Sub UpdateUI(ByVal FileIndex As Integer, ByVal DupCount As Integer, ByVal TotalSimilarity As Integer, ByVal i As Integer, ByVal j As Integer)
        ' Once DoCancel is set, nothing is updated, and this includes the -2 finishing step.
        If DoCancel = True Then Exit Sub
        ' Invoke is synchronous, so the worker waits until the grid has been updated. That lets it
        ' safely reuse FileData(i) and FileData(j) right after the call.
        If Me.InvokeRequired = True Then
            Dim d As UpdateUIDelegate = AddressOf UpdateUI
            Me.Invoke(d, New Object() {FileIndex, DupCount, TotalSimilarity, i, j})
        Else
            If FileIndex >= 0 Then
                'Insert the duplicate file into List
                If DupCount = 1 Then
                    DupGroupCnt += 1
                    With Me.dgvResult
                        .RowCount += 1
                    End With
                    ' The colour alternates between beige and pale goldenrod for each new group,
                    ' so neighbouring groups can be told apart.
                    If rowColor = Color.Beige Then
                        rowColor = Color.PaleGoldenrod
                    Else
                        rowColor = Color.Beige
                    End If
                    ' RowCount - 2 is the row just made, because the newest row stays blank.
                    dgvResult.Item(0, dgvResult.RowCount - 2).Value = False
                    dgvResult.Item(1, dgvResult.RowCount - 2).Value = FileData(i).Name & FileData(i).Type
                    dgvResult.Item(2, dgvResult.RowCount - 2).Value = FileData(i).Type.Substring(1)
                    dgvResult.Item(3, dgvResult.RowCount - 2).Value = FileData(i).FileSize
                    dgvResult.Item(4, dgvResult.RowCount - 2).Value = FileData(i).LastModified.ToString
                    dgvResult.Item(5, dgvResult.RowCount - 2).Value = "---"
                    dgvResult.Item(6, dgvResult.RowCount - 2).Value = DupGroupCnt
                    dgvResult.Item(7, dgvResult.RowCount - 2).Value = FileData(i).Artist
                    dgvResult.Item(8, dgvResult.RowCount - 2).Value = FileData(i).Album
                    dgvResult.Item(9, dgvResult.RowCount - 2).Value = FileData(i).Title
                    dgvResult.Item(10, dgvResult.RowCount - 2).Value = FileData(i).Genre
                    ' A file with a play time of 0 seconds shows "-" for length and bitrate
                    ' instead of its values.
                    If FileData(i).TotalSeconds > 0 Then
                        dgvResult.Item(11, dgvResult.RowCount - 2).Value = FileData(i).Length
                        dgvResult.Item(12, dgvResult.RowCount - 2).Value = FileData(i).Bitrate
                    Else
                        dgvResult.Item(11, dgvResult.RowCount - 2).Value = "-"
                        dgvResult.Item(12, dgvResult.RowCount - 2).Value = "-"
                    End If
                    dgvResult.Item(13, dgvResult.RowCount - 2).Value = FileData(i).FullPath
                    dgvResult.Rows(dgvResult.RowCount - 2).DefaultCellStyle.BackColor = rowColor
                    ' vFile_ID numbers rows in column 14 across the whole result, which was reset
                    ' to 0 when the search started.
                    vFile_ID += 1
                    dgvResult.Item(14, dgvResult.RowCount - 2).Value = vFile_ID
                End If
                With Me.dgvResult
                    .RowCount += 1
                End With
                dgvResult.Item(0, dgvResult.RowCount - 2).Value = False
                dgvResult.Item(1, dgvResult.RowCount - 2).Value = FileData(j).Name & FileData(j).Type
                dgvResult.Item(2, dgvResult.RowCount - 2).Value = FileData(j).Type.Substring(1)
                dgvResult.Item(3, dgvResult.RowCount - 2).Value = FileData(j).FileSize
                dgvResult.Item(4, dgvResult.RowCount - 2).Value = FileData(j).LastModified.ToString
                dgvResult.Item(5, dgvResult.RowCount - 2).Value = TotalSimilarity.ToString
                dgvResult.Item(6, dgvResult.RowCount - 2).Value = DupGroupCnt
                dgvResult.Item(7, dgvResult.RowCount - 2).Value = FileData(j).Artist
                dgvResult.Item(8, dgvResult.RowCount - 2).Value = FileData(j).Album
                dgvResult.Item(9, dgvResult.RowCount - 2).Value = FileData(j).Title
                dgvResult.Item(10, dgvResult.RowCount - 2).Value = FileData(j).Genre
                If FileData(j).TotalSeconds > 0 Then
                    dgvResult.Item(11, dgvResult.RowCount - 2).Value = FileData(j).Length
                    dgvResult.Item(12, dgvResult.RowCount - 2).Value = FileData(j).Bitrate
                Else
                    dgvResult.Item(11, dgvResult.RowCount - 2).Value = "-"
                    dgvResult.Item(12, dgvResult.RowCount - 2).Value = "-"
                End If
                dgvResult.Item(13, dgvResult.RowCount - 2).Value = FileData(j).FullPath
                dgvResult.Rows(dgvResult.RowCount - 2).DefaultCellStyle.BackColor = rowColor
                vFile_ID += 1
                dgvResult.Item(14, dgvResult.RowCount - 2).Value = vFile_ID
                ' Duplicates are the data rows minus one anchor row per group. For example, with
                ' RowCount 6 (5 data rows plus the blank row) and 2 groups, the label shows 3.
                lblDuplicates.Text = "Duplicates Found : " & dgvResult.RowCount - 1 - DupGroupCnt
                lblProgress.Text = "Comparing... " & ProgVal & "/" & TotalFiles.ToString
            End If
            finish = Now
            pbar.Visible = True
            ' The elapsed TimeSpan text is cut after the seconds. For "00:01:23.4567",
            ' LastIndexOf(":") is 5, so the first 8 characters are kept: "00:01:23".
            lblTime.Text = (finish - vStart).ToString.Substring(0, (finish - vStart).ToString.LastIndexOf(":"c) + 3)
            pbar.Maximum = ProgMax
            pbar.Value = ProgVal
            lblProgress.Text = ProgText
            lblTotal.Text = "Total Files : " & TotalFiles.ToString
            ' At the end the bar is filled, the trailing blank row is removed and the controls are
            ' unlocked.
            If FileIndex = -2 Then
                pbar.Value = pbar.Maximum
                'Remove the last empty row
                With Me.dgvResult
                    .RowCount -= 1
                End With
                DoEnable(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Collects .mp3 and .wma paths into files, going into subfolders when recursion is checked. A
    ''' call from the worker is re-sent to the UI thread, so the scan itself runs there, and
    ''' DoEvents keeps the window responsive.
    ''' </summary>
    Private Sub GetFiles(ByVal dir As IO.DirectoryInfo)
        On Error GoTo L0
1:
        If Me.InvokeRequired = True Then
3:
            Dim d As GetFilesDelegate = AddressOf GetFiles
4:
            Me.Invoke(d, New Object() {dir})
5:
        Else
6:
            Dim subDir As IO.DirectoryInfo
            Dim fi As IO.FileInfo
            ' FileCnt counts every file seen, including non-audio ones, and the extension check
            ' ignores case.
            For Each fi In dir.GetFiles()
13:             If DoCancel Then Exit Sub
7:              Application.DoEvents()
8:              FileCnt = FileCnt + 1
19:             If fi.Extension.ToLower = ".mp3" Or fi.Extension.ToLower = ".wma" Then
20:                 files.Add(fi.FullName)
10:                 lblTotal.Text = "Total Files : " & files.Count
21:             End If
22:         Next
23:         If chkRecSearch.Checked Then
24:             For Each subDir In dir.GetDirectories()
25:                 GetFiles(subDir)
11:                 lblProgress.Text = "Scanning... " & subDir.FullName
26:             Next
27:         End If
28:     End If
29:     Exit Sub
' The numbered labels let Err.Erl report which step failed.
L0:
        ' Error 5 resumes at the following statement, so scanning continues. Error 91 ends this
        ' call without a message. Any other error is shown with its number, label and description.
        If Err.Number = 5 Then Resume Next
        If Err.Number <> 91 Then MsgBox("Error number : " & Err.Number & vbCrLf & "Error Line " & Err.Erl & vbCrLf & "Err Desc " & Err.Description)
    End Sub

    ''' <summary>
    ''' Computes the edit distance between the two strings, ignoring case. For example, "cat" and
    ''' "Cart" give 1, for one inserted letter.
    ''' </summary>
    Private Function ComputeDistance(ByVal s As String, ByVal t As String) As Integer
        Dim cost As Integer
        Dim i, j As Integer
        Dim len_s As Integer = s.Length
        Dim len_t As Integer = t.Length

        ' d(i, j) holds the distance between the first i characters of s and the first j
        ' characters of t.
        Dim d(len_s + 1, len_t + 1) As Integer

        cost = 0

        ' handle special case of 0 length strings

        If len_s = 0 Then
            Return len_t
        ElseIf len_t = 0 Then
            Return len_s
        End If

        ' set up the first row and first column of the cost matrix

        For i = 0 To len_s
            d(i, 0) = i
        Next

        For j = 0 To len_t
            d(0, j) = j
        Next

        ' fill out the matrix

        For i = 1 To len_s
            For j = 1 To len_t
                If (LCase(t.Substring(j - 1, 1)) = (LCase(s.Substring(i - 1, 1)))) Then
                    cost = 0
                Else
                    cost = 1
                End If
                ' The three choices are deleting from s, inserting into s, and substituting one
                ' character, which costs nothing when the characters match.
                d(i, j) = Min3(d(i - 1, j) + 1, d(i, j - 1) + 1, d(i - 1, j - 1) + cost)
            Next
        Next

        Return d(len_s, len_t)
    End Function

    Private Function Min3(ByVal a As Integer, ByVal b As Integer, ByVal c As Integer) As Integer
        Return System.Math.Min(System.Math.Min(a, b), c)
    End Function

    ''' <summary>
    ''' Returns a score from 0 to 100 based on the edit distance relative to the longer trimmed
    ''' string. For example, "Hello" and "Hallo" give 100 - 1/5 * 100 = 80.
    ''' </summary>
    Private Function GetSimilarity(ByVal string1 As String, ByVal string2 As String) As Integer
        ' If either value is blank the score is 0, so two empty tags never count as similar.
        If Len(string1.Trim) = 0 Or Len(string2.Trim) = 0 Then
            Return 0
        End If
        Dim distance As Single = ComputeDistance(string1.Trim, string2.Trim)
        Dim maxLen As Single = Len(string1.Trim)
        If maxLen < Len(string2.Trim) Then maxLen = Len(string2.Trim)
        If maxLen = 0.0 Then
            Return 100
        Else
            ' The Single result is converted to Integer when it is returned, so fractions are
            ' rounded: a distance of 1 over length 3 gives 67.
            Return 100 - distance / maxLen * 100
        End If
    End Function
#End Region

    ''' <summary>
    ''' Aborts the worker only if it is still running. Any exception from this, such as when no
    ''' search thread exists, is ignored.
    ''' </summary>
    Private Sub newMainFrm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        Try
            If SearchSim.ThreadState = Threading.ThreadState.Running Then SearchSim.Abort()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets each cleanup step run even if an earlier one fails. The helper
    ''' forms are disposed and the worker is aborted before the form disposes itself.
    ''' </summary>
    Private Sub newMainFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        SplashScreen1.Dispose()
        frmEditColumns.Dispose()
        frmExport.Dispose()
        SearchSim.Abort()
        Me.Dispose()
    End Sub
End Class
