' Holds the designer-created controls and the public state for a form that enters a transaction
' with debit and credit totals, invoice and payment due dates and record details such as origin,
' creator and update time. Public fields carry the fiscal year, month, transaction type and
' number, navigation markers and running decimal totals. Two integer-keyed dictionaries hold
' per-key debit and credit amounts. Grid column objects are created with each form instance, ready
' to be attached to a DataGridView.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Data.OleDb
Imports System.Windows.Forms.DataVisualization.Charting

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Field initializers such as the dictionaries, Origin and the grid columns run before this
    ''' body, so they already exist when InitializeComponent runs.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form releases its handle and child controls even
        ' if disposing the component container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed objects like
            ' the container must not be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets event handlers bind to these controls through Handles clauses.
    ''' </summary>
    Friend WithEvents InvoiceNo_Txt As System.Windows.Forms.TextBox
    Friend WithEvents InvoiceNo_Lbl As System.Windows.Forms.Label
    Friend WithEvents Cr_Entry As System.Windows.Forms.DataGridView
    Friend WithEvents GridCtr2_Pnl As System.Windows.Forms.Panel
    Friend WithEvents SelectCrAcc_Btm As System.Windows.Forms.Button
    Friend WithEvents PLugCrDiff_Btm As System.Windows.Forms.Button
    Friend WithEvents Cr_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CrAccount_Lbl As System.Windows.Forms.Label
    Friend WithEvents TotalCheck_Lbl As System.Windows.Forms.Label
    Friend WithEvents TotalCr_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TotalDr_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DrAccount_Lbl As System.Windows.Forms.Label
    Friend WithEvents txtEdit2 As System.Windows.Forms.TextBox
    Friend WithEvents Cr_Lbl As System.Windows.Forms.Label
    Friend WithEvents Dr_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents InvoiceDueDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents InvoiceDueDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents PaymentDueDate_Dtp As System.Windows.Forms.DateTimePicker
    Friend WithEvents PaymentDueDate_Lbl As System.Windows.Forms.Label
    Friend WithEvents Total_Pnl As System.Windows.Forms.Panel
    Friend WithEvents DeleteCrRow_Btm As System.Windows.Forms.Button
    Friend WithEvents ClearCrGrid_Btm As System.Windows.Forms.Button
    Friend WithEvents Info_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Origin_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LastUpdated_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CreatedBy_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DateCreated_Lbl As System.Windows.Forms.Label

    'General Explanation Variables
    Public FiscalYear As String
    Public TransMonth As Integer
    Public TransType As String
    Public TransNo As Integer
    Public Period As String
    Public OldPeriod As String
    Public TransID As String
    Public RowIndex As Integer
    Public CurrentCell As DataGridViewCell
    Public SelectionMode As Boolean
    Public NewInfo As String
    Public InfoAll As String
    Public TotalAmounts As Decimal
    Public TransAmount As Decimal
    Public TotalDr As Decimal
    Public TotalCr As Decimal
    Public OldTaxAmount As Decimal

    'Transaction Indicators
    Public FirstTrans As Integer
    Public LastTrans As Integer
    Public NextTrans As Integer
    Public PreviousTrans As Integer

    'Connector
    Public CurrTrans As Integer
    Public EditMode As Boolean

    'Dictionary
    Public LineDrAmount As New Dictionary(Of Integer, Decimal)
    Public LineCrAmount As New Dictionary(Of Integer, Decimal)

    ''' <summary>
    ''' A newly constructed form reports the origin "New" until other code assigns a different
    ''' value.
    ''' </summary>
    Public Origin As String = "New"

    'General Explanation Variables
    Public DrAccount As String
    Public CrAccount As String
    Public GridType As String
    Public CurrentTransType As String

    'Components of a Data Grid view

    'Drillable
    Private Acc_cmb As New DataGridViewComboBoxColumn
    Private Account As New DataGridViewTextBoxColumn
    Private AccID As New DataGridViewTextBoxColumn
    Private Account2 As New DataGridViewTextBoxColumn
    Private AccID2 As New DataGridViewTextBoxColumn

    'Either
    Private DrCR As New DataGridViewTextBoxColumn
    Private DrCr2 As New DataGridViewTextBoxColumn
    Private Amount As New DataGridViewTextBoxColumn
    Private Amount2 As New DataGridViewTextBoxColumn
    Private Tax As New DataGridViewTextBoxColumn
    Private Total As New DataGridViewTextBoxColumn
    Private Desc As New DataGridViewTextBoxColumn
    Private Desc2 As New DataGridViewTextBoxColumn
    ''' <summary>
    ''' A button column shows a clickable button in each row. Clicks arrive through the grid's
    ''' CellContentClick event, not through the column itself.
    ''' </summary>
    Private AutoCalculateAmt As New DataGridViewButtonColumn

End Class
