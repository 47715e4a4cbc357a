Imports Mp3FindDuplicate

''' <summary>Copy, move and delete of the marked files, and their trial limits.</summary>
Public Class FileTests
    ''' <summary>
    ''' Scans big.mp3 (over 2 MB) and s01 to s51.mp3, one group, and marks every row; the
    ''' destination already holds an s01.mp3.
    ''' </summary>
    Private Function Arrange(ByVal frm As newMainFrm, ByRef dest As String) As String
        ' The numbers are padded to two digits, so the names s01 to s51 sort in number order.
        Dim src = Folder(Enumerable.Range(1, 51).Select(Function(i) "s" & i.ToString("00") & ".mp3").ToArray())
        Add(src, "song.mp3", "big.mp3")
        Using big As New FileStream(Path.Combine(src, "big.mp3"), FileMode.Append)
            ' The array has 2 MiB plus one element, because VB takes the upper bound, but only 2
            ' MiB of zeros is appended.
            big.Write(New Byte(2 * 1024 * 1024) {}, 0, 2 * 1024 * 1024)
        End Using
        ' The destination already holds s01.mp3, so copying or moving s01 must handle a clash.
        dest = Folder("s01.mp3")
        Scan(frm, frm.chkTitle, src)
        ' Inverting on a list with no marks marks every row.
        frm.m_invertmark.PerformClick()
        Return src
    End Function

    ''' <summary>
    ''' Answers Form2 or Form3 with OK, its chk2 (open the destination, or the recycle bin) set to
    ''' ticked, and returns each error row as its number and file. With blank, OK is first pressed
    ''' with the destination cleared.
    ''' </summary>
    Private Function Confirm(ByVal caption As String, ByVal ticked As Boolean, Optional ByVal blank As Boolean = False) As List(Of String)
        Dim errors As New List(Of String)
        Dialog(caption, Sub(f)
                            Dim chk2 = Find(Of CheckBox)(f).First(Function(c) c.Name = "chk2")
                            chk2.Checked = ticked
                            Dim ok = Find(Of Button)(f).First(Function(b) b.Name = "cmd_ok")
                            ' With blank, OK is first pressed with an empty destination to raise
                            ' the missing-folder error, then the text is restored and OK is
                            ' pressed again.
                            If blank Then
                                Dim box = Find(Of TextBox)(f).First()
                                Dim folder = box.Text
                                box.Text = ""
                                ok.PerformClick()
                                box.Text = folder
                            End If
                            ok.PerformClick()
                            ' Each error row becomes its first column plus the file name from its
                            ' third column, for example "1001 big.mp3".
                            errors.AddRange(Find(Of ListView)(f).First().Items.Cast(Of ListViewItem)().Select(Function(i) i.Text & " " & Path.GetFileName(i.SubItems(2).Text)))
                            f.Close()
                        End Sub)
        Return errors
    End Function

    <Fact>
    Public Sub CopyRenamesClashesListsFailuresKeepsTheTrialLimitsAndOpensTheDestination()
        Run(Sub()
                Dim frm = MainForm()
                Dim dest As String = Nothing
                Dim src = Arrange(frm, dest)
                ' s02.mp3 is deleted after the scan, so its row stays in the list but the copy
                ' fails.
                File.Delete(Path.Combine(src, "s02.mp3"))
                Browse(frm.FolderBrowserDialog1, dest)
                Message("Error")
                Dim errors = Confirm("Copying files to...", True, True)
                Assert.Equal(dest, Opened(Sub() frm.t_copy.PerformClick()))
                Assert.Equal({"Error: Please select destination folder."}, Shown)
                ' The three failures mean 49 files are copied (s01 to s50 without s02), and with
                ' the s01.mp3 already there the destination holds 50.
                Assert.Equal({"1001 big.mp3", "53 s02.mp3", "2001 s51.mp3"}, errors)
                Assert.True(File.Exists(Path.Combine(dest, "Copy of(0) s01.mp3")))
                Assert.Equal(50, Directory.GetFiles(dest).Length)
                ' Copying leaves the sources in place.
                Assert.True(File.Exists(Path.Combine(src, "s50.mp3")))
            End Sub)
    End Sub

    <Fact>
    Public Sub MoveRenamesClashesAndKeepsTheTrialLimits()
        Run(Sub()
                Dim frm = MainForm()
                Dim dest As String = Nothing
                Dim src = Arrange(frm, dest)
                Browse(frm.FolderBrowserDialog1, dest)
                Dim errors = Confirm("Moving files to...", False)
                frm.c_move.PerformClick()
                Assert.Equal({"1001 big.mp3", "2001 s51.mp3"}, errors)
                Assert.True(File.Exists(Path.Combine(dest, "Copy of(0) s01.mp3")))
                ' All 50 moved files plus the existing s01.mp3 make 51, and only the two rejected
                ' files stay in the source.
                Assert.Equal(51, Directory.GetFiles(dest).Length)
                Assert.Equal({"big.mp3", "s51.mp3"}, Directory.GetFiles(src).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
            End Sub)
    End Sub

    <Theory>
    <InlineData(True), InlineData(False)>
    Public Sub DeleteKeepsTheTrialLimitsAndDropsTheGoneRows(ByVal recycle As Boolean)
        Run(Sub()
                Dim frm = MainForm()
                Dim dest As String = Nothing
                Dim src = Arrange(frm, dest)
                ' Here chk2 chooses the recycle bin, so both ways of deleting are covered.
                Dim errors = Confirm("Deleting...", recycle)
                frm.m_delete.PerformClick()
                Assert.Equal({"1001 big.mp3", "2001 s51.mp3"}, errors)
                Assert.Equal({"big.mp3", "s51.mp3"}, Directory.GetFiles(src).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n))
                ' Rows for deleted files leave the grid, and only the two files that failed are
                ' still listed.
                Assert.Equal({"big.mp3", "s51.mp3"}, Column(frm, 1))
            End Sub)
    End Sub
End Class
