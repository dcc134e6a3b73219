' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing: PrintForm prints a snapshot of a form through System.Drawing.Printing.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace Microsoft.VisualBasic.PowerPacks.Printing

    Public Class PrintForm
        Inherits Component

        Public Enum PrintOption
            CompatibleModeClientAreaOnly = 0
            CompatibleModeFullWindow = 1
            ClientAreaOnly = 2
            FullWindow = 3
            Scrollable = 4
        End Enum

        Private _PrinterSettings As New PrinterSettings
        Private Snapshot As Bitmap
        Private Shared ReadOnly OnMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing

        Public Property Form As Form
        Public Property DocumentName As String = "document"
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter
        Public Property PrintFileName As String

        ' The designer reads the settings from the form's resources; when they are missing it passes
        ' Nothing, and the default printer's settings are kept.
        Public Property PrinterSettings As PrinterSettings
            Get
                Return _PrinterSettings
            End Get
            Set(ByVal value As PrinterSettings)
                If value IsNot Nothing Then _PrinterSettings = value
            End Set
        End Property

        Public Sub New()
        End Sub

        Public Sub New(ByVal container As IContainer)
            container.Add(Me)
        End Sub

        Public Sub Print()
            Print(Form, PrintOption.CompatibleModeClientAreaOnly)
        End Sub

        Public Sub Print(ByVal printForm As Form, ByVal printFormOption As PrintOption)
            ' Every option prints the client area.
            Snapshot = TakeSnapshot(printForm)
            Using doc As New PrintDocument
                doc.DocumentName = DocumentName
                _PrinterSettings.PrintToFile = (PrintAction = PrintAction.PrintToFile)
                If _PrinterSettings.PrintToFile Then _PrinterSettings.PrintFileName = PrintFileName
                doc.PrinterSettings = _PrinterSettings
                doc.DefaultPageSettings = _PrinterSettings.DefaultPageSettings
                AddHandler doc.PrintPage, AddressOf PrintPage
                Select Case PrintAction
                    Case PrintAction.PrintToPreview
                        Using dlg As New PrintPreviewDialog
                            dlg.Document = doc
                            dlg.StartPosition = FormStartPosition.Manual
                            dlg.Bounds = Screen.FromControl(printForm).WorkingArea
                            ' Mono's preview leaves its Print button (the toolbar's first) doing nothing, and the
                            ' document's controller still on the preview: print the page on the printer.
                            For Each bar As ToolBar In dlg.Controls.OfType(Of ToolBar)()
                                AddHandler bar.ButtonClick, Sub(s, e)
                                                                If e.Button IsNot bar.Buttons(0) Then Return
                                                                doc.PrintController = New StandardPrintController
                                                                doc.Print()
                                                            End Sub
                            Next
                            dlg.ShowDialog()
                        End Using
                    Case Else
                        doc.Print()
                End Select
            End Using
            Snapshot.Dispose()
            Snapshot = Nothing
        End Sub

        ' The form's client area as it is drawn, even where it lies off the screen. Mono's DrawToBitmap
        ' paints a control without its children, so each child is drawn in turn.
        Private Function TakeSnapshot(ByVal f As Form) As Bitmap
            Dim bmp As New Bitmap(Math.Max(1, f.ClientSize.Width), Math.Max(1, f.ClientSize.Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.Clear(f.BackColor)
                DrawChildren(g, f, Point.Empty, New Rectangle(Point.Empty, f.ClientSize))
            End Using
            Return bmp
        End Function

        ' Draws parent's visible children back to front at origin (parent's client area in the picture), clipped to clip.
        Private Sub DrawChildren(ByVal g As Graphics, ByVal parent As Control, ByVal origin As Point, ByVal clip As Rectangle)
            For i As Integer = parent.Controls.Count - 1 To 0 Step -1
                Dim c As Control = parent.Controls(i)
                If Not c.Visible OrElse c.Width <= 0 OrElse c.Height <= 0 Then Continue For
                Dim r As New Rectangle(origin.X + c.Left, origin.Y + c.Top, c.Width, c.Height)
                Dim vis As Rectangle = Rectangle.Intersect(r, clip)
                If vis.IsEmpty Then Continue For
                Using b As New Bitmap(c.Width, c.Height)
                    c.DrawToBitmap(b, New Rectangle(0, 0, c.Width, c.Height))
                    g.SetClip(vis)
                    g.DrawImage(b, r)
                End Using
                ' Mono keeps a combo box's text in a hidden inner text box.
                If OnMono AndAlso TypeOf c Is ComboBox AndAlso CType(c, ComboBox).DropDownStyle <> ComboBoxStyle.DropDownList Then
                    TextRenderer.DrawText(g, c.Text, c.Font, New Rectangle(r.X + 3, r.Y + 3, r.Width - 20, r.Height - 6), c.ForeColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
                End If
                Dim inner As Point = c.PointToScreen(Point.Empty)
                Dim outer As Point = parent.PointToScreen(c.Location)
                Dim co As New Point(r.X + inner.X - outer.X, r.Y + inner.Y - outer.Y)
                DrawChildren(g, c, co, Rectangle.Intersect(vis, New Rectangle(co, c.ClientSize)))
            Next
            g.ResetClip()
        End Sub

        ' One page: the snapshot at the top left of the margins, shrunk to fit when it is larger.
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim area As Rectangle = e.MarginBounds
            ' Mono's preview page stays upright when Landscape is set: keep the picture on the page drawn.
            Dim page As RectangleF = e.Graphics.VisibleClipBounds
            If page.Width > 0 Then area.Intersect(New Rectangle(area.X, area.Y, CInt(page.Width) - area.X - e.PageSettings.Margins.Right, CInt(page.Height) - area.Y - e.PageSettings.Margins.Bottom))
            Dim scale As Double = Math.Min(1.0, Math.Min(area.Width / Snapshot.Width, area.Height / Snapshot.Height))
            e.Graphics.DrawImage(Snapshot, area.Left, area.Top, CInt(Snapshot.Width * scale), CInt(Snapshot.Height * scale))
            e.HasMorePages = False
        End Sub

    End Class

End Namespace

' Imported by Control_Frm.CustomerExportAndImport.vb and SI_Frm.DeleteAndToolbar.vb; nothing in it is used.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Friend Class Placeholder
    End Class
End Namespace
