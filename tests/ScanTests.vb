Imports Mp3FindDuplicate

Public Class ScanTests
    <Fact>
    Public Sub ScanListsEachGroupWithItsTagsScoresAndColour()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("song.mp3", "copy of song.mp3")
                ' The folder ends up with five audio files: two copies of song.mp3, one other.mp3,
                ' and two copies of song.wma under moon names. There is also a text file, which
                ' the total of 5 leaves out.
                Add(dir, "other.mp3", "other.mp3")
                Add(dir, "song.wma", "moon.wma", "moon river.wma")
                File.WriteAllText(Path.Combine(dir, "notes.txt"), "not a song")
                ' A title threshold of 70 pairs the identical titles and leaves other.mp3 alone.
                ' That gives two groups of two rows and two duplicates found.
                frm.ud_title.Value = 70
                ' The folder listed twice gives each file twice; each is scanned once.
                Scan(frm, frm.chkTitle, dir, dir)
                ' Column 5 holds the score. The first row of each group shows ---, and each
                ' further row shows its match with that first row, here 100 for identical tags.
                Assert.Equal({"---", "100", "---", "100"}, Column(frm, 5))
                Assert.Equal({"copy of song.mp3", "song.mp3", "moon river.wma", "moon.wma"}, Column(frm, 1))
                ' Columns 7 to 12 show artist, album, title, genre, length and bit rate, read from
                ' the tags of data/song.mp3 and data/song.wma.
                Assert.Equal({"The Carpenters", "Now and Then", "Yesterday Once More", "Pop", "00:02", "128"}, Enumerable.Range(7, 6).Select(Function(c) CStr(frm.dgvResult(c, 1).Value)))
                Assert.Equal({"Audrey Hepburn", "Breakfast at Tiffany's", "Moon River", "Soundtrack", "00:03", "64"}, Enumerable.Range(7, 6).Select(Function(c) CStr(frm.dgvResult(c, 3).Value)))
                ' Both rows of a group share one background colour, and the next group gets a
                ' different one.
                Dim colours = frm.dgvResult.Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.DefaultCellStyle.BackColor).ToArray()
                Assert.Equal(colours(0), colours(1))
                Assert.Equal(colours(2), colours(3))
                Assert.NotEqual(colours(0), colours(2))
                Assert.Equal("Total Files : 5", frm.lblTotal.Text)
                Assert.Equal("Duplicates Found : 2", frm.lblDuplicates.Text)
                Assert.Equal("Search Completed.", frm.lblProgress.Text)
                ' After the scan, settings.ini beside the program holds the ticked criterion as
                ' Title=True and the searched folder on a line of its own.
                Dim settings = File.ReadAllLines(Path.Combine(Application.StartupPath, "settings.ini"))
                Assert.Contains("Title=True", settings)
                Assert.Contains(dir, settings)
            End Sub)
    End Sub

    ''' <summary>
    ''' songs.mp3 differs from song.mp3 in one letter of its name and of its title, artist and
    ''' album, and is 3 s longer: each criterion groups the pair from its threshold on, not above.
    ''' </summary>
    <Theory>
    <InlineData("filename", 80, True), InlineData("filename", 81, False)>
    <InlineData("title", 95, True), InlineData("title", 96, False)>
    <InlineData("artist", 93, True), InlineData("artist", 94, False)>
    <InlineData("album", 92, True), InlineData("album", 93, False)>
    <InlineData("time", 3, True), InlineData("time", 2, False)>
    Public Sub EachCriterionGroupsFromItsThreshold(ByVal criterion As String, ByVal threshold As Integer, ByVal grouped As Boolean)
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("song.mp3")
                ' songs.mp3 is a copy of data/other.mp3, which gives it its own length. Its title,
                ' artist and album are then rewritten through TagLib to sit one letter away from
                ' those of song.mp3.
                Add(dir, "other.mp3", "songs.mp3")
                Using f = TagLib.File.Create(Path.Combine(dir, "songs.mp3"))
                    f.Tag.Title = "Yesterday Once Mora"
                    f.Tag.Performers = {"The Carpenter"}
                    f.Tag.Album = "Now and When"
                    f.Save()
                End Using
                ' Each case sets the threshold to the pair's exact score and then one step
                ' stricter. For example, the titles score 95, so 95 groups them and 96 does not.
                ' Time works the other way: a 3 s maximum difference covers the 3 s gap, and 2 s
                ' does not.
                Select Case criterion
                    Case "filename" : frm.ud_filename.Value = threshold : Scan(frm, frm.chkFilename, dir)
                    Case "title" : frm.ud_title.Value = threshold : Scan(frm, frm.chkTitle, dir)
                    Case "artist" : frm.ud_artist.Value = threshold : Scan(frm, frm.chkArtist, dir)
                    Case "album" : frm.ud_album.Value = threshold : Scan(frm, frm.chkAlbumTitle, dir)
                    ' The seconds field is set through Text, not Value.
                    Case "time" : frm.nudTimeDiff.Text = threshold : Scan(frm, frm.chkTimeDiff, dir)
                End Select
                ' The folder holds only the pair and other.mp3, so a match fills exactly two rows
                ' and no match leaves none.
                Assert.Equal(If(grouped, 2, 0), frm.dgvResult.RowCount)
            End Sub)
    End Sub

    <Fact>
    Public Sub ScanAsksForAFolderAndACriterionFirst()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("song.mp3", "song copy.mp3")
                frm.lstFolders.Items.Clear()
                Message("Error")
                Browse(frm.FolderBrowserDialog1, dir)
                ' With the list empty, the toolbar scan shows the missing-paths error and adds the
                ' folder chosen in the browser. The search button stays enabled, so no scan began.
                frm.t_scan.PerformClick()
                Assert.Equal({dir}, frm.lstFolders.Items.Cast(Of String)())
                Assert.Equal({"Error: Please add search paths."}, Shown)
                Assert.True(frm.cmdSearch.Enabled, "no scan starts")
                Message("Error")
                ' Passing Nothing leaves every criterion unticked, so the scan stops at the
                ' criteria error. Shown still holds the first message, because Run clears it only
                ' when a test starts.
                Scan(frm, Nothing, dir)
                Assert.Equal({"Error: Please add search paths.", "Error: Please select atleast one search criteria."}, Shown)
            End Sub)
    End Sub

    <Fact>
    Public Sub MissingFolderIsReportedAndNonNumericSecondsBecomeZero()
        Run(Sub()
                Dim frm = MainForm()
                Dim dir = Folder("song.mp3", "song copy.mp3")
                Add(dir, "other.mp3", "other.mp3")
                Dim missing = Path.Combine(dir, "gone")
                ' Non-numeric seconds are rewritten as 0. The missing folder gets one error while
                ' the existing folder is still scanned, so the two identical song copies group
                ' with a 0 s difference.
                frm.nudTimeDiff.Text = "abc"
                Message("Error")
                Scan(frm, frm.chkTimeDiff, missing, dir)
                Assert.Equal("0", frm.nudTimeDiff.Text)
                Assert.Equal({"Error: Folder doesnot exist: " & missing}, Shown)
                Assert.Equal({"song copy.mp3", "song.mp3"}, Column(frm, 1))
            End Sub)
    End Sub
End Class
