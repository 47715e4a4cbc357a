Imports Mp3FindDuplicate

''' <summary>Choose Details and Export, through their dialogs.</summary>
Public Class ExportTests
    ''' <summary>
    ''' Item finds an entry by its Tag text, not by its caption, and First throws when no entry has
    ''' that tag, so a renamed tag fails the test here.
    ''' </summary>
    Private Function Item(ByVal list As ListView, ByVal tag As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem)().First(Function(i) CStr(i.Tag) = tag)
    End Function

    <Fact>
    Public Sub ChooseDetailsAppliesOnOkAndDiscardsOnCancel()
        Run(Sub()
                Dim frm = MainForm()
                frm.dgvResult.Columns("Genre").Visible = True
                Dim order As String() = Nothing
                ' The dialog is shown twice with the same edits, first cancelled and then
                ' confirmed, so the same steps show both that Cancel discards them and that OK
                ' applies them.
                For Each ok In {False, True}
                    Dialog("Show/Hide Columns", Sub(f)
                                                    Dim d = DirectCast(f, frmEditColumns)
                                                    Item(d.lsvColumns, "Genre").Checked = False
                                                    Item(d.lsvColumns, "Artist").Selected = True
                                                    d.cmdUp.PerformClick()
                                                    d.cmdUp.PerformClick()
                                                    ' Order is read inside the handler before the
                                                    ' closing click, so after the loop it holds the
                                                    ' confirmed pass; two Up clicks should lift Artist
                                                    ' past the two entries above it, and the slice of
                                                    ' positions 3 to 6 shows that.
                                                    order = d.lsvColumns.Items.Cast(Of ListViewItem)().Skip(3).Take(4).Select(Function(i) CStr(i.Tag)).ToArray()
                                                    If ok Then d.cmdOK.PerformClick() Else d.cmdCancel.PerformClick()
                                                End Sub)
                    frm.EditColumnsToolStripMenuItem.PerformClick()
                    ' Not ok is True after Cancel, so Genre must still be visible then, and hidden
                    ' after OK.
                    Assert.Equal(Not ok, frm.dgvResult.Columns("Genre").Visible)
                Next
                Assert.Equal({"LastModified", "Artist", "Similarity", "Group"}, order)
                ' Genre is made visible again, as it was set at the start, so the column is left
                ' as this test found it.
                frm.dgvResult.Columns("Genre").Visible = True
            End Sub)
    End Sub

    ''' <summary>Exports the scan of dir as CSV or HTML with the fields File Name, Artist and Similarity %; the file is opened, with no error box.</summary>
    Private Function Export(ByVal frm As newMainFrm, ByVal html As Boolean) As String
        Dim target = Path.Combine(Folder(), If(html, "list.html", "list.csv"))
        Dialog("Export result", Sub(f)
                                    Dim d = DirectCast(f, frmExport)
                                    If html Then d.optHTML.Checked = True
                                    d.cmdExport.PerformClick()
                                    ' The first Export click moves from page g1 to page g2,
                                    ' Button1 goes back, and a second Export click returns to g2,
                                    ' so both directions are checked before the columns are set.
                                    Assert.True(d.g2.Visible)
                                    d.Button1.PerformClick()
                                    Assert.True(d.g1.Visible AndAlso Not d.g2.Visible, "Back")
                                    d.cmdExport.PerformClick()
                                    For Each i As ListViewItem In d.lsvColumns.Items
                                        ' Exactly three fields are ticked by tag and all the
                                        ' others are unticked; the two Up clicks then put Artist
                                        ' before Similarity, which is why the CSV header reads
                                        ' File Name, Artist, Similarity %.
                                        i.Checked = {"FileName", "Similarity", "Artist"}.Contains(CStr(i.Tag))
                                    Next
                                    Item(d.lsvColumns, "Artist").Selected = True
                                    d.cmdUp.PerformClick()
                                    d.cmdUp.PerformClick()
                                    ' The file name is set in advance, so the Save As handler only
                                    ' has to press Save; it is registered before the Export click
                                    ' that shows that dialog.
                                    d.SaveFileDialog1.FileName = target
                                    Dialog("Save As", Sub(s) Press(s, "Save"))
                                    d.cmdExport.PerformClick()
                                End Sub)
        ' The export must end by opening the written file, and Shown must stay empty, meaning no
        ' message box appeared.
        Assert.Equal(target, Opened(Sub() frm.m_export.PerformClick()))
        Assert.Empty(Shown)
        Return File.ReadAllText(target)
    End Function

    <Fact>
    Public Sub ExportWritesTheChosenColumnsOfEveryRowAsCsvOrHtml()
        Run(Sub()
                Dim frm = MainForm()
                ' The second name holds a comma, quotes, an ampersand and angle brackets, so it
                ' tests both CSV quoting and HTML escaping.
                Dim dir = Folder("song.mp3", "rock, ""&"" <roll>.mp3")
                Scan(frm, frm.chkTitle, dir)
                ' The name with a comma is wrapped in quotes and its inner quotes are doubled. The
                ' two Replace calls make the check ignore line endings: a CRLF first becomes CR CR
                ' LF and is then folded back to CRLF, while a bare LF becomes CRLF.
                Assert.Equal("File Name,Artist,Similarity %" & vbCrLf & """rock, """"&"""" <roll>.mp3"",The Carpenters,---" & vbCrLf & "song.mp3,The Carpenters,100" & vbCrLf,
                             Export(frm, False).Replace(vbLf, vbCrLf).Replace(vbCr & vbCrLf, vbCrLf))
                Dim html = Export(frm, True)
                ' The expected row colour is read from the grid's first row, not fixed, so the
                ' HTML must copy whatever colour the grid shows.
                Dim colour = frm.dgvResult.Rows(0).DefaultCellStyle.BackColor.Name
                Assert.Contains("<TD>File Name</TD>", html)
                Assert.Contains("<TR bgcolor=""" & colour & """>", html)
                ' In HTML each special character is escaped, as &quot;, &amp;, &lt; and &gt;, and
                ' no CSV quoting is applied.
                Assert.Contains(" <TD>rock, &quot;&amp;&quot; &lt;roll&gt;.mp3</TD> <TD>The Carpenters</TD> <TD>---</TD>", html)
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportWithNoResultsSaysSo()
        Run(Sub()
                Dim frm = MainForm()
                ' A single file can have no duplicate, so the scan leaves the grid without rows.
                Scan(frm, frm.chkTitle, Folder("song.mp3"))
                Message("Error")
                Dialog("Export result", Sub(f)
                                            Dim d = DirectCast(f, frmExport)
                                            d.cmdExport.PerformClick()
                                            ' The dialog is stepped through its two pages and then
                                            ' cancelled. The error text is matched exactly, so any
                                            ' change to its wording breaks this assertion.
                                            d.cmdExport.PerformClick()
                                            d.cmdCancel.PerformClick()
                                        End Sub)
                frm.t_export.PerformClick()
                Assert.Equal({"Error: No duplicate files has been found!" & vbCrLf & "First you must perform a search and find at least one duplicate file."}, Shown)
            End Sub)
    End Sub
End Class
