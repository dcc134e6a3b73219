' Fills an Excel sales-order template from this form's labels, text boxes and item grid, then
' publishes the sheet as a PDF in the sales-order folder. It then closes the workbook without
' saving and hands the Excel instance to End_Excel_App. Header cells sit at fixed addresses, and
' item lines start at sheet row 18. The totals and footer follow the last item, so their rows
' shift once more than 21 items need extra rows.
Imports Microsoft.Office.Interop

Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

    Private Sub ExportToPdf_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToPdf_Btm.Click

        ' Any error jumps to the message below, which shows the error and then closes the
        ' workbook and shuts Excel down.
        On Error GoTo ErrorHandler
        ' X holds the 1-based grid row of the current item, and that item lands on sheet row X +
        ' 17. FormatType and Quality are never assigned, so they keep their enum defaults.
        ' FromPage and ToPage are Type.Missing, so no page range is passed to the export.
        Dim StartExcel As DateTime = DateTime.Now, ExcelPath As String = GlobalSubs.LocalFolderPath & "\Sales Order Template.xls", PdfPath As String = Settings.SOFolder & "\Order - " & TransID_Txt.Text & ".pdf", FormatType As Excel.XlFixedFormatType, Quality As Excel.XlFixedFormatQuality, OpenAfterPublish As Boolean = True, IncludeDocProperties As Boolean = True, IgnorePrintAreas As Boolean = False, FromPage As Object = Type.Missing, ToPage As Object = Type.Missing, X As Integer

        ' If the template file is missing, no cells are filled and only a message is shown.
        If My.Computer.FileSystem.FileExists(ExcelPath) = True Then

            ' The Excel instance is reused only if ExcelProcess has not exited after this call.
            ' Otherwise a new instance is created. The third Open argument opens the template with
            ' ReadOnly False.
            Call CheckExcelProccess()

            If ExcelProcess.HasExited = False Then
                ExcelWorkbook = ExcelApplication.Workbooks.Open(ExcelPath, , False)
            Else
                ExcelApplication = New Excel.ApplicationClass
                ExcelWorkbook = ExcelApplication.Workbooks.Open(ExcelPath, , False)
            End If

            ExcelWorkbook.Worksheets(1).cells(3, 1).value = InitialSettings.CompanyName
            ExcelWorkbook.Worksheets(1).cells(4, 1).value = CompanyStreet_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(5, 1).value = CompanyCity_Lbl.Text & ", " & CompanyZipCode_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(6, 1).value = CompanyPhoneNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(7, 1).value = InitialSettings.CompanyWebsite
            ExcelWorkbook.Worksheets(1).cells(9, 2).value = CustomerName_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(10, 2).value = CustomerStreetNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(11, 2).value = CustomerCity_Lbl.Text & ", " & CustomerZipCode_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(12, 2).value = CustomerPhoneNo_Lbl.Text
            ExcelWorkbook.Worksheets(1).cells(3, 6).value = OrderDate_Dtp.Text
            ExcelWorkbook.Worksheets(1).cells(4, 6).value = OrderNo_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(5, 6).value = CustomerID_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 1).value = Job_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 3).value = Salesperson_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 4).value = PaymentTerms_Txt.Text
            ExcelWorkbook.Worksheets(1).cells(15, 6).value = DueDate_Dtp.Text
            ' Autofit runs before any item lines are written, so columns 1, 2 and 6 are sized only
            ' to the header values above.
            ExcelWorkbook.Worksheets(1).columns(1).autofit
            ExcelWorkbook.Worksheets(1).columns(2).autofit
            ExcelWorkbook.Worksheets(1).columns(6).autofit

            ' Grid columns 0 to 3 map to sheet columns 1, 2, 5 and 6. A row whose first cell is
            ' DBNull writes nothing, but X still advances, so its sheet row is left as it is.
            For Rows As Integer = 0 To DG_Entry.RowCount - 1

                X = Rows + 1

                If IsDBNull(DG_Entry.Item(0, Rows).Value) = False Then

                    ' The first 21 items fill template rows 18 to 38, which exist already, so
                    ' plain value writes are enough.
                    If X <= 21 Then
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 1).value = DG_Entry.Item(0, Rows).Value
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 2).value = DG_Entry.Item(1, Rows).Value
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 5).value = DG_Entry.Item(2, Rows).Value
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 6).value = DG_Entry.Item(3, Rows).Value
                    Else
                        ' Items past the 21st need a new sheet row. For X = 22, row 39 is
                        ' inserted, pushing the totals down. Formats only (xlFormats) for columns
                        ' 1 to 6 are copied from row X + 15 (here 37), and then the four values
                        ' are written.
                        ExcelWorkbook.Worksheets(1).rows(X + 17).insert
                        ExcelWorkbook.Worksheets(1).cells(X - 2 + 17, 1).copy
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 1).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(X - 2 + 17, 2).copy
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 2).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(X - 2 + 17, 3).copy
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 3).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(X - 2 + 17, 4).copy
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 4).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(X - 2 + 17, 5).copy
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 5).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(X - 2 + 17, 6).copy
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 6).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 1).value = DG_Entry.Item(0, Rows).Value
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 2).value = DG_Entry.Item(1, Rows).Value
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 5).value = DG_Entry.Item(2, Rows).Value
                        ExcelWorkbook.Worksheets(1).cells(X + 17, 6).value = DG_Entry.Item(3, Rows).Value
                    End If

                End If

            Next

            ' After the loop, X equals the grid's RowCount, or stays 0 for an empty grid. The
            ' footer offsets from X + 17 match the fixed rows in the Else branch when X is 21: 39,
            ' 40, 41, 43 and 46.
            If X > 21 Then

                ' A null first cell in the last grid row means that row was never written.
                ' Stepping X back by one keeps the totals directly under the last real item.
                If IsDBNull(DG_Entry.Item(0, DG_Entry.RowCount - 1).Value) Then X = X - 1
                ExcelWorkbook.Worksheets(1).cells(X + 17 + 1, 6).value = Subtotal_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(X + 17 + 2, 6).value = Tax_Txt.Text
                ExcelWorkbook.Worksheets(1).cells(X + 17 + 3, 6).value = Total_Lbl.Text
                ExcelWorkbook.Worksheets(1).cells(X + 17 + 5, 1).value = "Make all checks payable to " & InitialSettings.CompanyName

                ' The fax number is added to the footer only when its second character is numeric.
                ' An empty or one-character fax value makes Mid return "", so IsNumeric is False
                ' and the fax is left out.
                If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) = True Then
                    ExcelWorkbook.Worksheets(1).cells(X + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Fax:" & InitialSettings.CompanyFaxNo & ", Email:" & InitialSettings.CompanyEmail
                Else
                    ExcelWorkbook.Worksheets(1).cells(X + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", Tel:" & InitialSettings.CompanyPhoneNo & ", Email:" & InitialSettings.CompanyEmail
                End If

            Else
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

        Else
            ' In this case ExcelWorkbook is not opened here, so the export below depends on
            ' whatever the shared field already holds.
            MsgBox("The sales order template could not be found: " & ExcelPath, MsgBoxStyle.OkOnly, Me.Text)
        End If

        If Not ExcelWorkbook Is Nothing Then
            ' OpenAfterPublish is True, so the exported file is opened once publishing ends. The
            ' workbook is not closed until after UserControl and the window state are set.
            ExcelWorkbook.ExportAsFixedFormat(FormatType, PdfPath, Quality, IncludeDocProperties, IgnorePrintAreas, FromPage, ToPage, OpenAfterPublish)
            ExcelApplication.UserControl = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
        End If

        If Not ExcelWorkbook Is Nothing Then
            ' The workbook is closed without saving, so the template file on disk keeps its blank
            ' layout for the next export.
            ExcelWorkbook.Close(SaveChanges:=False)
            ExcelWorkbook = Nothing
        End If

        If Not ExcelApplication Is Nothing Then
            Dim EndExcel As DateTime = DateTime.Now
            ' End_Excel_App receives the moment the click began and the moment cleanup started.
            Call End_Excel_App(StartExcel, EndExcel)
        End If

        ' The forced collection and the wait for finalizers let the interop wrappers released
        ' above be finalized before the handler returns.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Exit Sub

ErrorHandler:
        ' Err.Description is read here, before On Error GoTo -1 clears the error state.
        MsgBox("An error has occurred. Please try " & "again later!" & vbCrLf & Err.Description, MsgBoxStyle.OkOnly, Me.Text)
        ' GoTo -1 clears the active error, so a new error mode can take effect. Resume Next keeps
        ' a failing Close or shutdown from stopping the cleanup or jumping back into this handler.
        On Error GoTo -1
        On Error Resume Next
        If Not ExcelWorkbook Is Nothing Then
            ExcelWorkbook.Close(SaveChanges:=False)
            ExcelWorkbook = Nothing
        End If
        ' Here the end time is taken inline, since EndExcel is set only on the normal path.
        If Not ExcelApplication Is Nothing Then Call End_Excel_App(StartExcel, DateTime.Now)
        Exit Sub

    End Sub

End Class
