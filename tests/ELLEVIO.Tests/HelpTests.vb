Imports Xunit
Imports ELLEVIO

''' <summary>
''' Help and web: the version check against a site of the test's own on 127.0.0.1, the pages handed
''' to the desktop's browser (xdg-open hands them to $BROWSER, here a script that writes them down),
''' the help index and About.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub VersionCheckTellsWhetherTheSiteNamesThisVersion()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   ' The browser script must be in place before any click that opens a page.
                   Dim opened = Browser()
                   Dim status As New List(Of String)
                   Dim install As New List(Of Boolean)
                   ' Creating the site repoints GlobalSubs.URL, so every check in this block goes
                   ' to the local listener.
                   Using site As New Site(Application.ProductVersion)
                       ' Three checks in a row, as a user may make them in one session.
                       For Each version In {Application.ProductVersion, "9.9.9.9", Application.ProductVersion}
                           ' Site reads Body on each request, so changing it here changes what the
                           ' next check sees.
                           site.Body = version
                           ' Disposing the default instance makes Forms hand out a new window next
                           ' time, so each check starts from a fresh dialog rather than one
                           ' already closed.
                           Forms.VersionUpdate_Frm.Dispose()
                           ' The handler is armed before the click, because the dialog's own
                           ' message loop keeps PerformClick from returning until the dialog
                           ' closes.
                           OnDialog(Of VersionUpdate_Frm)(Sub(f)
                                                              status.Add(f.Status_Lbl.Text)
                                                              install.Add(f.Install_Btm.Enabled)
                                                              f.CancelOk_Btm.PerformClick()
                                                          End Sub)
                           Forms.Main_Frm.CheckVersion_Tsm.PerformClick()
                       Next
                   End Using
                   ' The site no longer answers: the page of downloads goes to the browser instead.
                   OnDialog(Of VersionUpdate_Frm)(Sub(f)
                                                      status.Add(f.Status_Lbl.Text)
                                                      f.CancelOk_Btm.PerformClick()
                                                  End Sub)
                   Forms.Main_Frm.CheckVersion_Tsm.PerformClick()
                   ' The statuses follow the check order: the same version, the newer one, the
                   ' same version, then the failure.
                   Assert.Equal({"No version update found! This is the most recent version of ELLEVIO.",
                                 "A new version of ELLEVIO is available. Would you like to install it?",
                                 "No version update found! This is the most recent version of ELLEVIO.",
                                 "ELLEVIO was unable to check for version update! Please check ELLEVIO website for the newest version available for download."}, status)
                   Assert.Equal({False, True, False}, install)
                   ' Only the failed check hands a page to the browser, so exactly one URL is
                   ' written.
                   Assert.Equal({GlobalSubs.URL & "/downloads"}, Pages(opened, 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub CheckAtStartIsSavedByTheCheckboxAndShowsANewVersion()
        UI.Run(Sub()
                   ' The newer version is served throughout, so any check that runs finds an
                   ' update.
                   TestProgram.StartWithDatabase()
                   Using site As New Site("9.9.9.9")
                       ' Off as shipped: a start does not check.
                       TestProgram.CloseAll()
                       Forms.Main_Frm.Show()
                       UI.Pump()
                       Dim shown = 0
                       OnDialog(Of VersionUpdate_Frm)(Sub(f)
                                                          ' Ticking the box inside the dialog is what stores
                                                          ' the per-user setting checked on the next line.
                                                          f.VersionUpdate_Chx.Checked = True
                                                          f.CancelOk_Btm.PerformClick()
                                                      End Sub)
                       Forms.Main_Frm.CheckVersion_Tsm.PerformClick()
                       ' The setting is kept per UserName, so only the current user's row is read.
                       Assert.Equal({True}, TestProgram.Query("select TBoolean from Settings where Name = 'VersionUpdate' and UserName = '" & GlobalSubs.Username & "'").Select(Function(v) CBool(v)))
                       ' On: the next start finds the new version and offers it.
                       TestProgram.CloseAll()
                       ' This handler is armed before Show, because the start-up check opens the
                       ' dialog while Main is being shown.
                       OnDialog(Of VersionUpdate_Frm)(Sub(f)
                                                          shown += 1
                                                          Assert.True(f.Install_Btm.Enabled)
                                                          f.CancelOk_Btm.PerformClick()
                                                      End Sub)
                       Forms.Main_Frm.Show()
                       UI.Pump()
                       ' Exactly one dialog proves the start-up check ran once and offered the
                       ' install.
                       Assert.Equal(1, shown)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub DocumentationAndSupportHandTheirPagesToTheBrowser()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   ' A fresh script file starts empty, so the page counts below count only this
                   ' test's pages.
                   Dim opened = Browser()
                   Forms.Main_Frm.Documentation_Tsm.PerformClick()
                   ' Each page appends one line, so the count rises by one per click; Pages waits
                   ' until that many lines have arrived.
                   Assert.Equal(1, Pages(opened, 1).Length)
                   Forms.Main_Frm.Support_Tsm.PerformClick()
                   Assert.Equal(2, Pages(opened, 2).Length)
                   Forms.MainC_Frm.Help_Btm.PerformClick()
                   ' The lines come in click order; the main menu's Documentation opens
                   ' documentation.html, while the Home window's Help opens /documentation.
                   Assert.Equal({GlobalSubs.URL & "/documentation.html", GlobalSubs.URL & "/support", GlobalSubs.URL & "/documentation"}, Pages(opened, 3))
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpIndexShowsTopicsFindsKeywordsAndOpensTheTopicsPage()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim opened = Browser()
                   Forms.Main_Frm.HelpIndex_Tsm.PerformClick()
                   Dim help = Forms.DocumentationIndex_Frm
                   Dim tree = help.TV_H
                   ' Four top-level topics; "Transactions", at index 2, holds the three children
                   ' checked next.
                   Assert.Equal({"Getting Started", "Chart of Accounts", "Transactions", "Reports"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                   Assert.Equal({"Journal Entries", "Sales Orders and Invoices", "Receipts"}, tree.Nodes(2).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                   help.GoTo_Btm.PerformClick()
                   ' GoTo with no topic selected gives a message and opens no page.
                   Assert.Contains("Please select one of the topic in the screen below then press the GoTo button!", UI.Messages)
                   ' Selecting a node updates the label that GoTo uses.
                   tree.SelectedNode = tree.Nodes(0).Nodes(0)
                   Assert.Equal("Database Configuration", help.GoToItem_Lbl.Text)
                   help.GoTo_Btm.PerformClick()
                   Assert.Equal(1, Pages(opened, 1).Length)
                   ' The top-level Reports topic opens the plain documentation.html, the second
                   ' page in the list below.
                   tree.SelectedNode = tree.Nodes(3)
                   help.GoTo_Btm.PerformClick()
                   Assert.Equal(2, Pages(opened, 2).Length)
                   ' The search box takes its place on the strip, with the search button clear beside it.
                   Assert.True(help.Search_Txt.Width > 0 AndAlso help.Search_Txt.Control.Right <= help.Search_Btm.Bounds.Left)
                   ' The lower-case "invoice" still finds the topic whose title has "Invoices".
                   help.Search_Txt.Text = "invoice"
                   help.Search_Btm.PerformClick()
                   ' After a search, the tree holds only the matching topics, flattened to the top
                   ' level.
                   Assert.Equal({"Sales Orders and Invoices"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                   tree.SelectedNode = tree.Nodes(0)
                   help.GoTo_Btm.PerformClick()
                   Assert.Equal({GlobalSubs.URL & "/documentation.html#database", GlobalSubs.URL & "/documentation.html", GlobalSubs.URL & "/documentation.html#sales"}, Pages(opened, 3))
                   help.Search_Txt.Text = "payroll"
                   help.Search_Btm.PerformClick()
                   ' With no match, the tree holds a single placeholder node instead of being
                   ' empty.
                   Assert.Equal({"No records found!"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
                   help.Reset_Btm.PerformClick()
                   ' Reset brings back the four top-level topics.
                   Assert.Equal(4, tree.Nodes.Count)
                   ' With the database file gone, Reset comes back with an empty index.
                   IO.File.Move(GlobalSubs.FolderPath & "/ELLEVIO.mdb", GlobalSubs.FolderPath & "/gone.mdb")
                   ' With the file gone, Reset leaves the tree empty.
                   help.Reset_Btm.PerformClick()
                   Assert.Equal(0, tree.Nodes.Count)
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionAndTheLicence()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim version As String = Nothing
                   Dim licence As String = Nothing
                   ' The licence dialog opens from inside the About dialog, so its handler is
                   ' armed there, before the label is clicked.
                   OnDialog(Of About_Frm)(Sub(f)
                                              version = f.Version.Text
                                              OnDialog(Of License_Frm)(Sub(l)
                                                                           licence = l.Text & ": " & l.License_Txt.Text
                                                                           l.Ok_Btm.PerformClick()
                                                                       End Sub)
                                              ' The label has no PerformClick, so its Click is
                                              ' raised through the Click helper.
                                              Click(f.Label2)
                                              f.Ok_Btm.PerformClick()
                                          End Sub)
                   Forms.Main_Frm.AboutToolStripMenuItem.PerformClick()
                   Dim v = Global.ELLEVIO.My.MyProject.Application.Info.Version
                   ' The version shows only Major.Minor.Build; the revision is left off.
                   Assert.Equal("Version " & v.Major & "." & v.Minor & "." & v.Build, version)
                   Assert.Equal("License Agreement: This copy of " & Global.ELLEVIO.My.MyProject.Application.Info.Title & " is licensed to its registered user for use on the computers of that user's company.", licence)
               End Sub)
    End Sub

    '------------------------------------------------------------------------------------------
    ' Helpers

    Private ReadOnly Property Forms As Global.ELLEVIO.My.MyProject.MyForms
        Get
            ' Shares TestProgram's form instances, so Forms.X here is the same window the program
            ' uses.
            Return TestProgram.Forms
        End Get
    End Property

    ''' <summary>
    ''' The maker's site on a free port of 127.0.0.1, GlobalSubs.URL pointed at it: answers its version.txt
    ''' with Body as a plain static file server (python3 -m http.server) does, HTTP/1.0 with the length
    ''' given, then closes the connection; any other page is not found.
    ''' </summary>
    Private Class Site
        Implements IDisposable
        ''' <summary>
        ''' The body is read each time a request arrives, not only once at construction.
        ''' </summary>
        Public Body As String
        ''' <summary>
        ''' Port 0 lets the system choose a free port, read back from LocalEndpoint.
        ''' </summary>
        Private ReadOnly Listener As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)

        Public Sub New(ByVal body As String)
            Me.Body = body
            Listener.Start()
            ' Only the scheme, host and port are set, so the program's paths are appended to this
            ' base.
            GlobalSubs.URL = "http://127.0.0.1:" & CType(Listener.LocalEndpoint, Net.IPEndPoint).Port
            ' The accept completes on a pool thread and calls Answer, which arms the next accept.
            Listener.BeginAcceptTcpClient(AddressOf Answer, Nothing)
        End Sub

        Private Sub Answer(ByVal result As IAsyncResult)
            ' Any failure is swallowed, including the one that follows when Dispose stops the
            ' listener while an accept is pending.
            Try
                Using client = Listener.EndAcceptTcpClient(result), stream = client.GetStream()
                    ' The next accept is armed before this request is served, so a following check
                    ' finds the listener waiting.
                    Listener.BeginAcceptTcpClient(AddressOf Answer, Nothing)
                    Dim reader As New IO.StreamReader(stream)
                    ' The trailing space matches the exact path only, so a longer path that merely
                    ' begins with this one counts as not found.
                    Dim found = reader.ReadLine().StartsWith("GET /uploads/9/1/8/6/91865302/version.txt ")
                    ' The loop skips the headers up to the blank line; VB treats a Nothing at end
                    ' of stream as equal to "", so the loop also stops there.
                    Do While reader.ReadLine() <> ""
                    Loop
                    ' A page that is not found gets an empty body of length 0.
                    Dim bytes = Text.Encoding.UTF8.GetBytes(If(found, Body, ""))
                    ' Content-Length counts the UTF-8 bytes, not the characters of Body.
                    Dim head = Text.Encoding.ASCII.GetBytes(If(found, "HTTP/1.0 200 OK", "HTTP/1.0 404 Not Found") & vbCrLf & "Content-Length: " & bytes.Length & vbCrLf & vbCrLf)
                    stream.Write(head, 0, head.Length)
                    stream.Write(bytes, 0, bytes.Length)
                End Using
            Catch ex As Exception
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' After Stop, no further connection is accepted; the pending accept ends in Answer's
            ' Catch.
            Listener.Stop()
        End Sub
    End Class

    ''' <summary>Sets $BROWSER, which xdg-open runs with the page, to a script that writes the page down; returns its file.</summary>
    Private Function Browser() As String
        ' A new folder on each call keeps earlier tests' pages out of this test's file.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "ellevio-browser-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        ' The script appends its first argument, the URL, as one line, so the line count equals
        ' the number of pages opened.
        IO.File.WriteAllText(dir & "/browser", "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & dir & "/opened.txt""" & vbLf)
        ' The script must be executable before xdg-open can run it; WaitForExit makes sure chmod
        ' has finished first.
        Process.Start(New ProcessStartInfo("chmod", "+x " & dir & "/browser") With {.UseShellExecute = False}).WaitForExit()
        ' The variable is set for the whole test process, so an xdg-open started later inherits
        ' it.
        Environment.SetEnvironmentVariable("BROWSER", dir & "/browser")
        Return dir & "/opened.txt"
    End Function

    ''' <summary>The pages handed to the browser, once count of them have arrived (or after 10 s).</summary>
    Private Function Pages(ByVal opened As String, ByVal count As Integer) As String()
        ' At most 200 polls of 50 ms each, about 10 s, stopping as soon as count lines are
        ' present.
        For i = 1 To 200
            If IO.File.Exists(opened) AndAlso IO.File.ReadAllLines(opened).Length >= count Then Exit For
            Threading.Thread.Sleep(50)
        Next
        ' The extra wait lets a late, unexpected page land too, so an exact comparison of the list
        ' would also catch it.
        Threading.Thread.Sleep(200)
        ' If no page was ever opened, the result is an empty array rather than an error.
        Return If(IO.File.Exists(opened), IO.File.ReadAllLines(opened), New String() {})
    End Function

    ''' <summary>Clicks a control that has no PerformClick, as the mouse does.</summary>
    Private Sub Click(ByVal c As Control)
        ' Calls the protected OnClick, which raises the control's Click event for its handlers.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>Runs act on the next window of type T once it shows (a dialog runs its own message loop, so a timer acts in it).</summary>
    Private Sub OnDialog(Of T As Form)(ByVal act As Action(Of T))
        ' A Windows Forms timer ticks on the UI thread's message loop, including the loop a modal
        ' dialog runs.
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, Sub()
                                    ' Only a visible instance counts, so a hidden or earlier
                                    ' window of the same type is not picked.
                                    Dim f = Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(x) x.Visible)
                                    If f Is Nothing Then Exit Sub
                                    ' The timer is stopped before act runs, so act fires once and
                                    ' a dialog that act opens cannot trigger it again.
                                    ticker.Stop()
                                    ticker.Dispose()
                                    act(f)
                                End Sub
        ticker.Start()
    End Sub
End Class
