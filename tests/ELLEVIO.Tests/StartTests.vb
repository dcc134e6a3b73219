Imports Xunit
Imports ELLEVIO

''' <summary>
''' Covers the two start paths: a first start with no database configured, and a start on a
''' configured database.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormOpensHomePageAndOffersDatabaseConfiguration()
        UI.Run(Sub()
                   TestProgram.CloseAll()
                   GlobalSubs.LocalFolderPath = IO.Path.Combine(IO.Path.GetTempPath(), "ellevio-start-" & Guid.NewGuid().ToString("N"))
                   ' A new, nonexistent local folder and no FolderPath leave the program
                   ' unconfigured. The queued Yes answers the first box, the welcome message,
                   ' after which the database configuration panel is shown.
                   GlobalSubs.FolderPath = Nothing
                   UI.Answer(DialogResult.Yes)
                   Dim main = Forms.Main_Frm
                   main.Show()
                   UI.Pump()
                   Assert.True(main.Visible)
                   Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is MainC_Frm)
                   ' The Home page is laid out with a non-empty client area.
                   Assert.False(Forms.MainC_Frm.ClientSize.IsEmpty)
                   Assert.Contains(UI.Messages, Function(m) m.StartsWith("Welcome!"))
                   Assert.True(Forms.Control_Frm.Visible)
                   Assert.True(Forms.Control_Frm.DBConfig_Pnl.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub StartOnAConfiguredDatabaseReadsItsSettings()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Assert.True(GlobalSubs.DBConnected)
                   ' At start, the current user gets as many Settings rows as the Default user
                   ' has.
                   Assert.Equal(TestProgram.Query("select count(*) from Settings where UserName='Default'")(0), TestProgram.Query("select count(*) from Settings where UserName='" & GlobalSubs.Username & "'")(0))
                   TestProgram.CloseAll()
                   Forms.Main_Frm.Show()
                   ' After a restart, the report number alignment is read back as "Right".
                   Assert.Equal("Right", Settings.ReportNumAlignment)
               End Sub)
    End Sub
End Class
