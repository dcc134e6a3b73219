' Declares the designer half of a Windows Forms form: the controls, held WithEvents so handler
' methods can attach to them with Handles clauses, public fields that keep the form's transaction
' state between those handlers, and private grid column objects. The constructor runs
' InitializeComponent, and Dispose releases the components container before passing control to the
' base form.
Imports System.Windows.Forms.ToolStripStatusLabel
Imports Microsoft.Office.Interop
Imports ADODB
Imports System.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RC_Frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DateCreated_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Status_Lbl As System.Windows.Forms.Label
    Friend WithEvents Control_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Entry_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Details_Pnl As System.Windows.Forms.Panel
    Friend WithEvents FindAccount_Btm As System.Windows.Forms.Button
    Friend WithEvents FindCustomer_Btm As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Dr_Lbl As System.Windows.Forms.Label
    Friend WithEvents Control_Stp As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents New_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Edit_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Delete_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Validate_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Save_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Info_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReceiptNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents ReceiptNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents ReceiptDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents ReceiptDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents Focus_Txt As System.Windows.Forms.TextBox
    Friend WithEvents TransID_Txt As System.Windows.Forms.TextBox

    'Form-level variable declarations
    Public FiscalYear As String
    Public TransType As String
    Public TransNo As Integer
    Public TransID As String
    Public Period As String
    Public OldPeriod As String
    Public RowIndex as Integer
    Public TransMonth As Integer
    ''' <summary>
    ''' EditMode and AutoEdit are set to False on each new instance, so both flags start cleared
    ''' until code elsewhere sets them.
    ''' </summary>
    Public EditMode As Boolean = False
    Public AutoEdit As Boolean = False
    Public Status As String
    Public NewInfo As String
    Public InfoAll As String
    ''' <summary>
    ''' These Decimal totals start at zero on each new instance and hold values shared between
    ''' methods of this form.
    ''' </summary>
    Public TotalAmounts As Decimal
    Public TransAmount As Decimal
    Public TotalDr As Decimal
    Public TotalCr As Decimal
    Public BeforeEditTransAmount As Decimal
    Public AppliedAmount As Decimal
    Public Applied As Decimal
    Public UnappliedAmount As Decimal
    Public CurrentCellAmt As Decimal
    Public Validation As Decimal
    ''' <summary>
    ''' Created along with the form, so it is never Nothing at first use; it maps Integer keys to
    ''' Decimal amounts, and entries stay until code removes or clears them.
    ''' </summary>
    Public BeforeEditInvAmount As new Dictionary(Of Integer,Decimal)
    Public FirstTrans As Integer
    Public LastTrans As Integer
    Public NextTrans As Integer
    Public PreviousTrans As Integer
    Public CurrTrans As Integer

    'Grid view column declarations
    Dim Selection As New DataGridViewCheckBoxColumn
    Dim InvoiceNo As New DataGridViewTextBoxColumn
    Dim InvTransID As New DataGridViewTextBoxColumn
    Dim InvDate As New DataGridViewTextBoxColumn
    Dim InvDueDate As New DataGridViewTextBoxColumn
    Dim Amount As New DataGridViewTextBoxColumn
    Dim Balance As New DataGridViewTextBoxColumn
    Dim AmtRec As New DataGridViewTextBoxColumn

    ''' <summary>
    ''' InitializeComponent must run first, before any code reads the WithEvents control fields.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally ensures the base form is disposed even if disposing the components container
        ' throws.
        Try
            ' When disposing is False, the call comes from finalization, and other managed objects
            ' such as the container are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
