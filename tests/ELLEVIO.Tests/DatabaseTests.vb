Imports Xunit
Imports ELLEVIO

Public Class DatabaseTests
    <Fact>
    Public Sub CalculateBalanceRebuildsRunningBalancesAndFlagsTheNextYear()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   ' Running balances add each period to the one before: OB 100, Period1 100 + 20
                   ' = 120, Period2 120 - 5 = 115. Period12 stays 115 since no later period moves.
                   TestProgram.Execute("INSERT INTO Movements (Acc_ID, FiscalYear, OB, Period1, Period2) VALUES (?, ?, ?, ?, ?)", "1000000", "2026", "100", "20", "-5")
                   ' The following year carries balances forward (OB_CF 'Y'), so the recalculation
                   ' is expected to turn its OB_Refresh from 'N' to 'Y'.
                   TestProgram.Execute("INSERT INTO FiscalYears (FY, Status, OB_CF, OB_Refresh) VALUES (?, ?, ?, ?)", "2027", "Unlocked", "Y", "N")
                   GlobalSubs.CalculateBalance("2026", "1000000")
                   ' The four unioned reads come back in this order only because Balances holds a
                   ' single row.
                   Assert.Equal(New Object() {100D, 120D, 115D, 115D}, TestProgram.Query("select OB from Balances union all select Period1 from Balances union all select Period2 from Balances union all select Period12 from Balances").ToArray())
                   Assert.Equal("Y", TestProgram.Query("select OB_Refresh from FiscalYears where FY='2027'")(0))

                   ' A second run edits the account's row in place rather than adding one.
                   TestProgram.Execute("UPDATE Movements SET Period1 = ? WHERE Acc_ID = ?", "30", "1000000")
                   ' With Period1 now 30, the running Period1 becomes 100 + 30 = 130.
                   GlobalSubs.CalculateBalance("2026", "1000000")
                   Assert.Equal(New Object() {130D}, TestProgram.Query("select Period1 from Balances where Acc_ID='1000000'").ToArray())

                   ' A next year whose carry-forward flag is empty is not marked for a refresh.
                   TestProgram.Execute("INSERT INTO FiscalYears (FY, Status, OB_Refresh) VALUES (?, ?, ?)", "2028", "Unlocked", "N")
                   GlobalSubs.CalculateBalance("2027", "1000000")
                   Assert.Equal("N", TestProgram.Query("select OB_Refresh from FiscalYears where FY='2028'")(0))
               End Sub)
    End Sub
End Class
