' Fills an Excel invoice from this form's labels, text boxes and line-item grid, then shows the
' result to the user and can save a copy to the sales-invoice folder. The click handler opens the
' template read-only, either in the tracked Excel instance or in a new one, and writes the header,
' line items and totals to the first worksheet. The last grid row number, kept in index, decides
' whether the totals and footer go to fixed template rows or shift down past inserted rows. Errors
' go through the On Error handler at the end, which closes the workbook only while Excel is still
' hidden.
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    Private Sub ExportToExcel_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToExcel_Btm.Click
        ' Any failure from here on, including in Excel, jumps to Err_Handler, which shows the
        ' error; a workbook opened before the failure is then closed if Excel is still hidden.
        On Error GoTo Err_Handler
        ' Set to each grid row's 1-based number inside the loop and read again after it to place
        ' the totals; it stays 0 when the grid has no rows, which selects the fixed footer rows.
        Dim index As Integer
        ' Stays Nothing until the template has opened, so a failed Open never leads the error
        ' handler to close a workbook left in the shared ExcelWorkbook field by an earlier export.
        Dim OpenedBook As Object = Nothing
        Dim TodaysDate As Date = Date.Now
        Dim Template As String = GlobalSubs.LocalFolderPath & "\Sales Invoice Template.xls"
        ' The saved file is named after the transaction ID text, for example "Invoice - 105.xls"
        ' in the sales-invoice folder.
        Dim WriteTo As String = Settings.SIFolder & "\" & "Invoice - " & TransID_Txt.Text & ".xls"
        ' If the template is missing, only a message is shown.
        If My.Computer.FileSystem.FileExists(Template) Then
            '*************************************************************************************************************
            'Add Data to the Excel Template
            '*************************************************************************************************************
            CheckExcelProccess()
            ' A still-running tracked Excel process means its existing application object is
            ' reused; otherwise a new Excel instance is started, and both branches open the same
            ' template the same way.
            If ExcelProcess.HasExited = False Then
                ' The third argument is ReadOnly = True, so the template file itself is not open for
                ' writing.
                ExcelWorkbook = ExcelApplication.Workbooks.Open(Template _
                , System.Reflection.Missing.Value, _
                True, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value)
            Else
                ExcelApplication = New Excel.Application
                ExcelWorkbook = ExcelApplication.Workbooks.Open(Template _
                , System.Reflection.Missing.Value, _
                True, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value, _
                System.Reflection.Missing.Value)
            End If
            OpenedBook = ExcelWorkbook

            ' Cells are addressed as (row, column), both 1-based, on the first worksheet only;
            ' these rows and columns must match the template's layout.
            ExcelWorkbook.Worksheets(1).cells(3, 1).value = InitialSettings.CompanyName
            ExcelWorkbook.Worksheets(1).cells(4, 1).value = CompanyStreet_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(5, 1).value = CompanyCity_Lbl.Text & ", " & CompanyZipCode_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(6, 1).value = CompanyPhoneNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(7, 1).value = InitialSettings.CompanyWebsite

            ExcelWorkbook.Worksheets(1).cells(9, 2).value = CustomerName_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(10, 2).value = CustomerStreetNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(11, 2).value = CustomerCity_Lbl.Text & ", " & CustomerZipCode_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(12, 2).value = CustomerPhoneNo_Lbl.Text

            ExcelWorkbook.Worksheets(1).cells(3, 6).value = InvoiceDate_Dtp.Text
            ExcelWorkbook.Worksheets(1).cells(4, 6).value = InvoiceNo_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(5, 6).value = CustomerID_Txt.Text

            ExcelWorkbook.Worksheets(1).cells(15, 1).value = Job_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 3).value = Salesperson_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 4).value = PaymentTerms_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 6).value = DueDate_Dtp.Text

            ' These columns are autofitted before the line items are written, so their widths
            ' follow the header values only.
            ExcelWorkbook.Worksheets(1).columns(1).autofit()
            ExcelWorkbook.Worksheets(1).columns(2).autofit()
            ExcelWorkbook.Worksheets(1).columns(6).autofit()

            For I As Integer = 0 To DG_Entry.RowCount - 1
                index = I + 1
                ' A row whose first cell is DBNull is skipped, but index still advances, so for
                ' the first 21 rows a blank sheet row is left in its place.
                If IsDBNull(DG_Entry.Item(0, I).Value) = False Then

                    ' The template holds 21 item rows, sheet rows 18 to 38; index 1 goes to row 18
                    ' and index 21 to row 38.
                    If index <= 21 Then
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 1).value = DG_Entry.Item(0, I).Value
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 2).value = DG_Entry.Item(1, I).Value
                        ' Grid columns 2 and 3 go to sheet columns 5 and 6; sheet columns 3 and 4
                        ' get no values.
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 5).value = DG_Entry.Item(2, I).Value
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 6).value = DG_Entry.Item(3, I).Value
                    Else
                        ' From index 22 on, a row is inserted at index + 17, for example row 39,
                        ' pushing the template's totals block down one row per extra item.
                        ExcelWorkbook.Worksheets(1).rows(index + 17).insert()

                        ' Only formats are pasted from the cell two rows above, for index 22 from
                        ' row 37 to row 39, so the new row looks like the item rows without
                        ' copying their values; all six columns are done.
                        ExcelWorkbook.Worksheets(1).cells(index + 17 - 2, 1).copy()
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 1).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(index + 17 - 2, 2).copy()
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 2).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(index + 17 - 2, 3).copy()
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 3).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(index + 17 - 2, 4).copy()
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 4).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(index + 17 - 2, 5).copy()
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 5).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(index + 17 - 2, 6).copy()
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 6).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                        ExcelWorkbook.Worksheets(1).cells(index + 17, 1).value = DG_Entry.Item(0, I).Value
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 2).value = DG_Entry.Item(1, I).Value
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 5).value = DG_Entry.Item(2, I).Value
                        ExcelWorkbook.Worksheets(1).cells(index + 17, 6).value = DG_Entry.Item(3, I).Value

                    End If

                End If

            Next
            ' index holds the last grid row number, not the count written. With 25 grid rows, the last
            ' one empty, it becomes 24, so the subtotal goes to row 42 and the footer to row 49.
            If index > 21 Then
                If IsDBNull(DG_Entry.Item(0, DG_Entry.RowCount - 1).Value) Then index = index - 1
                ' Offsets +1 to +3, +5 and +8 match the fixed rows 39 to 41, 43 and 46 used when
                ' index is 21, so the footer keeps the template's spacing after inserted rows.
                ExcelWorkbook.Worksheets(1).cells(index + 17 + 1, 6).value = Subtotal_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(index + 17 + 2, 6).value = Tax_Txt.Text
                ExcelWorkbook.Worksheets(1).cells(index + 17 + 3, 6).value = Total_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(index + 17 + 5, 1).value = "Make all checks payable to " & InitialSettings.CompanyName
                ' The fax number is printed only when its second character is numeric; a fax text
                ' shorter than two characters gives an empty Mid result, which is not numeric, so
                ' Fax is omitted.
                If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) = True Then
                    ExcelWorkbook.Worksheets(1).cells(index + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Fax:" & InitialSettings.CompanyFaxNo & ", Email:" & InitialSettings.CompanyEmail
                Else
                    ExcelWorkbook.Worksheets(1).cells(index + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Email:" & InitialSettings.CompanyEmail
                End If
            Else
                ' Up to 21 items, the template's totals and footer rows have not moved, so fixed
                ' positions are used.
                ExcelWorkbook.Worksheets(1).cells(39, 6).value = Subtotal_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(40, 6).value = Tax_Txt.Text
                ExcelWorkbook.Worksheets(1).cells(41, 6).value = Total_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(43, 1).value = "Make all checks payable to " & InitialSettings.CompanyName
                If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) = True Then
                    ExcelWorkbook.Worksheets(1).cells(46, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Fax:" & InitialSettings.CompanyFaxNo & ", Email:" & InitialSettings.CompanyEmail
                Else
                    ExcelWorkbook.Worksheets(1).cells(46, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Email:" & InitialSettings.CompanyEmail
                End If

            End If

            '*************************************************************************************************************
            'Save new Workbook.
            '*************************************************************************************************************
            ExcelApplication.Visible = True
            ' With UserControl on, Excel stays open under the user's control after this program
            ' drops its references, instead of closing with them.
            ExcelApplication.UserControl = True

            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
            ' When this is off, the workbook is still the template file, opened read-only, so
            ' Excel asks for a new name when saving.
            If Settings.SaveInSIFolder = True Then
                ' After SaveAs the open workbook is the new file, so the template on disk stays
                ' unchanged.
                ExcelWorkbook.SaveAs(WriteTo, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, Excel.XlSaveAsAccessMode.xlNoChange, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value, System.Reflection.Missing.Value)
            End If

            ' Forces a collection and waits for finalizers so the Excel interop wrappers that are
            ' no longer referenced are finalized now rather than at some later time.
            System.GC.Collect()
            System.GC.WaitForPendingFinalizers()
        Else
            MsgBox("The invoice template could not be found: " & Template, MsgBoxStyle.OkOnly, Me.Text)
        End If

        ' Keeps the normal path from falling through into the error handler below.
        Exit Sub
Err_Handler:
        MsgBox("An error has occurred. Please try again later!" & vbCrLf & Err.Description, MsgBoxStyle.OkOnly, Me.Text)
        ' GoTo -1 clears the active error so that Resume Next can take effect; without it a second
        ' error inside the cleanup would not be handled by this routine.
        On Error GoTo -1
        On Error Resume Next
        ' Excel is still hidden only when the failure came before it was made visible; a failure
        ' after that leaves the workbook open for the user.
        If ExcelApplication IsNot Nothing AndAlso ExcelApplication.Visible = False Then
            If OpenedBook IsNot Nothing Then OpenedBook.Close(False)
            ' Excel is quit only when it has no other workbooks open, so a reused instance still
            ' holding other workbooks keeps running.
            If ExcelApplication.Workbooks.Count = 0 Then ExcelApplication.Quit()
        End If
    End Sub
End Class
