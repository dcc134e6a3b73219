Imports Xunit
Imports ELLEVIO

''' <summary>
''' Tests that drive each document window twice, typing into the grids cell by cell through
''' EntriesTests.TypeCell rather than filling rows directly.
''' </summary>
Public Class GridTests
    ''' <summary>Types the cells of one grid line in turn (column, text, column, text, ...), as a user does.</summary>
    Private Shared Sub Type(ByVal g As DataGridView, ByVal row As Integer, ByVal ParamArray cells() As Object)
        ' cells come in column and text pairs, so (0, "2", 1, "Widget", 2, "10") types three cells
        ' of the given row; an odd count throws at cells(i + 1).
        For i = 0 To cells.Length - 1 Step 2
            EntriesTests.TypeCell(g, cells(i), row, cells(i + 1))
        Next
    End Sub

    ''' <summary>Enter after the last amount: the grid's blank new row becomes the current one.</summary>
    Private Shared Sub Down(ByVal g As DataGridView)
        ' Moving the current cell off the typed line ends the edit of its last cell, so the value
        ' typed there is committed before Validate reads the grid.
        g.CurrentCell = g(3, g.NewRowIndex)
    End Sub

    ''' <summary>Types an account name on the first line of a guided entry grid, then the amount.</summary>
    Private Shared Sub GELine(ByVal g As DataGridView, ByVal account As String, ByVal amount As String)
        ' The account always goes in column 0 and the amount in column 3 of row 0, so each guided
        ' grid gets exactly one line.
        Type(g, 0, 0, account)
        Type(g, 0, 3, amount)
    End Sub

    ''' <summary>
    ''' Validate runs before Save, and Pump then lets the window's queued messages run before the
    ''' test opens the next window.
    ''' </summary>
    Private Shared Sub Save(ByVal validate As ToolStripButton, ByVal save As ToolStripButton)
        validate.PerformClick()
        save.PerformClick()
        UI.Pump()
    End Sub

    ''' <summary>
    ''' Each document window, left open, makes a second document after the first is saved: order,
    ''' invoice, receipt, journal entry and guided entry, their grids typed into each time.
    ''' </summary>
    <Fact>
    Public Sub EachDocumentWindowMakesASecondDocument()
        UI.Run(Sub()
                   EntriesTests.SetUpFY()
                   EntriesTests.CustomerWithInvoices()
                   Dim main = Forms.Main_Frm
                   ' The first round creates each document, and the second round reuses the same
                   ' windows, proving that a window left open after a save starts a clean new
                   ' document.
                   For n = 1 To 2
                       main.SO_Btm.PerformClick()
                       Dim so = Forms.SO_Frm
                       so.New_Btm.PerformClick()
                       so.OrderNo_Txt.Text = "O-" & n
                       so.Customer_Cbx.SelectedItem = "Acme"
                       ' Quantity 2 at price 10 gives the line total 20 checked at the end; the
                       ' invoice's 1 at 5 gives 5.
                       Type(so.DG_Entry, 0, 0, "2", 1, "Widget", 2, "10")
                       Down(so.DG_Entry)
                       Save(so.Validate_Btm, so.Save_Btm)

                       main.SI_Btm.PerformClick()
                       Dim si = Forms.SI_Frm
                       si.New_Btm.PerformClick()
                       si.InvoiceNo_Txt.Text = "I-" & n
                       si.Customer_Cbx.SelectedItem = "Acme"
                       Type(si.DG_Entry, 0, 0, "1", 1, "Gadget", 2, "5")
                       Down(si.DG_Entry)
                       Save(si.Validate_Btm, si.Save_Btm)

                       main.Receipt_Btm.PerformClick()
                       Dim rc = Forms.RC_Frm
                       rc.New_Btm.PerformClick()
                       rc.Amount_Txt.Text = "50"
                       rc.Customer_Cbx.SelectedItem = "Acme"
                       ' Pumping first lets the customer selection take effect before AutoApply
                       ' uses it.
                       UI.Pump()
                       rc.AutoApply_Btm.PerformClick()
                       Save(rc.Validate_Btm, rc.Save_Btm)

                       main.JE_Btm.PerformClick()
                       Dim je = Forms.JE_Frm
                       je.New_Btm.PerformClick()
                       je.TransDesc_Txt.Text = "Rent"
                       EntriesTests.Line(je.DG_Entry, 0, "Rent", "Dr", "100")
                       EntriesTests.Line(je.DG_Entry, 1, "Bank", "Cr", "100")
                       Down(je.DG_Entry)
                       Save(je.Validate_Btm, je.Save_Btm)

                       main.GE_Btm.PerformClick()
                       Dim ge = Forms.GE_Frm
                       ge.New_Btm.PerformClick()
                       ge.TransactionType_Cbx.SelectedItem = "Vendor Invoice"
                       ge.InvoiceNo_Txt.Text = "V-" & n
                       GELine(ge.Dr_Entry, "Rent", "100")
                       GELine(ge.Cr_Entry, "Suppliers", "100")
                       Down(ge.Dr_Entry)
                       Down(ge.Cr_Entry)
                       Save(ge.Validate_Btm, ge.Save_Btm)
                   Next
                   ' Trans_IDs read "<year>-<type>-<number>"; SI reaches 4 because the setup's
                   ' invoices are numbered ahead of the two typed here.
                   Dim y = Today.Year & "-"
                   ' Grouping by Type and ordering by it puts the types alphabetically: GE, JE,
                   ' RC, SI, SO.
                   Assert.Equal(String.Join(",", {y & "GE-2", y & "JE-2", y & "RC-2", y & "SI-4", y & "SO-2"}), EntriesTests.Rows("select max(Trans_ID) from Transactions group by Type order by Type"))
                   ' Each round adds one row per detail table and one guided debit of 100, so
                   ' every value appears twice; the union keeps order orders, then invoices, then
                   ' GL.
                   Assert.Equal("Widget 20,Widget 20,Gadget 5,Gadget 5,6000001 100,6000001 100", EntriesTests.Rows("select Item_Desc || ' ' || Item_Total from SO_Details union all select Item_Desc || ' ' || Item_Total from SI_Details union all select Acc_ID || ' ' || Debit from GL where Trans_ID like '%GE%' and Debit > 0"))
                   Assert.DoesNotContain(UI.Messages, Function(m) m.Contains("error"))
               End Sub)
    End Sub
End Class
