Imports ELLEVIO

''' <summary>
''' Sets up the company's fiscal year as a user does on the program started by
''' TestProgram.StartWithDatabase(): ToDo ▸ Initial Setup ▸ Fiscal Year, first month and first
''' year chosen, Save, and Yes to the prompt. The year is then open and the report forms' year
''' lists hold it.
''' </summary>
Public Module TestSetup
    ''' <param name="firstMonth">a month as the panel lists it, "Jan" to "Dec"</param>
    ''' <param name="year">last, this or next year, the years the panel offers</param>
    Public Sub SetUpFiscalYear(ByVal firstMonth As String, ByVal year As Integer)
        ' A fresh start has no opening year yet; GetInitialSettings keeps the last one when the
        ' database has none.
        InitialSettings.OBYear = Nothing
        InitialSettings.OBMth = Nothing
        InitialSettings.OBFirstDay = Nothing
        TestProgram.Forms.Main_Frm.FiscalYear_Tsm.PerformClick()
        Dim c = TestProgram.Forms.Control_Frm
        c.FirstMonth_Cbx.Text = firstMonth
        c.FirstYear_Cbx.SelectedIndex = c.FirstYear_Cbx.FindStringExact(CStr(year))
        UI.Answer(DialogResult.Yes)
        c.SaveFY_Btm.PerformClick()
        UI.Pump()
    End Sub
End Module
