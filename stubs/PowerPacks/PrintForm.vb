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
            Snapshot = TakeSnapshot(printForm, printFormOption)
            Using doc As New PrintDocument
                doc.DocumentName = DocumentName
                doc.PrinterSettings = _PrinterSettings
                doc.DefaultPageSettings = _PrinterSettings.DefaultPageSettings
                AddHandler doc.PrintPage, AddressOf PrintPage
                Select Case PrintAction
                    Case PrintAction.PrintToPreview
                        Using dlg As New PrintPreviewDialog
                            dlg.Document = doc
                            dlg.WindowState = FormWindowState.Maximized
                            dlg.ShowDialog()
                        End Using
                    Case PrintAction.PrintToFile
                        _PrinterSettings.PrintToFile = True
                        _PrinterSettings.PrintFileName = PrintFileName
                        doc.Print()
                    Case Else
                        doc.Print()
                End Select
            End Using
            Snapshot.Dispose()
            Snapshot = Nothing
        End Sub

        ' The form as it is on screen: its visible client area, or the whole window for the FullWindow
        ' options. (Mono's DrawToBitmap paints a form without its child controls, so the screen is copied.)
        Private Function TakeSnapshot(ByVal f As Form, ByVal opt As PrintOption) As Bitmap
            Application.DoEvents()
            f.Refresh()
            Dim r As Rectangle = f.RectangleToScreen(f.ClientRectangle)
            If opt = PrintOption.FullWindow OrElse opt = PrintOption.CompatibleModeFullWindow Then
                r = If(f.Parent Is Nothing, f.Bounds, f.Parent.RectangleToScreen(f.Bounds))
            End If
            Dim bmp As New Bitmap(Math.Max(1, r.Width), Math.Max(1, r.Height))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.CopyFromScreen(r.Location, Point.Empty, r.Size)
            End Using
            Return bmp
        End Function

        ' One page: the snapshot at the top left of the margins, shrunk to fit when it is larger.
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim area As Rectangle = e.MarginBounds
            Dim scale As Double = Math.Min(1.0, Math.Min(area.Width / Snapshot.Width, area.Height / Snapshot.Height))
            e.Graphics.DrawImage(Snapshot, area.Left, area.Top, CInt(Snapshot.Width * scale), CInt(Snapshot.Height * scale))
            e.HasMorePages = False
        End Sub

    End Class

End Namespace

' Imported by Control_Frm.18.vb and SI_Frm.12.vb; nothing in it is used.
Namespace Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
    Friend Class Placeholder
    End Class
End Namespace
