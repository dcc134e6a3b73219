Imports Xunit
Imports ELLEVIO

Public Class StartTests
    <Fact>
    Public Sub MainFormOpensHomePageAndOffersDatabaseConfiguration()
        UI.Run(Sub()
                   GlobalSubs.LocalFolderPath = IO.Path.Combine(IO.Path.GetTempPath(), "ellevio-start-" & Guid.NewGuid().ToString("N"))
                   UI.Answer(DialogResult.Yes)
                   Dim main = Global.ELLEVIO.My.MyProject.Forms.Main_Frm
                   main.Show()
                   UI.Pump()
                   Assert.True(main.Visible)
                   Assert.Contains(main.MdiChildren, Function(f) TypeOf f Is MainC_Frm)
                   Assert.Contains(UI.Messages, Function(m) m.StartsWith("Welcome!"))
                   Assert.True(Global.ELLEVIO.My.MyProject.Forms.Control_Frm.Visible)
                   Assert.True(Global.ELLEVIO.My.MyProject.Forms.Control_Frm.DBConfig_Pnl.Visible)
               End Sub)
    End Sub
End Class
