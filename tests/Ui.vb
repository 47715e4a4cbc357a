Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports Mp3FindDuplicate

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the tests on one thread, as the program runs on its UI thread (My.Forms keeps a default
''' form per thread), and answers modal dialogs from a timer on that thread.
''' </summary>
Public Module Ui
    Public ReadOnly Data As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
    Public ReadOnly Root As String = Path.Combine(Path.GetTempPath(), "mp3fd-tests-" & Diagnostics.Process.GetCurrentProcess().Id)
    ''' <summary>Where the xdg-open first on PATH records what the program hands it, a line each.</summary>
    Private ReadOnly openerLog As String = Opener()
    ''' <summary>The caption and text of each message box answered.</summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly pending As New List(Of Func(Of Form, Boolean))
    Private ReadOnly uiThread As Thread = StartUi()
    Private watcher As System.Windows.Forms.Timer
    Private ReadOnly seen As New Dictionary(Of Form, Date)

    Private Function StartUi() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal body As Action)
        Dim failure As ExceptionDispatchInfo = Nothing
        Using done As New ManualResetEventSlim
            work.Add(Sub()
                         Try
                             Shown.Clear()
                             pending.Clear()
                             body()
                         Catch ex As Exception
                             failure = ExceptionDispatchInfo.Capture(ex)
                         End Try
                         done.Set()
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then failure.Throw()
    End Sub

    ''' <summary>The main form as the program starts it: from My.Forms, behind the trial splash.</summary>
    Public Function MainForm() As newMainFrm
        Dim frm As newMainFrm = Mp3FindDuplicate.My.MyProject.Forms.newMainFrm
        If Not frm.Visible Then
            Answer(Function(f) TypeOf f Is SplashScreen1 AndAlso Press(f, "Try It"))
            frm.Show()
        End If
        Return frm
    End Function

    ''' <summary>Lets handler answer the next visible form it returns True for.</summary>
    Public Sub Answer(ByVal handler As Func(Of Form, Boolean))
        pending.Add(handler)
        If watcher Is Nothing Then
            watcher = New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler watcher.Tick, AddressOf Watch
            watcher.Start()
        End If
    End Sub

    ''' <summary>Answers the next message box captioned caption with its button.</summary>
    Public Sub Message(ByVal caption As String, Optional ByVal button As String = "OK")
        Answer(Function(f)
                   If f.Text <> caption OrElse f.GetType().Name <> "MessageBoxForm" Then Return False
                   Shown.Add(caption & ": " & f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                   Return Press(f, button)
               End Function)
    End Sub

    ''' <summary>Runs act on the next dialog captioned caption, on its own thread.</summary>
    Public Sub Dialog(ByVal caption As String, ByVal act As Action(Of Form))
        Answer(Function(f)
                   If f.Text <> caption Then Return False
                   f.BeginInvoke(act, f)
                   Return True
               End Function)
    End Sub

    ''' <summary>Answers the folder dialog with folder, as a user who browses to it.</summary>
    Public Sub Browse(ByVal browser As FolderBrowserDialog, ByVal folder As String)
        browser.SelectedPath = folder
        Dialog("Browse For Folder", Sub(f) Press(f, "OK"))
    End Sub

    Private Sub Watch(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible Then Continue For
            If f.Modal AndAlso Not seen.ContainsKey(f) Then seen(f) = Now
            If f.Modal AndAlso Now - seen(f) > TimeSpan.FromSeconds(20) Then
                Shown.Add("unanswered: " & f.Text)
                f.BeginInvoke(New Action(AddressOf f.Close))
            End If
            For Each p In pending.ToList()
                If p(f) Then
                    pending.Remove(p)
                    Exit For
                End If
            Next
        Next
    End Sub

    ''' <summary>Clicks f's enabled button captioned text (its &amp; left out), on f's thread.</summary>
    Public Function Press(ByVal f As Control, ByVal text As String) As Boolean
        Dim b As Button = Find(Of Button)(f).FirstOrDefault(Function(x) x.Text.Replace("&", "") = text AndAlso x.Enabled)
        If b Is Nothing Then Return False
        f.BeginInvoke(New Action(AddressOf b.PerformClick))
        Return True
    End Function

    Public Iterator Function Find(Of T As Control)(ByVal c As Control) As IEnumerable(Of T)
        For Each x As Control In c.Controls
            If TypeOf x Is T Then Yield DirectCast(x, T)
            For Each y As T In Find(Of T)(x)
                Yield y
            Next
        Next
    End Function

    ''' <summary>Clicks a link label's link, as the mouse would.</summary>
    Public Sub ClickLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>Runs xdotool with args and returns what it prints.</summary>
    Public Function Xdo(ByVal args As String) As String
        Dim info As New ProcessStartInfo("xdotool", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using p = Diagnostics.Process.Start(info)
            Dim output = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    Private Function Opener() As String
        Dim dir As String = Folder()
        Dim script As String = Path.Combine(dir, "xdg-open")
        Dim log As String = Path.Combine(dir, "opened")
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & log & """" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & script).WaitForExit()
        Environment.SetEnvironmentVariable("PATH", dir & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        Return log
    End Function

    ''' <summary>Runs act and returns what it handed the desktop's opener.</summary>
    Public Function Opened(ByVal act As Action) As String
        File.Delete(openerLog)
        act()
        WaitFor(Function() File.Exists(openerLog) AndAlso File.ReadAllText(openerLog).EndsWith(vbLf), "xdg-open")
        Return File.ReadAllText(openerLog).TrimEnd()
    End Function

    ''' <summary>Pumps the UI until done holds; fails after a while.</summary>
    Public Sub WaitFor(ByVal done As Func(Of Boolean), Optional ByVal what As String = "the UI")
        Dim until As Date = Now.AddSeconds(30)
        Do Until done()
            If Now > until Then Throw New TimeoutException("waited too long for " & what & "; shown: " & String.Join(" | ", Shown))
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>A new empty folder; with names, a copy of data/song.mp3 under each.</summary>
    Public Function Folder(ParamArray names() As String) As String
        Dim dir As String = Path.Combine(Root, Guid.NewGuid().ToString("N").Substring(0, 8))
        Directory.CreateDirectory(dir)
        Add(dir, "song.mp3", names)
        Return dir
    End Function

    ''' <summary>Copies data/sample into dir under each name.</summary>
    Public Sub Add(ByVal dir As String, ByVal sample As String, ParamArray names() As String)
        For Each name In names
            File.Copy(Path.Combine(Data, sample), Path.Combine(dir, name))
        Next
    End Sub

    ''' <summary>Ticks the criterion given and no other, then starts a scan of the folders.</summary>
    Public Sub StartScan(ByVal frm As newMainFrm, ByVal criterion As CheckBox, ParamArray folders() As String)
        For Each c In {frm.chkFilename, frm.chkArtist, frm.chkTitle, frm.chkAlbumTitle, frm.chkTimeDiff}
            c.Checked = c Is criterion
        Next
        frm.lstFolders.Items.Clear()
        frm.lstFolders.Items.AddRange(folders)
        frm.cmdSearch.PerformClick()
    End Sub

    ''' <summary>Starts a scan of 300 copies of one song, long enough to act on; returns its thread once indexing.</summary>
    Public Function LongScan(ByVal frm As newMainFrm) As Thread
        StartScan(frm, frm.chkTitle, Folder(Enumerable.Range(1, 300).Select(Function(i) i & ".mp3").ToArray()))
        Dim scan = CType(GetType(newMainFrm).GetField("SearchSim", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm), Thread)
        WaitFor(Function() frm.lblProgress.Text.StartsWith("Indexing"))
        Return scan
    End Function

    Public Sub Scan(ByVal frm As newMainFrm, ByVal criterion As CheckBox, ParamArray folders() As String)
        StartScan(frm, criterion, folders)
        WaitFor(Function() frm.cmdSearch.Enabled, "the scan")
    End Sub

    ''' <summary>Column col of every row of the grid.</summary>
    Public Function Column(ByVal frm As newMainFrm, ByVal col As Integer) As String()
        Return frm.dgvResult.Rows.Cast(Of DataGridViewRow)().Select(Function(r) CStr(r.Cells(col).Value)).ToArray()
    End Function
End Module
