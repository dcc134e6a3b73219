' Declares the designer-side half of a Windows Forms window: its controls, each held in a
' WithEvents field, and a set of public fields for transaction and invoice state. The Excel alias
' lets the rest of the partial class write shorter names for Office interop types. Nothing runs
' here; the fields are only declared, so every numeric field starts at zero, every Boolean at
' False, and every String and array at Nothing until other code assigns them.
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SO_Frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Friend WithEvents Customer_Cbx As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' WithEvents lets methods elsewhere in the class attach to these controls with Handles
    ''' clauses; assigning a new control to one of these fields moves those handlers onto the new
    ''' instance.
    ''' </summary>
    Friend WithEvents TransNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents Customer_Lbl As System.Windows.Forms.Label
    Friend WithEvents SalesAcc_Lbl As System.Windows.Forms.Label
    Friend WithEvents SalesAcc_Cbx As System.Windows.Forms.ComboBox
    Friend WithEvents TransDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents Info_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Status_Lbl As System.Windows.Forms.Label
    Friend WithEvents Control_Stp As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents New_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Edit_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Delete_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Validate_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Save_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Cancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ExportToPdf_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CreateInv_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateCreated_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CreatedBy_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LastUpdated_Lbl As System.Windows.Forms.Label
    Friend WithEvents FindAccount_Btm As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents FindCustomer_Btm As System.Windows.Forms.Button
    Friend WithEvents Control_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Info_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Entry_Pnl As System.Windows.Forms.Panel
    Friend WithEvents TaxOverride_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents FindTrans_Btm As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Focus_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Copy_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Tax_Lbl As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' These fields are Public and have no checks, so any code holding the form can read or
    ''' overwrite them, and whatever relies on them must set them before use.
    ''' </summary>
    Public TransType As String
    Public Period As String
    Public TransNo As Integer
    Public TransID As String
    Public RowIndex As Integer
    Public NewInfo As String
    Public InfoAll As String
    ''' <summary>
    ''' Money amounts use Decimal, which stores base-ten digits exactly, so 0.1 plus 0.2 gives
    ''' exactly 0.3 rather than a binary rounding result.
    ''' </summary>
    Public TotalTotals As Decimal
    Public TransTotal As Decimal
    Public InvSubtotal As Decimal
    Public InvTax As Decimal
    Public InvTotal As Decimal
    ''' <summary>
    ''' These three have the same Decimal type as InvSubtotal, InvTax and InvTotal, so values can be
    ''' copied between the pairs without conversion or loss.
    ''' </summary>
    Public BeforeEditInvSubtotal As Decimal
    Public BeforeEditInvTax As Decimal
    Public BeforeEditInvTotal As Decimal
    Public FiscalYear As String
    Public FirstTrans As Integer
    Public LastTrans As Integer
    Public NextTrans As Integer
    Public PreviousTrans As Integer
    Public CurrTrans As Integer
    Public Status As String
    Public TimerCounter As Integer
    Public ColorAlert As Boolean
    Public EditMode As Boolean
    ''' <summary>
    ''' This array is Private, unlike the state above, and stays Nothing until code in the class
    ''' fills it, so any read must allow for a missing reference.
    ''' </summary>
    Private mExcelProcesses() As Process
End Class
