' Declares the controls for one part of the partial form class SI_Frm, along with public fields
' that any code holding a reference to the form can read and set. Each control is declared
' WithEvents, so Handles clauses in the class can bind event handlers to it. The fields have no
' initializers, so they start at their type defaults.
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' A WithEvents field can be reassigned, and Visual Basic then moves any Handles-clause
    ''' handlers from the old control to the new one, so handlers stay attached when these fields
    ''' get new values.
    ''' </summary>
    Friend WithEvents Order_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CustomerPhoneNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyPhoneNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DueDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents DueDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents PaymentTerms_Txt As System.Windows.Forms.TextBox
    Friend WithEvents PaymentTerms_Lbl As System.Windows.Forms.Label
    Friend WithEvents Salesperson_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Salesperson_Lbl As System.Windows.Forms.Label
    Friend WithEvents Job_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Job_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustomerZipCode_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyZipCode_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustomerCity_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustomerStreetNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents CustomerName_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyCity_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CompanyStreet_Lbl As System.Windows.Forms.Label
    Friend WithEvents CompanyName_Lbl As System.Windows.Forms.Label
    Friend WithEvents Total_Pnl As System.Windows.Forms.Panel
    Friend WithEvents TaxOverride_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents Total_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Tax_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Subtotal_Lbl As System.Windows.Forms.Label
    Friend WithEvents Subtotal As System.Windows.Forms.Label
    Friend WithEvents CustomerID_Txt As System.Windows.Forms.TextBox
    Friend WithEvents CustomerID_Lbl As System.Windows.Forms.Label
    Friend WithEvents InvoiceDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents InvoiceDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents InvoiceNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents InvoiceNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents Seperator_Pnl As System.Windows.Forms.Panel
    Friend WithEvents txtEdit As System.Windows.Forms.TextBox
    Friend WithEvents DG_Entry As System.Windows.Forms.DataGridView
    Friend WithEvents Focus_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolTip2 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripDropDownMenu1 As System.Windows.Forms.ToolStripDropDownMenu
    Friend WithEvents FindSO_Btm As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents SalesOrder_Txt As System.Windows.Forms.TextBox
    Friend WithEvents SalesOrder_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransID_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Tax_Lbl As System.Windows.Forms.LinkLabel

    ''' <summary>
    ''' Until assigned, String fields such as TransType are Nothing rather than an empty string, so
    ''' reading their Length or calling their methods fails until a value is set.
    ''' </summary>
    Public TransType As String
    Public Period As String
    Public OldPeriod As String
    Public TransNo As Integer
    Public TransID As String
    Public RowIndex As Integer
    Public NewInfo As String
    Public InfoAll As String
    ''' <summary>
    ''' In a comma list such as this one, every name takes the single As type, so TotalTotals and
    ''' TransTotal are both Decimal. Decimal holds base-ten amounts exactly, so 0.1 + 0.2 gives
    ''' exactly 0.3.
    ''' </summary>
    Public TotalTotals, TransTotal As Decimal
    Public InvSubtotal, InvTax, InvTotal As Decimal
    ''' <summary>
    ''' These three share the Decimal type of the Inv fields above, so values can be copied between
    ''' the two sets without conversion or rounding.
    ''' </summary>
    Public BeforeEditInvSubtotal, BeforeEditInvTax, BeforeEditInvTotal As Decimal
    Public FiscalYear As String
    Public TransMonth As Integer
    ''' <summary>
    ''' All five start at zero, so code that reads them before they are set gets 0 rather than an
    ''' error.
    ''' </summary>
    Public FirstTrans, LastTrans, NextTrans, PreviousTrans, CurrTrans As Integer
    Public Status As String
    Public TimerCounter As Integer
    Public ColorAlert As Boolean

#Region "Export"
    ''' <summary>
    ''' The array is declared without a size, so it stays Nothing until a whole array is assigned to
    ''' it. Code must test for Nothing before reading its Length or looping over it.
    ''' </summary>
    Private mExcelProcesses() As Process

#End Region

End Class
