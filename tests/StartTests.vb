Imports Mp3FindDuplicate

Public Class StartTests
    <Fact>
    Public Sub StartRestoresSettingsBehindTheSplashAndLeavesTheWindowEnabled()
        Run(Sub()
                Dim old As newMainFrm = Mp3FindDuplicate.My.MyProject.Forms.newMainFrm
                If old.Visible Then old.Close()
                File.WriteAllText(Path.Combine(Application.StartupPath, "settings.ini"), String.Join(vbCrLf,
                    "[Comparison Settings]", "Artist=True", "ArtistVal=55", "Title=False", "TitleVal=65", "Album=True", "AlbumVal=75",
                    "FileName=False", "FileNameVal=85", "MaxTimeDiff=True", "MaxTimeDiffval=7", "", "[LastInput]", "Count=2", "/music/a", "/music/b", "", "RecSearch=True", ""))
                Dim started As Date = Now
                Dim frm As newMainFrm = MainForm()
                Assert.True(Now - started > TimeSpan.FromSeconds(3), "the splash counts down before Try It")
                Assert.True(frm.Enabled)
                Assert.True(frm.cmdSearch.Enabled)
                Assert.Equal({True, False, True, False, True}, {frm.chkArtist.Checked, frm.chkTitle.Checked, frm.chkAlbumTitle.Checked, frm.chkFilename.Checked, frm.chkTimeDiff.Checked})
                Assert.Equal({55D, 65D, 75D, 85D}, {frm.ud_artist.Value, frm.ud_title.Value, frm.ud_album.Value, frm.ud_filename.Value})
                Assert.Equal("7", frm.nudTimeDiff.Text)
                Assert.Equal({"/music/a", "/music/b"}, frm.lstFolders.Items.Cast(Of String)())
            End Sub)
    End Sub
End Class
