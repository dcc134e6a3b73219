' Partial form class that declares the transaction screen's labels, text box, toolbar button and
' totals panel, its grid column objects, and public fields for period, numbering, totals and edit
' state.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class JE_Frm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws.
        Try
            ' The container is released only on an explicit Dispose call, and it stays Nothing
            ' when the designer added no components.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Origin_Lbl As System.Windows.Forms.Label
    Friend WithEvents TransID_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Copy_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Total_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TotalCheck_Lbl As System.Windows.Forms.Label
    Friend WithEvents TotalCr_Lbl As System.Windows.Forms.Label
    Friend WithEvents TotalDr_Lbl As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label

#Region " Declarations "
    ''' <summary>
    ''' Field initializers run inside New before InitializeComponent, so these column objects exist
    ''' before any control does.
    ''' </summary>
    Dim Acc_cmb As New DataGridViewComboBoxColumn
    Dim Account As New DataGridViewTextBoxColumn
    Dim AccID As New DataGridViewTextBoxColumn
    Dim DrCR As New DataGridViewComboBoxColumn
    Dim Amount As New DataGridViewTextBoxColumn
    Dim Desc As New DataGridViewTextBoxColumn

    Public FiscalYear As String
    Public TransMonth As Integer
    Public TransType As String
    Public TransNo As Integer
    Public Period As String
    Public OldPeriod As String
    Public TransID As String
    Public RowIndex As Integer
    Public NewInfo As String
    Public InfoAll As String
    ''' <summary>
    ''' Decimal keeps money sums free of binary rounding, and all four start at 0.
    ''' </summary>
    Public TotalAmounts, TransAmount, TotalDr, TotalCr As Decimal

    Public BeforeEditInvSubtotal, BeforeEditInvTax, BeforeEditInvTotal As Decimal


    Public FirstTrans, LastTrans, NextTrans, PreviousTrans, CurrTrans As Integer
    Public EditMode As Boolean


    ''' <summary>
    ''' Add throws on a duplicate key, while the indexer overwrites the existing value.
    ''' </summary>
    Public LineAmount As New Dictionary(Of Integer, Decimal) 'for calculations/validation in grid, and passing to reports. represents final amount per transaction line.

    ''' <summary>
    ''' Each new instance starts with Origin set to "New".
    ''' </summary>
    Public Origin As String = "New"
#End Region

    ''' <summary>
    ''' The WithEvents controls stay Nothing until InitializeComponent creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
