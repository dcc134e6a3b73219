Imports Xunit
Imports ELLEVIO

''' <summary>
''' Each test drives the program through its forms' default instances on the UI thread, mostly
''' starting from TestProgram.StartWithDatabase, and checks outcomes by querying the database file
''' directly, so a result counts only once it has reached the database.
''' </summary>
Public Class SetupTests
    ''' <summary>Answers the next folder or file dialog with OK, as a user who picks the preset path.</summary>
    Friend Shared Sub AnswerNextDialog()
        ' A 50 ms timer polls the open forms on the calling thread. It must be armed before the
        ' action that shows the dialog, because ShowDialog blocks that action until a tick answers
        ' it. The timer stops on the first tick that finds a matching form.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   ' Message boxes are left to UI's own ticker, so the two pollers
                                   ' never both answer the same box.
                                   If f.Modal AndAlso f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" Then
                                       t.Stop()
                                       ' Clicking the accept button runs the dialog's own OK
                                       ' handling before it closes. A dialog without one is closed
                                       ' with OK directly.
                                       If f.AcceptButton IsNot Nothing Then f.AcceptButton.PerformClick() Else f.DialogResult = DialogResult.OK
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Private Shared Function NewFolder() As String
        ' The GUID in "N" format gives 32 hex digits without hyphens, so every call yields a new,
        ' empty folder that no other test shares.
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), "ellevio-setup-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    ''' <summary>Writes movements of one account as the postings would, then its balances.</summary>
    Private Shared Sub Post(ByVal year As Integer, ByVal accId As String, ByVal period3 As Decimal)
        ' Execute binds every parameter as text, so the year and amount are passed as strings. OB
        ' is 0, so only Period3 carries the posted amount before the balances for that year and
        ' account are recalculated.
        TestProgram.Execute("insert into Movements (Acc_ID, FiscalYear, OB, Period3) values (?, ?, 0, ?)", accId, CStr(year), CStr(period3))
        GlobalSubs.CalculateBalance(CStr(year), accId)
    End Sub

    ''' <summary>
    ''' Checks the Home page at start, then the exit prompt: No keeps the window open, and Yes from
    ''' the Exit menu item closes it.
    ''' </summary>
    <Fact>
    Public Sub StartShowsHomeAndAsksBeforeExit()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim main = Forms.Main_Frm
                   ' The Home page is the active MDI child, and Back is disabled because there is
                   ' nothing to step back from.
                   Assert.Same(Forms.MainC_Frm, main.ActiveMdiChild)
                   Assert.False(main.Back_Btm.Enabled)
                   ' Exactly one process carries the current process's name after the start.
                   Assert.Equal(1, Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length)
                   ' The answer is queued before Close. UI's ticker answers the prompt during
                   ' Pump, and No cancels the close.
                   UI.Answer(DialogResult.No)
                   main.Close()
                   UI.Pump()
                   Assert.True(main.Visible)
                   ' Messages keeps texts in the order the boxes appeared, so Last is the exit
                   ' prompt.
                   Assert.Equal("Are you sure that you want to exit?", UI.Messages.Last())
                   UI.Answer(DialogResult.Yes)
                   main.Exit_Tsm.PerformClick()
                   UI.Pump()
                   ' Either outcome of a completed exit is accepted: the form is disposed or it is
                   ' hidden.
                   Assert.True(main.IsDisposed OrElse Not main.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub SecondStartIsHandedToTheFirst()
        Dim dir = IO.Path.GetDirectoryName(GetType(Main_Frm).Assembly.Location)
        ' With UseShellExecute off, "mono" is started directly and runs ELLEVIO.exe relative to
        ' the working directory, which is the folder holding the program's assembly.
        Dim start = Function() Process.Start(New ProcessStartInfo("mono", "ELLEVIO.exe") With {.WorkingDirectory = dir, .UseShellExecute = False})
        Dim first = start()
        Try
            ' The first instance gets five seconds to come up before the second is started.
            Threading.Thread.Sleep(5000)
            Dim second = start()
            ' WaitForExit returns False if the second instance is still running after 20 seconds,
            ' which fails the test. The first instance must still be running.
            Assert.True(second.WaitForExit(20000))
            Assert.False(first.HasExited)
        Finally
            ' The first instance is killed in every outcome, so no program process outlives the
            ' test.
            If Not first.HasExited Then first.Kill()
        End Try
    End Sub

    <Fact>
    Public Sub DatabaseConfigurationMovesTheDatabase()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Forms.Main_Frm.InitialSetup_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   Assert.True(c.DBConfig_Pnl.Visible)
                   Assert.Equal("Connected", c.DBConnStatus_Lbl.Text)
                   ' The indicator label is not public, so it is fetched by reflection and its
                   ' BackColor is read late-bound. Lime accompanies the "Connected" status.
                   Assert.Equal(Drawing.Color.Lime, CallByName(GetType(Control_Frm).GetProperty("DBConnIndicator_Lbl", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(c), "BackColor", CallType.Get))
                   Assert.True(c.DBLocal_Rbt.Checked)
                   ' Save stays disabled until Edit is confirmed.
                   Assert.False(c.DBConfigSave_Btm.Enabled)
                   ' No to the warning keeps the panel locked.
                   UI.Answer(DialogResult.No)
                   ' Edit first shows a warning box. The queued No leaves the radio buttons
                   ' disabled.
                   c.DBConfigEdit_Btm.PerformClick()
                   Assert.False(c.DBNetwork_Rbt.Enabled)
                   ' Network folder, then Cancel: the local folder is shown again.
                   Dim other = NewFolder()
                   UI.Answer(DialogResult.Yes)
                   c.DBConfigEdit_Btm.PerformClick()
                   ' Checking the network option opens the folder browser. The browser is preset
                   ' to the new folder, and the dialog answerer armed below accepts it, so the
                   ' text box shows that path.
                   c.FolderBrowserDialog1.SelectedPath = other
                   AnswerNextDialog()
                   c.DBNetwork_Rbt.Checked = True
                   Assert.Equal(other, c.DBFolder_Txt.Text)
                   ' Cancel drops the unsaved choice and shows the local setting again.
                   c.DBConfigCancel_Btm.PerformClick()
                   Assert.True(c.DBLocal_Rbt.Checked)
                   Assert.False(c.DBConfigSave_Btm.Enabled)
                   ' Network folder saved: the database moves there.
                   Dim local = GlobalSubs.FolderPath
                   UI.Answer(DialogResult.Yes)
                   c.DBConfigEdit_Btm.PerformClick()
                   ' No path is preset this time. The browser is expected to still offer the new
                   ' folder, as the ConnString check below asserts.
                   AnswerNextDialog()
                   c.DBNetwork_Rbt.Checked = True
                   c.DBConfigSave_Btm.PerformClick()
                   ' The first line of ConnString.txt in LocalFolderPath holds the chosen folder.
                   ' The database file is expected under that folder's ETARDB subfolder and gone
                   ' from the old FolderPath.
                   Assert.Equal(other, IO.File.ReadAllLines(GlobalSubs.LocalFolderPath & "/ConnString.txt")(0))
                   Assert.True(IO.File.Exists(other & "/ETARDB/ELLEVIO.mdb"))
                   Assert.False(IO.File.Exists(local & "/ELLEVIO.mdb"))
                   Assert.Equal("Connected", c.DBConnStatus_Lbl.Text)
                   ' Back to the local folder.
                   UI.Answer(DialogResult.Yes)
                   c.DBConfigEdit_Btm.PerformClick()
                   ' Switching back to local opens no dialog, so no answerer is armed.
                   c.DBLocal_Rbt.Checked = True
                   c.DBConfigSave_Btm.PerformClick()
                   Assert.True(IO.File.Exists(local & "/ELLEVIO.mdb"))
                   Assert.Equal(local, GlobalSubs.FolderPath)
                   Assert.Equal("Connected", c.DBConnStatus_Lbl.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks the company panel: the tax-rate key filter, the refusal to save without a name, the
    ''' saved fields, and the window title after a restart.
    ''' </summary>
    <Fact>
    Public Sub CompanyInformationNamesTheWindow()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Forms.Main_Frm.InitialSetup_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   c.CompanyInfo_Btm.PerformClick()
                   ' A rate below one is typed key by key.
                   UI.TypeKeys(c, c.TaxRate_Txt, "TaxRate_Txt_KeyPress", "0.05")
                   Assert.Equal("0.05", c.TaxRate_Txt.Text)
                   ' Without a name nothing is saved.
                   c.TaxRate_Txt.Text = "7.5"
                   c.CompanySave_Btm.PerformClick()
                   Assert.StartsWith("Company Name is a required field", UI.Messages.Last())
                   ' CompanySet is converted to Boolean and boxed so it compares with the
                   ' single-element array. It is still False after the refused save.
                   Assert.Equal(Of Object)({False}, TestProgram.Query("select CompanySet from InitialSettings").Select(Function(v) CBool(v)).Cast(Of Object).ToArray())
                   c.CompanyName_Txt.Text = "Acme Trading"
                   c.CompanyCity_Txt.Text = "Springfield"
                   c.CompanySave_Btm.PerformClick()
                   ' A successful save disables Save again.
                   Assert.False(c.CompanySave_Btm.Enabled)
                   Assert.Equal(Of Object)({"Acme Trading"}, TestProgram.Query("select CompanyName from InitialSettings").ToArray())
                   ' CDec converts whatever numeric type the field returns, so the comparison is
                   ' against the decimal 7.5.
                   Assert.Equal(7.5D, CDec(TestProgram.Query("select TaxRate from InitialSettings")(0)))
                   Assert.Equal(Of Object)({"Springfield"}, TestProgram.Query("select CompanyCity from InitialSettings").ToArray())
                   ' Closing every window and showing Main_Frm again rereads the settings as a new
                   ' start would. The title is expected as the company name followed by " -
                   ' ELLEVIO".
                   TestProgram.CloseAll()
                   Forms.Main_Frm.Show()
                   UI.Pump()
                   Assert.Equal("Acme Trading - ELLEVIO", Forms.Main_Frm.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub FiscalYearSettingsOpenTheYear()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   ' The year is taken from today because the panel offers only last, this and
                   ' next year.
                   Dim y = Date.Today.Year
                   Forms.Main_Frm.MonthlyResults_Btm.PerformClick()
                   ' With no fiscal year yet, the year list holds only the setup entry.
                   Assert.Equal(Of Object)({"...Setup..."}, Forms.FinancialStatements_Frm.FiscalYear_Cbx.Items.Cast(Of Object).ToArray())
                   ' No to the prompt saves nothing.
                   Forms.Main_Frm.FiscalYear_Tsm.PerformClick()
                   ' The answer is queued after the panel opens, so it meets Save's prompt. No
                   ' leaves FiscalYears empty.
                   UI.Answer(DialogResult.No)
                   Forms.Control_Frm.SaveFY_Btm.PerformClick()
                   Assert.Empty(TestProgram.Query("select FY from FiscalYears"))
                   ' With "Apr" as first month, the periods run Apr through Dec and then Jan
                   ' through Mar. The year y therefore spans April 1 of y to March 31 of y+1.
                   TestSetup.SetUpFiscalYear("Apr", y)
                   Assert.Equal(CObj(CStr(y)), TestProgram.Query("select OBYear from InitialSettings")(0))
                   Assert.Equal(Of Object)({"Apr", "May", "Jun", "Jul", "Aug", "Sep", "Oct", "Nov", "Dec", "Jan", "Feb", "Mar"}, TestProgram.Query("select Mth from TimePeriod order by Index").ToArray())
                   Assert.Equal(Of Object)({"Unlocked"}, TestProgram.Query("select Status from FiscalYears where FY='" & y & "'").ToArray())
                   Assert.Equal(New Date(y, 4, 1), CDate(TestProgram.Query("select FirstDayinFY from FiscalYears")(0)))
                   Assert.Equal(New Date(y + 1, 3, 31), CDate(TestProgram.Query("select LastDayinFY from FiscalYears")(0)))
                   ' Opening the year creates Balances rows only for accounts 3010000 and 3010001.
                   Assert.Equal(Of Object)({"3010000", "3010001"}, TestProgram.Query("select Acc_ID from Balances where FiscalYear='" & y & "' order by Acc_ID").ToArray())
                   Assert.False(Forms.Control_Frm.SaveFY_Btm.Enabled)
                   ' Items are compared as strings, whatever type the combo box holds.
                   Assert.Contains(CObj(CStr(y)), Forms.FinancialStatements_Frm.FiscalYear_Cbx.Items.Cast(Of Object).Select(Function(v) CObj(CStr(v))))
               End Sub)
    End Sub

    <Fact>
    Public Sub FiscalYearsActivateLockAndCarryForward()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   ' Last year is used, so the following year is one the activation list can
                   ' offer.
                   Dim y = Date.Today.Year - 1
                   TestSetup.SetUpFiscalYear("Jan", y)
                   Post(y, "1000001", 100D)
                   Post(y, "5000000", -100D)
                   ' After the carry-forward below, 1000001 is expected to open at 100, 5000000
                   ' and 3010001 at 0, and 3010000 at -100.
                   Post(y, "3010001", -100D)
                   ' Control_Frm is closed so that Tools opens it anew, on the fiscal-year panel.
                   Forms.Control_Frm.Close()
                   Forms.Main_Frm.Tools_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   Assert.True(c.FiscalYear_Pnl.Visible)
                   ' Activation of the next year.
                   c.FYActivation_Cbx.Text = CStr(y + 1)
                   c.FYActivation_Btm.PerformClick()
                   Assert.Equal(Of Object)({CStr(y), CStr(y + 1)}, TestProgram.Query("select FY from FiscalYears order by FY").ToArray())
                   Assert.Equal(Of Object)({"3010000", "3010001"}, TestProgram.Query("select Acc_ID from Balances where FiscalYear='" & (y + 1) & "' order by Acc_ID").ToArray())
                   ' Lock the first year: a journal entry dated in it is refused.
                   Dim row = c.FYStatus_Dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(y)).Index
                   c.FYStatus_Dgv.CurrentCell = c.FYStatus_Dgv(4, row)
                   UI.Answer(DialogResult.Yes)
                   ' CellClick cannot be raised from outside, so the non-public handler is invoked
                   ' by reflection. CurrentCell is set first to match a real click.
                   c.GetType().GetMethod("FYStatus_Dgv_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {c.FYStatus_Dgv, New DataGridViewCellEventArgs(4, row)})
                   Assert.Equal(Of Object)({"Locked"}, TestProgram.Query("select Status from FiscalYears where FY='" & y & "'").ToArray())
                   Forms.Main_Frm.JE_Btm.PerformClick()
                   Forms.JE_Frm.New_Btm.PerformClick()
                   Forms.JE_Frm.TransDate_Dtp.Value = New Date(y, 5, 10)
                   Forms.JE_Frm.Validate_Btm.PerformClick()
                   ' Contains is used rather than Last, since other boxes may follow the lock
                   ' message.
                   Assert.Contains(UI.Messages, Function(m) m.StartsWith("No Transactions can be made to a locked Fiscal Year!"))
                   ' Unlock it again.
                   Forms.Main_Frm.Tools_Smn.PerformClick()
                   c = Forms.Control_Frm
                   ' The grid is reloaded when the panel reopens, so the row is looked up again.
                   row = c.FYStatus_Dgv.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(0).Value) = CStr(y)).Index
                   c.FYStatus_Dgv.CurrentCell = c.FYStatus_Dgv(4, row)
                   UI.Answer(DialogResult.Yes)
                   c.GetType().GetMethod("FYStatus_Dgv_CellClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {c.FYStatus_Dgv, New DataGridViewCellEventArgs(4, row)})
                   Assert.Equal(Of Object)({"Unlocked"}, TestProgram.Query("select Status from FiscalYears where FY='" & y & "'").ToArray())
                   ' Year-end close into the next year.
                   c.FYClosing_Cbx.Text = CStr(y + 1)
                   ' Yes confirms the year-end close into y+1.
                   UI.Answer(DialogResult.Yes)
                   c.FYClose_Btm.PerformClick()
                   Assert.Equal("Balances carry forward completed successfully!", UI.Messages.Last())
                   ' Reads the opening balance of one account in y+1 from its first Movements row.
                   Dim ob = Function(acc As String) CDec(TestProgram.Query("select OB from Movements where FiscalYear='" & (y + 1) & "' and Acc_ID='" & acc & "'")(0))
                   Assert.Equal(100D, ob("1000001"))
                   Assert.Equal(0D, ob("5000000"))
                   Assert.Equal(0D, ob("3010001"))
                   Assert.Equal(-100D, ob("3010000"))
                   ' OB_CF on y+1 is set to "Y" once the carry-forward is done.
                   Assert.Equal(Of Object)({"Y"}, TestProgram.Query("select OB_CF from FiscalYears where FY='" & (y + 1) & "'").ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub BackupAndRestoreTheDatabaseFile()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim db = GlobalSubs.FolderPath & "/ELLEVIO.mdb"
                   Forms.Main_Frm.Tools_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   c.BackupRestore_Btm.PerformClick()
                   Assert.True(c.BackupRestore_Pnl.Visible)
                   Dim folder = NewFolder()
                   ' The folder browser is preset to a new folder, and the armed answerer accepts
                   ' it.
                   c.FolderBrowserDialog1.SelectedPath = folder
                   AnswerNextDialog()
                   c.BrowseBackup_Btm.PerformClick()
                   c.Backup_Btm.PerformClick()
                   ' The name is built from integers without zero padding; for example, month 3
                   ' and day 7 give "ELLEVIO - 3-7-" followed by the year and ".mdb".
                   Dim backup = folder & "/ELLEVIO - " & Today.Month & "-" & Today.Day & "-" & Today.Year & ".mdb"
                   ' The backup must match the live database byte for byte.
                   Assert.Equal(IO.File.ReadAllBytes(db), IO.File.ReadAllBytes(backup))
                   ' A change after the backup is undone by the restore; No cancels it.
                   TestSetup.SetUpFiscalYear("Jan", Today.Year)
                   ' SetUpFiscalYear leaves Control_Frm on its fiscal panel, so it is closed and
                   ' reopened through Tools.
                   Forms.Control_Frm.Close()
                   Forms.Main_Frm.Tools_Smn.PerformClick()
                   c = Forms.Control_Frm
                   c.BackupRestore_Btm.PerformClick()
                   ' The file dialog is preset to the backup and accepted by the armed answerer.
                   c.OpenFileDialog1.FileName = backup
                   AnswerNextDialog()
                   c.BrowseRestore_Btm.PerformClick()
                   Assert.Equal(backup, c.RestoreFile_Txt.Text)
                   UI.Answer(DialogResult.No)
                   c.Restore_Btm.PerformClick()
                   Assert.Equal("Restore function cancelled", UI.Messages.Last())
                   ' After the cancelled restore, the fiscal year set up after the backup is still
                   ' present.
                   Assert.NotEmpty(TestProgram.Query("select FY from FiscalYears"))
                   UI.Answer(DialogResult.Yes)
                   c.Restore_Btm.PerformClick()
                   Assert.Equal("Data restore completed successfully!", UI.Messages.Last())
                   ' After the restore, FiscalYears is empty again, as it was in the backup.
                   Assert.Empty(TestProgram.Query("select FY from FiscalYears"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Checks that each options page writes the current user's preferences, that they are read back
    ''' on the next start, and that the Default user's rows are untouched.
    ''' </summary>
    <Fact>
    Public Sub PreferencesAreKeptForTheNextStart()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Forms.Main_Frm.OptionsToolStripMenuItem.PerformClick()
                   Dim c = Forms.Control_Frm
                   Assert.True(c.OptionsEntries_Pnl.Visible)
                   c.ShowInfo_Chx.Checked = False
                   c.AutoOrderNo_Chx.Checked = False
                   c.OptionsReports_Btm.PerformClick()
                   c.ExcludeZeros_Chx.Checked = True
                   c.Decimals_Cbx.Text = "3"
                   ' A preference with no row of its own is saved with the type of the Default row.
                   TestProgram.Execute("DELETE FROM Settings WHERE UserName = ? AND Name = 'ExpandLevel'", GlobalSubs.Username)
                   c.ExpandLevel_Cbx.Text = "2"
                   c.OptionsOther_Btm.PerformClick()
                   c.Statusbar_Chx.Checked = False
                   ' The status bar hides as soon as the box is cleared, before any restart.
                   Assert.False(Forms.Main_Frm.StatusStrip.Visible)
                   c.ChartType_Cbx.SelectedIndex = 0
                   ' The chart type's text is captured because its list entries are not fixed
                   ' here.
                   Dim chart = c.ChartType_Cbx.Text
                   ' A restart makes Settings reread the database, so the asserts below see stored
                   ' values, not form state.
                   TestProgram.CloseAll()
                   Forms.Main_Frm.Show()
                   UI.Pump()
                   Assert.False(Forms.Main_Frm.StatusStrip.Visible)
                   Assert.False(Settings.ShowInfo)
                   Assert.False(Settings.AutoOrderNo)
                   Assert.True(Settings.ExcludeZeros)
                   Assert.Equal(3, Settings.Decimals)
                   Assert.Equal(2, Settings.ExpandLevel)
                   Assert.Equal(chart, Settings.ChartType)
                   Forms.Main_Frm.OptionsToolStripMenuItem.PerformClick()
                   Assert.False(Forms.Control_Frm.Statusbar_Chx.Checked)
                   Assert.Equal("2", Forms.Control_Frm.ExpandLevel_Cbx.Text)
                   ' The Default user's rows stay as they were.
                   Assert.Equal(Of Object)({2}, TestProgram.Query("select TInteger from Settings where UserName='Default' and Name='Decimals'").Select(Function(v) CObj(CInt(v))).ToArray())
                   ' The value is compared as a string, whatever type the TInteger field returns.
                   Assert.Equal(Of Object)({"2"}, TestProgram.Query("select TInteger from Settings where UserName='" & GlobalSubs.Username & "' and Name='ExpandLevel'").Select(Function(v) CObj(CStr(v))).ToArray())
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowsAreSteppedClosedAndToggled()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim main = Forms.Main_Frm
                   main.Tools_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   Assert.True(c.Tools_Pnl.Visible)
                   ' Back steps from Tools to the first panel, then closes the window.
                   main.Back_Btm.PerformClick()
                   Assert.True(c.First_Pnl.Visible)
                   main.Back_Btm.PerformClick()
                   UI.Pump()
                   Assert.DoesNotContain(main.MdiChildren, Function(f) TypeOf f Is Control_Frm)
                   ' Two windows open; the drop-down lists them, Home goes back to the Home page.
                   main.OptionsToolStripMenuItem.PerformClick()
                   main.MonthlyResults_Btm.PerformClick()
                   UI.Pump()
                   ' Clicking the drop-down fills it with one item per open window, named after
                   ' the form.
                   main.OpenedForms_Btm.PerformClick()
                   Dim listed = main.OpenedForms_Btm.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Name).ToList()
                   Assert.Contains("Control_Frm", listed)
                   Assert.Contains("FinancialStatements_Frm", listed)
                   main.Home_Btm.PerformClick()
                   UI.Pump()
                   Assert.Same(Forms.MainC_Frm, main.ActiveMdiChild)
                   ' Clicking a listed item activates that window.
                   main.OpenedForms_Btm.DropDownItems.Cast(Of ToolStripItem).First(Function(i) i.Name = "Control_Frm").PerformClick()
                   UI.Pump()
                   Assert.Same(Forms.Control_Frm, main.ActiveMdiChild)
                   ' Close shuts the active window only.
                   Forms.FinancialStatements_Frm.Activate()
                   UI.Pump()
                   ' Close shuts only the active window, leaving Home and Control_Frm.
                   main.Close_Btm.PerformClick()
                   UI.Pump()
                   Assert.Equal(2, main.MdiChildren.Length)
                   ' Close All keeps only the Home page.
                   main.MonthlyResults_Btm.PerformClick()
                   main.CloseAllToolStripMenuItem.PerformClick()
                   UI.Pump()
                   ' Close All leaves only the Home page.
                   Assert.Equal({"MainC_Frm"}, main.MdiChildren.Select(Function(f) f.Name).ToArray())
                   ' Toolbar and status bar toggles.
                   main.ToolBarToolStripMenuItem.Checked = False
                   Assert.False(main.Main_Tsp.Visible)
                   main.ToolBarToolStripMenuItem.Checked = True
                   Assert.True(main.Main_Tsp.Visible)
                   ' Each click flips the status bar item, and the bar follows it whatever its
                   ' starting state.
                   main.StatusBarToolStripMenuItem.PerformClick()
                   Assert.Equal(main.StatusBarToolStripMenuItem.Checked, main.StatusStrip.Visible)
                   main.StatusBarToolStripMenuItem.PerformClick()
                   Assert.Equal(main.StatusBarToolStripMenuItem.Checked, main.StatusStrip.Visible)
               End Sub)
    End Sub

    ''' <summary>
    ''' Menu items for Control_Frm sections switch the existing window to the chosen panel, even
    ''' when it is showing another section or Home is active.
    ''' </summary>
    <Fact>
    Public Sub ControlMenuItemsOpenTheirSectionFromAnotherSection()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim main = Forms.Main_Frm
                   main.InitialSetup_Smn.PerformClick()
                   main.Tools_Smn.PerformClick()
                   Assert.True(Forms.Control_Frm.Tools_Pnl.Visible)
                   main.OptionsToolStripMenuItem.PerformClick()
                   Assert.True(Forms.Control_Frm.OptionsEntries_Pnl.Visible)
                   Forms.MainC_Frm.Activate()
                   UI.Pump()
                   main.InitialSetup_Smn.PerformClick()
                   Assert.True(Forms.Control_Frm.DBConfig_Pnl.Visible)
                   main.NewAccount_Tsm.PerformClick()
                   Forms.Control_Frm.Account_Txt.Text = "Van"
                   ' The account being entered is kept.
                   main.NewCustomer_Tsm.PerformClick()
                   Assert.True(Forms.Control_Frm.COA_Pnl.Visible)
                   Assert.Equal("Van", Forms.Control_Frm.Account_Txt.Text)
               End Sub)
    End Sub
End Class
