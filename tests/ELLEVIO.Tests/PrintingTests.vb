Imports Xunit
Imports ELLEVIO
Imports System.Drawing
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.PowerPacks

''' <summary>
''' The preview checks communicate through the shared fields below. OnPreview's timer writes them
''' while the preview is open. The test reads them once the click that showed the preview has
''' returned.
''' </summary>
Public Class PrintingTests
    ''' <summary>The last print preview's document and first page, and whether its Print button printed a PDF.</summary>
    Private Shared Shown As PrintDocument
    ''' <summary>
    ''' A new bitmap is built from the first drawn page before the dialog is closed, so the test
    ''' holds its own image rather than the preview's.
    ''' </summary>
    Private Shared Page As Bitmap
    Private Shared Printed As Boolean
    ''' <summary>
    ''' The number of pages the preview control had drawn, or 0 once 20 seconds pass without any. It
    ''' is written only when a visible preview was found.
    ''' </summary>
    Private Shared PageCount As Integer

    ''' <summary>
    ''' Once the program's modal print preview is shown with its pages drawn: keeps its document and
    ''' first page, presses Print on the preview's toolbar (when print) and waits for the PDF, then
    ''' closes the preview. After 20 seconds the preview is closed whatever it holds.
    ''' </summary>
    Private Shared Sub OnPreview(ByVal print As Boolean)
        ' These fields are cleared first, so a preview that never appears leaves Page Nothing and
        ' Printed False for the callers' asserts to catch. PageCount is not cleared here.
        Shown = Nothing
        Page = Nothing
        Printed = False
        ' The stopwatch limits how long the ticks keep waiting for drawn pages.
        Dim waited = Stopwatch.StartNew()
        ' A Windows Forms Timer ticks through the UI thread's message loop, so it keeps firing
        ' inside the preview's modal ShowDialog loop. That is why callers call OnPreview before
        ' the click that shows the preview. The click returns only after this handler closes the
        ' dialog.
        Dim ticker As New Timer With {.Interval = 100}
        AddHandler ticker.Tick, Sub()
                                    Dim dlg = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault(Function(f) f.Visible)
                                    ' Mono keeps the drawn pages in the preview control's page_infos.
                                    Dim pages As PreviewPageInfo() = Nothing
                                    ' The field stays Nothing until the control has rendered its
                                    ' pages, which is the state each tick polls for.
                                    If dlg IsNot Nothing Then pages = CType(GetType(PrintPreviewControl).GetField("page_infos", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg.PrintPreviewControl), PreviewPageInfo())
                                    ' Returning leaves the timer running, so the next tick, 100 ms
                                    ' later, looks again. After 20 seconds the code falls through
                                    ' even with no pages.
                                    If pages Is Nothing AndAlso waited.Elapsed.TotalSeconds < 20 Then Return
                                    ' The timer is stopped before printing and closing, so this
                                    ' handler does not run again while that work is still in
                                    ' progress.
                                    ticker.Stop()
                                    ' If no preview appeared in 20 seconds, nothing is recorded
                                    ' and the fields keep their cleared values.
                                    If dlg Is Nothing Then Return
                                    Shown = dlg.Document
                                    PageCount = If(pages Is Nothing, 0, pages.Length)
                                    If pages IsNot Nothing AndAlso pages.Length > 0 Then Page = New Bitmap(pages(0).Image)
                                    If print Then
                                        ' The count is taken before pressing Print, so a new file
                                        ' can be told apart from PDFs written by earlier runs.
                                        Dim before = PdfCount()
                                        Dim bar = dlg.Controls.OfType(Of ToolBar)().First()
                                        ' The toolbar's first button is treated as Print. Its
                                        ' protected OnButtonClick is called with that button, as a
                                        ' user's click would raise it.
                                        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, New Object() {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                                        ' This blocks the UI thread for up to 30 seconds while the
                                        ' PDF is awaited.
                                        Printed = PdfAfter(before)
                                    End If
                                    ' Closing the dialog ends its ShowDialog, which lets the
                                    ' test's PerformClick return.
                                    dlg.Close()
                                End Sub
        ticker.Start()
    End Sub

    ''' <summary>The PDFs cups-pdf has written for this user (its Out is ${HOME}/PDF).</summary>
    Private Shared Function PdfCount() As Integer
        Dim dir = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        ' A missing folder counts as zero, so a first PDF that creates the folder still counts as
        ' one more.
        Return If(IO.Directory.Exists(dir), IO.Directory.GetFiles(dir, "*.pdf").Length, 0)
    End Function

    ''' <summary>Whether a PDF is added to the before ones within 30 seconds.</summary>
    Private Shared Function PdfAfter(ByVal before As Integer) As Boolean
        Dim until = Now.AddSeconds(30)
        ' The folder is polled every 200 ms until the count rises or 30 seconds pass.
        Do Until PdfCount() > before OrElse Now > until
            Threading.Thread.Sleep(200)
        Loop
        ' The count is checked once more after the loop, so a file written during the last sleep
        ' still counts.
        Return PdfCount() > before
    End Function

    ''' <summary>How many pixels of the picture are neither white nor its background colour.</summary>
    Private Shared Function Inked(ByVal bmp As Bitmap) As Integer
        Dim n = 0
        ' Only every fourth column and row is sampled, and only pure white is excluded. A 400×400
        ' page gives 100×100 = 10,000 samples. Callers require more than 100 non-white samples.
        For x = 0 To bmp.Width - 1 Step 4
            For y = 0 To bmp.Height - 1 Step 4
                If bmp.GetPixel(x, y).ToArgb() <> Color.White.ToArgb() Then n += 1
            Next
        Next
        Return n
    End Function

    ''' <summary>The light (first shape) on a panel, and the colour it is painted in at its centre.</summary>
    Private Shared Function Light(ByVal panel As Control, ByRef painted As Color) As SimpleShape
        ' Single throws when the panel holds no ShapeContainer or more than one.
        Dim sc = panel.Controls.OfType(Of ShapeContainer)().Single()
        Dim shape = CType(sc.Shapes(0), SimpleShape)
        Using bmp As New Bitmap(sc.Width, sc.Height)
            ' The container is drawn into a bitmap, so the colour actually painted can be checked,
            ' not just the BackColor property.
            sc.DrawToBitmap(bmp, New Rectangle(0, 0, sc.Width, sc.Height))
            ' The centre uses integer division. For example, a shape at (10, 10) of size 21×21 is
            ' read at (20, 20).
            painted = bmp.GetPixel(shape.Location.X + shape.Size.Width \ 2, shape.Location.Y + shape.Size.Height \ 2)
        End Using
        Return shape
    End Function

    <Fact>
    Public Sub DatabaseLightIsLimeWhenConnectedAndRedWhenNot()
        UI.Run(Sub()
                   ' The returned folder is joined to the database file name by plain
                   ' concatenation, both here and when the file is moved.
                   Dim folder = TestProgram.StartWithDatabase()
                   Dim painted As Color
                   Forms.Main_Frm.DBConnection_Tsm.PerformClick()
                   UI.Pump()
                   Dim c = Forms.Control_Frm
                   Assert.True(c.DBConfig_Pnl.Visible)
                   Assert.Equal(Color.Lime, Light(c.DBConfig_Pnl, painted).BackColor)
                   ' The pixel check proves the lime colour reaches the screen, not just the
                   ' shape's property.
                   Assert.Equal(Color.Lime.ToArgb(), painted.ToArgb())
                   ' The database moved away: the light turns red.
                   IO.File.Move(folder & GlobalSubs.DBFileName, folder & GlobalSubs.DBFileName & ".away")
                   ' The Finally block moves the database back even when an assert fails, so later
                   ' steps find it in place.
                   Try
                       Forms.Main_Frm.DBConnection_Tsm.PerformClick()
                       UI.Pump()
                       ' The form is fetched again, so the light checked is on the form shown by
                       ' the second click.
                       c = Forms.Control_Frm
                       Assert.Equal(Color.Red, Light(c.DBConfig_Pnl, painted).BackColor)
                       Assert.Equal(Color.Red.ToArgb(), painted.ToArgb())
                   Finally
                       IO.File.Move(folder & GlobalSubs.DBFileName & ".away", folder & GlobalSubs.DBFileName)
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub AccountLightBlinksLimeAfterASaveAndGoesDark()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Forms.Main_Frm.Tools_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   c.Accounts_Btm.PerformClick()
                   UI.Pump()
                   c.New_Btm.PerformClick()
                   c.Account_Txt.Text = "Petty Cash 2"
                   c.AccDesc_Txt.Text = "Petty Cash 2"
                   c.Type_Cbx.Text = "Account"
                   c.Parent_Cbx.Text = "Cash and Cash Equivalents"
                   Dim painted As Color
                   ' Gold is the light's colour while the new account is still unsaved.
                   Assert.Equal(Color.Gold, Light(c.COAEntry_Pnl, painted).BackColor)
                   c.Save_Btm.PerformClick()
                   ' For 5 seconds the loop pumps messages and samples the painted centre about
                   ' every 20 ms. It collects each distinct colour, so a blink shorter than the
                   ' window is still caught.
                   Dim seen As New HashSet(Of Integer)
                   Dim until = Now.AddSeconds(5)
                   Do While Now < until
                       UI.Pump()
                       Light(c.COAEntry_Pnl, painted)
                       seen.Add(painted.ToArgb())
                       Threading.Thread.Sleep(20)
                   Loop
                   Assert.Contains(Color.Lime.ToArgb(), seen)
                   Assert.Contains(Color.FromArgb(64, 64, 64).ToArgb(), seen)
                   ' After the 5 seconds the light must have settled on dark grey (64, 64, 64).
                   Assert.Equal(Color.FromArgb(64, 64, 64), Light(c.COAEntry_Pnl, painted).BackColor)
               End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewPrintAndSnapshotShowTheReportWindowAndPrintIt()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   Dim main = Forms.Main_Frm
                   ' The main window's size is recorded to check that showing and printing a
                   ' preview leaves it unchanged.
                   Dim size = main.Size
                   main.MonthlyResults_Btm.PerformClick()
                   UI.Pump()
                   For Each item As ToolStripItem In New ToolStripItem() {main.PrintPreview_Tsm, main.Print_Tsm, main.Snapshot_Btm}
                       ' OnPreview is armed anew before each click, because each item shows its
                       ' own modal preview and the previous timer has stopped.
                       OnPreview(True)
                       item.PerformClick()
                       UI.Pump()
                       Assert.True(Page IsNot Nothing, item.Name & ": no preview page")
                       Assert.True(Inked(Page) > 100, item.Name & ": blank preview page")
                       Assert.True(Printed, item.Name & ": no PDF printed")
                       Assert.Equal(size, main.Size)
                   Next
                   ' Matching "rror" catches both "Error" and "error" in any message the program
                   ' showed.
                   Assert.Empty(UI.Messages.Where(Function(m) m.Contains("rror")))
               End Sub)
    End Sub

    <Fact>
    Public Sub GridPrintPreviewsOfTheAccountsTransactionsAndStatementsShowTheirRows()
        UI.Run(Sub()
                   TestProgram.StartWithDatabase()
                   TestSetup.SetUpFiscalYear("January", Today.Year)
                   Dim main = Forms.Main_Frm
                   ' 61 journal entries, so that the transactions list has more rows than one printed page holds.
                   For n = 1 To 61
                       ' The IDs come out as the year plus "-JE-" plus n, for example 2024-JE-7 in
                       ' a year 2024, with dates today and amounts 1000.
                       TestProgram.Execute("INSERT INTO Transactions (Trans_ID, Trans_No, Fiscal_Year, Type, Trans_Date, Amount, Trans_Desc) VALUES (?, ?, ?, ?, ?, ?, ?)", Today.Year & "-JE-" & n, CStr(n), CStr(Today.Year), "JE", Today.ToString("yyyy-MM-dd"), "1000", "Capital")
                   Next
                   ' Eight more cash accounts, so that the balance sheet too has more rows than one page holds.
                   main.Tools_Smn.PerformClick()
                   Dim c = Forms.Control_Frm
                   c.Accounts_Btm.PerformClick()
                   For n = 1 To 8
                       c.New_Btm.PerformClick()
                       c.Account_Txt.Text = "Till " & n
                       c.AccDesc_Txt.Text = "Till " & n
                       c.Type_Cbx.Text = "Account"
                       c.Parent_Cbx.Text = "Cash and Cash Equivalents"
                       c.Save_Btm.PerformClick()
                   Next
                   Dim pages As New List(Of Bitmap)
                   Dim counts As New List(Of Integer)
                   ' The lists open as dialogs; the grid's Print button is hidden by the designer, so it is
                   ' shown to be pressed. Mono's preview Print button does nothing: the page is printed
                   ' from the preview's document, as that button does on Windows.
                   Dim preview = Sub(f As Form, print As Object)
                                     OnPreview(False)
                                     print.Visible = True
                                     print.PerformClick()
                                     Assert.True(Page IsNot Nothing, f.Name & ": no preview page")
                                     pages.Add(Page)
                                     counts.Add(PageCount)
                                     Dim before = PdfCount()
                                     ' The StandardPrintController prints without the status
                                     ' dialog that Windows Forms shows by default.
                                     Shown.PrintController = New StandardPrintController
                                     Shown.Print()
                                     Assert.True(PdfAfter(before), f.Name & ": no PDF printed")
                                     ' Only the modal lists are closed here, which ends their
                                     ' ShowDialog. The statements form is not modal and stays
                                     ' open.
                                     If f.Modal Then f.Close()
                                 End Sub
                   Dim ticker As New Timer With {.Interval = 100}
                   Dim err As Exception = Nothing
                   AddHandler ticker.Tick, Sub()
                                               ' The handler waits for a visible modal account or
                                               ' document list, the two kinds of form the list
                                               ' buttons open.
                                               Dim list = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso (TypeOf f Is AccountList_Frm OrElse TypeOf f Is DocList_Frm))
                                               If list Is Nothing Then Return
                                               ticker.Stop()
                                               Try
                                                   preview(list, If(TypeOf list Is AccountList_Frm, CType(list, AccountList_Frm).Print_Btm, CType(list, DocList_Frm).Print_Btm))
                                               Catch ex As Exception
                                                   err = ex
                                                   list.Close()
                                               End Try
                                           End Sub
                   For Each opener In New ToolStripItem() {main.AccountsList_Btm, main.TransactionsList_Btm}
                       ' The timer is restarted for each opener, because its handler stops it once
                       ' a list is found.
                       ticker.Start()
                       opener.PerformClick()
                       If err IsNot Nothing Then Throw err
                   Next
                   main.MonthlyResults_Btm.PerformClick()
                   Dim fs = Forms.FinancialStatements_Frm
                   fs.Run_Btm.PerformClick()
                   UI.Pump()
                   ' The statements form is not shown as a dialog, so its preview is called
                   ' directly rather than through the timer.
                   preview(fs, fs.Print_Btm2)
                   ' The pages are in the order account list, transactions list, statement, and
                   ' that order is what the count indexes below assume.
                   Assert.Equal(3, pages.Count)
                   ' The rows that do not fit on the first page go on to more pages.
                   Assert.True(counts(0) > 1, "account list: " & counts(0) & " page(s)")
                   Assert.True(counts(1) > 1, "transactions list: " & counts(1) & " page(s)")
                   Assert.True(counts(2) > 1, "statement: " & counts(2) & " page(s)")
                   Assert.All(pages, Sub(p) Assert.True(Inked(p) > 100))
               End Sub)
    End Sub
End Class
