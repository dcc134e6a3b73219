' Fills an Excel invoice template with company, customer, header and line-item values from the
' form and the DG_Entry grid, then publishes the workbook as a PDF and closes it without saving.
' ExcelApplication, ExcelWorkbook and ExcelProcess are shared fields. A running Excel is reused
' while ExcelProcess is alive after CheckExcelProccess; otherwise a new instance is started. Items
' begin at sheet row 18: up to 21 fill rows the template already has, and each further item
' inserts a row that pushes the totals block down.
Imports Microsoft.Office.Interop

Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    Private Sub ExportToPdf_Btm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExportToPdf_Btm.Click
        ' RowNo is declared outside the loop because its final value decides where the totals go.
        ' With at least one grid row, that value is the grid's row count, not the number of filled
        ' rows.
        Dim RowNo As Integer
        ' Any failure jumps to err_msg, which shows the error and then closes the workbook and
        ' shuts Excel down.
        On Error GoTo err_msg
        Dim EndTime As Date
        Dim StartTime As Date = Date.Now
        Dim i As Integer
        Dim templateName As String
        Dim pdfName As String

        templateName = LocalFolderPath & "\Sales Invoice Template.xls"
        pdfName = Settings.SIFolder & "\Invoice - " & TransID_Txt.Text & ".pdf"

        ' Assigning Nothing to these enums gives 0, which is xlTypePDF and xlQualityStandard, so
        ' the export writes a standard-quality PDF.
        Dim xlFixedFormatType As Excel.XlFixedFormatType = Nothing
        Dim xlFixedFormatQuality As Excel.XlFixedFormatQuality = Nothing
        Dim OpenAfterPublish As Boolean = True
        Dim IncludeDocProperties As Boolean = True
        Dim IgnorePrintAreas As Boolean = False
        Dim FromPage As Object = Type.Missing
        Dim ToPage As Object = Type.Missing

        If My.Computer.FileSystem.FileExists(templateName) Then
            CheckExcelProccess()
            ' The existing ExcelApplication is reused only while ExcelProcess is still running.
            ' Otherwise a new instance replaces the shared field before the template is opened.
            If ExcelProcess.HasExited = False Then
                ' The third argument is ReadOnly, so the template opens writable, although it is
                ' closed below without saving.
                ExcelWorkbook = ExcelApplication.Workbooks.Open(templateName, , False)
            Else
                ExcelApplication = New Excel.Application
                ExcelWorkbook = ExcelApplication.Workbooks.Open(templateName, , False)
            End If

            With ExcelWorkbook
                ' Cells take (row, column). Company details go to column A, rows 3-7. Customer
                ' details go to column B, rows 9-12. Date, invoice number and customer ID go to
                ' column F, rows 3-5, and the job line to row 15.
                .Worksheets(1).cells(3, 1).value = InitialSettings.CompanyName
                .Worksheets(1).cells(4, 1).value = CompanyStreet_Lbl.Text
                .Worksheets(1).cells(5, 1).value = CompanyCity_Lbl.Text & ", " & CompanyZipCode_Lbl.Text
                .Worksheets(1).cells(6, 1).value = CompanyPhoneNo_Lbl.Text
                .Worksheets(1).cells(7, 1).value = InitialSettings.CompanyWebsite

                .Worksheets(1).cells(9, 2).value = CustomerName_Lbl.Text
                .Worksheets(1).cells(10, 2).value = CustomerStreetNo_Lbl.Text
                .Worksheets(1).cells(11, 2).value = CustomerCity_Lbl.Text & ", " & CustomerZipCode_Lbl.Text
                .Worksheets(1).cells(12, 2).value = CustomerPhoneNo_Lbl.Text

                .Worksheets(1).cells(3, 6).value = InvoiceDate_Dtp.Text
                .Worksheets(1).cells(4, 6).value = InvoiceNo_Txt.Text
                .Worksheets(1).cells(5, 6).value = CustomerID_Txt.Text

                .Worksheets(1).cells(15, 1).value = Job_Txt.Text
                .Worksheets(1).cells(15, 3).value = Salesperson_Txt.Text
                .Worksheets(1).cells(15, 4).value = PaymentTerms_Txt.Text
                .Worksheets(1).cells(15, 6).value = DueDate_Dtp.Text
                ' Autofit runs before any item is written, so only the header values size these
                ' columns.
                .Worksheets(1).columns(1).autofit()
                .Worksheets(1).columns(2).autofit()
                .Worksheets(1).columns(6).autofit()

                ' Rows whose first cell is DBNull are skipped, but RowNo still advances, so a
                ' blank grid row leaves an empty sheet row.
                For i = 0 To DG_Entry.RowCount - 1
                    ' Grid columns 0-3 go to sheet columns A, B, E and F. Grid row i lands on
                    ' sheet row i + 18. For example, i = 20 gives RowNo 21 and row 38, the last
                    ' template row above the subtotal at row 39.
                    RowNo = i + 1
                    If Not IsDBNull(DG_Entry.Item(0, i).Value) Then
                        If RowNo <= 21 Then
                            .Worksheets(1).cells(RowNo + 17, 1).value = DG_Entry.Item(0, i).Value
                            .Worksheets(1).cells(RowNo + 17, 2).value = DG_Entry.Item(1, i).Value
                            .Worksheets(1).cells(RowNo + 17, 5).value = DG_Entry.Item(2, i).Value
                            .Worksheets(1).cells(RowNo + 17, 6).value = DG_Entry.Item(3, i).Value
                        Else
                            ' For RowNo 22 this inserts a new row 39, moving the totals down one
                            ' row. It then copies only the formats of row 37, two rows up, onto
                            ' columns A-F of the new row. Copy goes through the clipboard.
                            .Worksheets(1).rows(RowNo + 17).insert()

                            .Worksheets(1).cells(RowNo + 17 - 2, 1).copy()
                            .Worksheets(1).cells(RowNo + 17, 1).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                            .Worksheets(1).cells(RowNo + 17 - 2, 2).copy()
                            .Worksheets(1).cells(RowNo + 17, 2).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                            .Worksheets(1).cells(RowNo + 17 - 2, 3).copy()
                            .Worksheets(1).cells(RowNo + 17, 3).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                            .Worksheets(1).cells(RowNo + 17 - 2, 4).copy()
                            .Worksheets(1).cells(RowNo + 17, 4).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                            .Worksheets(1).cells(RowNo + 17 - 2, 5).copy()
                            .Worksheets(1).cells(RowNo + 17, 5).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                            .Worksheets(1).cells(RowNo + 17 - 2, 6).copy()
                            .Worksheets(1).cells(RowNo + 17, 6).PasteSpecial(Paste:=Excel.Constants.xlFormats, Operation:=Excel.Constants.xlNone, SkipBlanks:=False, Transpose:=False)

                            .Worksheets(1).cells(RowNo + 17, 1).value = DG_Entry.Item(0, i).Value
                            .Worksheets(1).cells(RowNo + 17, 2).value = DG_Entry.Item(1, i).Value
                            .Worksheets(1).cells(RowNo + 17, 5).value = DG_Entry.Item(2, i).Value
                            .Worksheets(1).cells(RowNo + 17, 6).value = DG_Entry.Item(3, i).Value

                        End If
                    End If
                Next i


                ' With RowCount 25 and a blank last row, items 22 to 24 insert 3 rows, so RowNo
                ' becomes 24 and the subtotal moves from row 39 to row 42.
                If RowNo > 21 Then
                    ' Only the last grid row is checked, and at most one is taken off RowNo.
                    If IsDBNull(DG_Entry.Item(0, DG_Entry.RowCount - 1).Value) Then RowNo = RowNo - 1
                    ' Subtotal, tax and total sit one, two and three rows below the last item row.
                    ' The payable line sits five rows below and the footer eight rows below. With
                    ' RowNo 21 these are rows 39, 40, 41, 43 and 46, the fixed rows of the other
                    ' branch.
                    .Worksheets(1).cells(RowNo + 17 + 1, 6).value = Subtotal_Lbl.Text
                    .Worksheets(1).cells(RowNo + 17 + 2, 6).value = Tax_Txt.Text
                    .Worksheets(1).cells(RowNo + 17 + 3, 6).value = Total_Lbl.Text
                    .Worksheets(1).cells(RowNo + 17 + 5, 1).value = "Make all checks payable to " & InitialSettings.CompanyName
                    ' Fax is included only when the second character of the fax number is a digit.
                    ' Mid past the end of a shorter string returns an empty string, which
                    ' IsNumeric rejects, so a fax number under two characters is left out.
                    If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) Then
                        .Worksheets(1).cells(RowNo + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", " & _
                                                                          "Tel:" & InitialSettings.CompanyPhoneNo & ", " & _
                                                                          "Fax:" & InitialSettings.CompanyFaxNo & ", " & _
                                                                          "Email:" & InitialSettings.CompanyEmail
                    Else
                        .Worksheets(1).cells(RowNo + 17 + 8, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", " & _
                                                                          "Tel:" & InitialSettings.CompanyPhoneNo & ", " & _
                                                                          "Email:" & InitialSettings.CompanyEmail
                    End If
                Else
                    .Worksheets(1).cells(39, 6).value = Subtotal_Lbl.Text
                    .Worksheets(1).cells(40, 6).value = Tax_Txt.Text
                    .Worksheets(1).cells(41, 6).value = Total_Lbl.Text
                    .Worksheets(1).cells(43, 1).value = "Make all checks payable to " & InitialSettings.CompanyName
                    If IsNumeric(Mid(InitialSettings.CompanyFaxNo, 2, 1)) Then
                        .Worksheets(1).cells(46, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", " & _
                                                            "Tel:" & InitialSettings.CompanyPhoneNo & ", " & _
                                                            "Fax:" & InitialSettings.CompanyFaxNo & ", " & _
                                                            "Email:" & InitialSettings.CompanyEmail
                    Else
                        .Worksheets(1).cells(46, 1).value = InitialSettings.CompanyStreet & ", " & InitialSettings.CompanyCity & ", " & InitialSettings.CompanyZipCode & ", " & _
                                                            "Tel:" & InitialSettings.CompanyPhoneNo & ", " & _
                                                            "Email:" & InitialSettings.CompanyEmail
                    End If
                End If
            End With
        Else
            MsgBox("The invoice template could not be found: " & templateName, MsgBoxStyle.OkOnly, Me.Text)
        End If

        If Not ExcelWorkbook Is Nothing Then
            ' IgnorePrintAreas False keeps the template's print areas. OpenAfterPublish True opens
            ' the written PDF in the default viewer.
            ExcelWorkbook.ExportAsFixedFormat(Type:=xlFixedFormatType, _
            Filename:=pdfName, _
            Quality:=xlFixedFormatQuality, _
            IncludeDocProperties:=IncludeDocProperties, _
            IgnorePrintAreas:=IgnorePrintAreas, _
            From:=FromPage, _
            To:=ToPage, _
            OpenAfterPublish:=OpenAfterPublish)
            ExcelApplication.UserControl = True
            ExcelApplication.WindowState = Excel.XlWindowState.xlMaximized
        End If

        If Not ExcelWorkbook Is Nothing Then
            ' Closing with False discards every value written above, so the template on disk stays
            ' unfilled for the next export. Clearing the field marks that no workbook is open.
            ExcelWorkbook.Close(False)
            ExcelWorkbook = Nothing
        End If
        If Not ExcelApplication Is Nothing Then
            EndTime = Date.Now
            End_Excel_App(StartTime, EndTime)
        End If

        ' Forcing a collection and waiting for finalizers lets interop wrappers that are no longer
        ' referenced release their COM references.
        GC.Collect()
        GC.WaitForPendingFinalizers()

        Exit Sub
err_msg:
        MsgBox("An error has occurred. Please try again later!" & vbCrLf & Err.Description, , Me.Text)
        ' On Error GoTo -1 clears the active error so a new handler can take effect inside this
        ' one. Resume Next then lets cleanup continue even if closing or ending Excel fails.
        On Error GoTo -1
        On Error Resume Next
        If Not ExcelWorkbook Is Nothing Then
            ExcelWorkbook.Close(False)
            ExcelWorkbook = Nothing
        End If
        If Not ExcelApplication Is Nothing Then
            EndTime = Date.Now
            End_Excel_App(StartTime, EndTime)
        End If
    End Sub
End Class
