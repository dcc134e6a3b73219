' Declares the controls, grid column objects and shared report state of an invoicing and
' collection report window, and supplies its constructor and disposal. Everything here belongs to
' one form instance. The column objects are built as fields, so they exist as soon as the form is
' created. The totals, status text and flags are public, so other code on the form can read and
' update them between report runs. The constructor runs InitializeComponent, and Dispose releases
' the designer container before the base form.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Data.SqlTypes
Imports System.ComponentModel
Imports ADODB

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class InvoicingCollection_Frm
    Inherits System.Windows.Forms.Form

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so that event handlers in the class can attach with
    ''' Handles clauses; assigning a new object to a field moves those bindings to the new object.
    ''' </summary>
    Friend WithEvents FromDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents DG_Report As System.Windows.Forms.DataGridView
    Friend WithEvents DueDate_Rbn As System.Windows.Forms.RadioButton
    Friend WithEvents TransDate_Rbn As System.Windows.Forms.RadioButton
    Friend WithEvents Customer_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Status_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Customer_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Status_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Job_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Salesperson_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Job_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Salesperson_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Filter_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents WildCard_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents WildCard_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents WCOperator_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents WCCriteria_Txt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Control_Pnl As System.Windows.Forms.Panel
    Friend WithEvents DocSelection_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Type_Cbx As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Buttons_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents Reset_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents AutoRefresh_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Run_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Sort_Btm As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Type_Lbl As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Main_Pnl As System.Windows.Forms.Panel

    ''' <summary>
    ''' Each column is created by its field initializer when the form is constructed, so the same
    ''' column objects can be added to or removed from DG_Report on every run without being rebuilt.
    ''' The groups without a suffix, with SI and with RC are separate objects even where their names
    ''' overlap.
    ''' </summary>
    Public TransDate As New DataGridViewTextBoxColumn,
        OrderDate As New DataGridViewTextBoxColumn, SO_ID As New DataGridViewTextBoxColumn,
        So_No As New DataGridViewTextBoxColumn, InvoiceDate As New DataGridViewTextBoxColumn,
        SI_ID As New DataGridViewTextBoxColumn, SI_No As New DataGridViewTextBoxColumn,
        Customer As New DataGridViewTextBoxColumn, StatusCol As New DataGridViewTextBoxColumn,
        Total As New DataGridViewTextBoxColumn, TransDateSI As New DataGridViewTextBoxColumn,
        Invoice_IDSI As New DataGridViewTextBoxColumn, InvoiceDateSI As New DataGridViewTextBoxColumn,
        Invoice_NoSI As New DataGridViewTextBoxColumn, CustomerSI As New DataGridViewTextBoxColumn,
        StatusColSI As New DataGridViewTextBoxColumn, ReceiptID As New DataGridViewTextBoxColumn,
        DueDate As New DataGridViewTextBoxColumn, TotalSI As New DataGridViewTextBoxColumn,
        AmtInvoicedCol As New DataGridViewTextBoxColumn, Receipt As New DataGridViewTextBoxColumn,
        BalanceCol As New DataGridViewTextBoxColumn, TransDateRC As New DataGridViewTextBoxColumn,
        Receipt_ID As New DataGridViewTextBoxColumn, ReceiptNo As New DataGridViewTextBoxColumn,
        ReceiptDate As New DataGridViewTextBoxColumn, ReceiptIDRC As New DataGridViewTextBoxColumn,
        ReceiptDateRC As New DataGridViewTextBoxColumn, CustomerRC As New DataGridViewTextBoxColumn,
        ReceiptType As New DataGridViewTextBoxColumn, StatusColRC As New DataGridViewTextBoxColumn,
        Invoice_IDRC As New DataGridViewTextBoxColumn, InvoiceDateRC As New DataGridViewTextBoxColumn,
        Invoice_NoRC As New DataGridViewTextBoxColumn, Received As New DataGridViewTextBoxColumn,
        Applied As New DataGridViewTextBoxColumn, Unapplied As New DataGridViewTextBoxColumn

    ''' <summary>
    ''' AutoRefresh is a Boolean copy of Settings.AutoRefresh taken once at construction, so later
    ''' changes to the setting do not reach an already open form through this field.
    ''' </summary>
    Public Status As String, AutoRefresh As Boolean = Settings.AutoRefresh
    ''' <summary>
    ''' These Decimal fields start at zero and keep their values between runs until code assigns
    ''' them again.
    ''' </summary>
    Public AmtInvoiced, AmtReceived, Balance, OverAllTotal As Decimal
    ''' <summary>
    ''' FormLoaded starts False, while FromDate and NewInfo start as Nothing rather than an empty
    ''' string.
    ''' </summary>
    Public FromDate, NewInfo As String, FormLoaded As Boolean = False

    ''' <summary>
    ''' Field initializers run after the implicit base constructor call and before
    ''' InitializeComponent, so AutoRefresh and the column objects are already set when it runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally block makes sure the base form is disposed even if disposing the
        ' container throws.
        Try
            ' The container is touched only on an explicit Dispose call, not during finalization,
            ' and is skipped when it was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
