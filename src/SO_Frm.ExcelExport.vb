' Fills a sales order spreadsheet from this form's controls. The template is opened read-only, in
' the running Excel instance if there is one or else in a new one. The code then writes the
' company, customer and order header cells, the grid's item lines from sheet row 18 on, and the
' totals and footer placed below the last item. Excel is then shown to the user, and a copy may be
' saved to the sales order folder. The Excel instance and workbook live in the form-level fields
' ExcelApplication and ExcelWorkbook, so a later export can reuse the same instance.
Imports Microsoft.Office.Interop
Imports ELLEVIO.GlobalSubs
Imports ELLEVIO.ExcelSubs
Imports System.Data.OleDb
Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

    Private Sub ExportToExcel_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        ' Any failure jumps to Finish, which shows the error; a workbook opened before the
        ' failure is then closed if Excel is still hidden.
        On Error GoTo Finish
        ' After the loop, i keeps its last value, which equals DG_Entry.RowCount. If the grid has
        ' no rows, i stays 0 and the fixed footer layout is used.
        Dim i, RowNo As Integer
        ' Stays Nothing until a workbook is opened, so the error handler can tell whether there is
        ' a book to close.
        Dim OpenedBook As Object = Nothing
        Dim StartTime As DateTime = DateTime.Now
        Dim TemplateFullName As String = LocalFolderPath & "\Sales Order Template.xls"
        ' The file is named after the transaction ID. It is used only when Settings.SaveInSOFolder
        ' is True.
        Dim SOSavePath As String = Settings.SOFolder & "\Order - " & TransID_Txt.Text & ".xls"
        ' If the template file is missing, only a message is shown.
        If My.Computer.FileSystem.FileExists(TemplateFullName) Then
            ' If the tracked Excel process is still running, its application object is reused.
            ' Otherwise a new Excel application is created.
            CheckExcelProccess()
            If ExcelProcess.HasExited = False Then
                ' The third argument is ReadOnly, so the template file itself is never
                ' overwritten. Any save goes to SOSavePath through SaveAs.
                ExcelWorkbook = ExcelApplication.Workbooks.Open(TemplateFullName, , True)
            Else
                ExcelApplication = New Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Open(TemplateFullName, , True)
            End If
            ' Keeps a reference to this book, so the error handler closes only this book and not
            ' others open in a reused instance.
            OpenedBook = ExcelWorkbook
            ' Company details go to column A in rows 3 to 7, and customer details to column B in
            ' rows 9 to 12.
            ExcelWorkbook.Worksheets(1).cells(3, 1).value = InitialSettings.CompanyName
            ExcelWorkbook.Worksheets(1).cells(4, 1).value = CompanyStreet_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(5, 1).value = CompanyCity_Lbl.Text & ", " & CompanyZipCode_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(6, 1).value = CompanyPhoneNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(7, 1).value = InitialSettings.CompanyWebsite
            ExcelWorkbook.Worksheets(1).cells(9, 2).value = CustomerName_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(10, 2).value = CustomerStreetNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(11, 2).value = CustomerCity_Lbl.Text & ", " & CustomerZipCode_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(12, 2).value = CustomerPhoneNo_Lbl.Text

            ' Order details go to column F in rows 3 to 5, and the job line to row 15.
            ExcelWorkbook.Worksheets(1).cells(3, 6).value = OrderDate_Dtp.Text
            ExcelWorkbook.Worksheets(1).cells(4, 6).value = OrderNo_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(5, 6).value = CustomerID_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 1).value = Job_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 3).value = Salesperson_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 4).value = PaymentTerms_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 6).value = DueDate_Dtp.Text


            ' Autofit runs before the item rows are written, so these widths follow the header
            ' content only.
            ExcelWorkbook.Worksheets(1).columns(1).autofit()
            ExcelWorkbook.Worksheets(1).columns(2).autofit()
            ExcelWorkbook.Worksheets(1).columns(6).autofit()

            ' Grid row r maps to sheet row r + 18. Grid columns 0 to 3 map to sheet columns A, B,
            ' E and F. A row whose first cell is DBNull is skipped, but i still advances, so its
            ' sheet row stays blank.
            For RowNo = 0 To DG_Entry.RowCount - 1
                i = RowNo + 1
                If IsDBNull(DG_Entry.Item(0, RowNo).Value) = False Then
                    If i <= 21 Then '21 Is the number of rows we have free on the template sheet for entries
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 1).value = DG_Entry.Item(0, RowNo).Value
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 2).value = DG_Entry.Item(1, RowNo).Value
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 5).value = DG_Entry.Item(2, RowNo).Value
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 6).value = DG_Entry.Item(3, RowNo).Value
                    Else
                        ' From the 22nd item on (i = 22, sheet row 39), a new row is inserted,
                        ' which pushes the template's totals area down. Formats are then copied
                        ' cell by cell for columns A to F from the row two above (row 37), so the
                        ' new row matches the item rows.
                        ExcelWorkbook.Worksheets(1).rows(i + 17).insert()
                        ExcelWorkbook.Worksheets(1).cells(i + 17 - 2, 1).copy()
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 1).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(i + 17 - 2, 2).copy()
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 2).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(i + 17 - 2, 3).copy()
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 3).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(i + 17 - 2, 4).copy()
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 4).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(i + 17 - 2, 5).copy()
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 5).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(i + 17 - 2, 6).copy()
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 6).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                        ExcelWorkbook.Worksheets(1).cells(i + 17, 1).value = DG_Entry.Item(0, RowNo).Value
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 2).value = DG_Entry.Item(1, RowNo).Value
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 5).value = DG_Entry.Item(2, RowNo).Value
                        ExcelWorkbook.Worksheets(1).cells(i + 17, 6).value = DG_Entry.Item(3, RowNo).Value
                    End If
                End If
            Next
            ' This branch uses the same offsets as the fixed branch, which corresponds to i = 21:
            ' rows 39, 40, 41, 43 and 46. With 22 grid rows where the last is empty, i drops back
            ' to 21 and the output matches the fixed layout, and no row was inserted.
            If i > 21 Then
                ' With 25 grid rows, the last one empty, i becomes 24, so subtotal, tax and total
                ' go to rows 42, 43 and 44. The payable line goes to row 46 and the address to row 49.
                If IsDBNull(DG_Entry.Item(0, DG_Entry.RowCount - 1).Value) Then i = i - 1
                ExcelWorkbook.Worksheets(1).cells(i + 17 + 1, 6).value = Subtotal_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(i + 17 + 2, 6).value = Tax_Txt.Text
                ExcelWorkbook.Worksheets(1).cells(i + 17 + 3, 6).value = Total_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(i + 17 + 5, 1).value = "Make all checks payable to " & InitialSettings.CompanyName
                ' The fax number is added only when its second character is numeric. A value
                ' shorter than two characters leaves the fax out.
                If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) Then
                    ExcelWorkbook.Worksheets(1).cells(i + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Fax:" & InitialSettings.CompanyFaxNo & ", Email:" & InitialSettings.CompanyEmail
                Else
                    ExcelWorkbook.Worksheets(1).cells(i + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Email:" & InitialSettings.CompanyEmail
                End If
            Else
                ExcelWorkbook.Worksheets(1).cells(39, 6).value = Subtotal_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(40, 6).value = Tax_Txt.Text
                ExcelWorkbook.Worksheets(1).cells(41, 6).value = Total_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(43, 1).value = "Make all checks payable to " & InitialSettings.CompanyName
                If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) Then
                    ExcelWorkbook.Worksheets(1).cells(46, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Fax:" & InitialSettings.CompanyFaxNo & ", Email:" & InitialSettings.CompanyEmail
                Else
                    ExcelWorkbook.Worksheets(1).cells(46, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Email:" & InitialSettings.CompanyEmail
                End If
            End If
            ' Excel is made visible before SaveAs. If the save then fails, the error handler sees
            ' Visible = True and leaves the workbook open for the user. UserControl = True keeps
            ' Excel open after this code releases its references.
            ExcelApplication.Visible = True
            ExcelApplication.UserControl = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
            If Settings.SaveInSOFolder = True Then
                ExcelWorkbook.SaveAs(SOSavePath)
            End If
            ' Forces finalization of the many temporary COM wrappers created by the Worksheets and
            ' cells calls above, releasing their hold on Excel.
            GC.Collect()
            GC.WaitForPendingFinalizers()
        Else
            MsgBox("The sales order template could not be found: " & TemplateFullName, MsgBoxStyle.OkOnly, Text)
        End If
        ' Keeps the success path from falling into the error handler below.
        Exit Sub
Finish:
        MsgBox("An error has occurred. Please try again later!" & vbCrLf & Err.Description, Title:=Text)
        ' Clears the active error so that Resume Next can take effect. Failures during cleanup are
        ' then ignored.
        On Error GoTo -1
        On Error Resume Next
        ' Cleanup runs only if the failure came before Excel was shown. A book already handed to
        ' the user is left alone.
        If ExcelApplication IsNot Nothing AndAlso ExcelApplication.Visible = False Then
            If OpenedBook IsNot Nothing Then OpenedBook.Close(False)
            ' Excel quits only if no other workbooks remain, so a reused instance that holds other
            ' books keeps running.
            If ExcelApplication.Workbooks.Count = 0 Then ExcelApplication.Quit()
        End If
    End Sub

End Class
