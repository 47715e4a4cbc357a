Imports Mp3FindDuplicate

Public Class StartTests
    <Fact>
    Public Sub StartRestoresSettingsBehindTheSplashAndLeavesTheWindowEnabled()
        Run(Sub()
                ' The My.Forms default form may still be open from an earlier test. Closing it
                ' makes MainForm start a fresh one, which loads the settings written next.
                Dim old As newMainFrm = Mp3FindDuplicate.My.MyProject.Forms.newMainFrm
                If old.Visible Then old.Close()
                ' The comparison section sets each criterion flag and its threshold. Under
                ' LastInput, Count=2 is followed by that many folder lines.
                File.WriteAllText(Path.Combine(Application.StartupPath, "settings.ini"), String.Join(vbCrLf,
                    "[Comparison Settings]", "Artist=True", "ArtistVal=55", "Title=False", "TitleVal=65", "Album=True", "AlbumVal=75",
                    "FileName=False", "FileNameVal=85", "MaxTimeDiff=True", "MaxTimeDiffval=7", "", "[LastInput]", "Count=2", "/music/a", "/music/b", "", "RecSearch=True", ""))
                ' Press skips disabled buttons, so MainForm can only click Try It once the splash
                ' enables it. The timing shows the countdown took more than three seconds.
                Dim started As Date = Now
                Dim frm As newMainFrm = MainForm()
                Assert.True(Now - started > TimeSpan.FromSeconds(3), "the splash counts down before Try It")
                Assert.True(frm.Enabled)
                Assert.True(frm.cmdSearch.Enabled)
                Assert.Equal({True, False, True, False, True}, {frm.chkArtist.Checked, frm.chkTitle.Checked, frm.chkAlbumTitle.Checked, frm.chkFilename.Checked, frm.chkTimeDiff.Checked})
                ' The up-down values are Decimal, hence the D suffixes.
                Assert.Equal({55D, 65D, 75D, 85D}, {frm.ud_artist.Value, frm.ud_title.Value, frm.ud_album.Value, frm.ud_filename.Value})
                Assert.Equal("7", frm.nudTimeDiff.Text)
                Assert.Equal({"/music/a", "/music/b"}, frm.lstFolders.Items.Cast(Of String)())
            End Sub)
    End Sub

    ''' <summary>The program as the README starts it: the splash, Try It, then File > Close (Ctrl+X).</summary>
    <Fact>
    Public Sub ProgramStartsBehindTheSplashAndFileCloseEndsIt()
        ' Other tests' main windows may be open in this display already.
        Dim mainWindows = Function() Xdo("search --onlyvisible --name ""^Mp3 Duplicate Finder v1.0$""").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Main windows already open in this display are noted first, so only a window from the new
        ' process counts.
        Dim others = mainWindows()
        ' The program runs under mono from the test output directory, where settings.ini and the
        ' executable sit.
        Dim info As New ProcessStartInfo("mono", "Mp3FindDuplicate.exe") With {.UseShellExecute = False, .WorkingDirectory = AppDomain.CurrentDomain.BaseDirectory}
        Using program = Diagnostics.Process.Start(info)
            Try
                Dim tryIt As String = ""
                Dim until = Now.AddSeconds(30)
                ' Both loops share one 30 s deadline. While the splash is awaited, the set of main
                ' windows must not change, which proves the main window stays hidden until Try It
                ' is clicked.
                Do While tryIt = "" AndAlso Now < until
                    Threading.Thread.Sleep(200)
                    Assert.Equal(others, mainWindows())
                    tryIt = Xdo("search --onlyvisible --name ""^Try It$""")
                Loop
                ' Moves the mouse 5 pixels into the Try It window and left-clicks there.
                Xdo("mousemove --window " & tryIt & " 5 5 click 1")
                Dim main As String = Nothing
                Do While main Is Nothing AndAlso Now < until
                    Threading.Thread.Sleep(200)
                    ' The main window is the first visible match that was not open before the
                    ' start.
                    main = mainWindows().Except(others).FirstOrDefault()
                Loop
                ' Ctrl+X is File > Close. The process must then exit within 10 s with code 0.
                Xdo("key --window " & main & " ctrl+x")
                Assert.True(program.WaitForExit(10000), "File > Close ends the program")
                Assert.Equal(0, program.ExitCode)
            Finally
                ' Kills the process if it is still running, so a failed assertion leaves nothing
                ' behind.
                If Not program.HasExited Then program.Kill()
            End Try
        End Using
    End Sub
End Class
