' Declares a Windows form that keeps its buttons, panels and image list as WithEvents fields, so
' handlers can bind to them with Handles clauses, and frees its designer component container when
' it is disposed.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainC_Frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents InitialSetup_Btm As System.Windows.Forms.Button
    Friend WithEvents VerSelection2_Pnl As System.Windows.Forms.Panel
    Friend WithEvents NewCustomer_Btm As System.Windows.Forms.Button
    Friend WithEvents NewAccount_Btm As System.Windows.Forms.Button
    Friend WithEvents VerSelection_Pnl As System.Windows.Forms.Panel
    Friend WithEvents View_Pnl As System.Windows.Forms.Panel
    Friend WithEvents ViewTopCustomers_Btm As System.Windows.Forms.Button
    Friend WithEvents ViewBS_Btm As System.Windows.Forms.Button
    Friend WithEvents ViewPnL_Btm As System.Windows.Forms.Button
    Friend WithEvents ViewChartMtlySalesr_Btm As System.Windows.Forms.Button
    Friend WithEvents ViewUnpaidSI_Btm As System.Windows.Forms.Button
    Friend WithEvents InitialSetup_Pnl As System.Windows.Forms.Panel
    Friend WithEvents CompanyInfo_Btm As System.Windows.Forms.Button
    Friend WithEvents DBConnection_Btm As System.Windows.Forms.Button
    Friend WithEvents ImportCustomers_Btm As System.Windows.Forms.Button
    Friend WithEvents ImportOB_Btm As System.Windows.Forms.Button
    Friend WithEvents FiscalYear_Btm As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ViewUnappliedRC_Btm As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button

    ''' <summary>
    ''' Public and never set here, so it starts at 0 until other code assigns it.
    ''' </summary>
    Public BtmCount As Integer
    ''' <summary>
    ''' Starts as Nothing until other code assigns it.
    ''' </summary>
    Public PanelSelect As String

    ''' <summary>
    ''' InitializeComponent runs before the constructor returns.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs even if disposing the components
        ' throws.
        Try
            ' Components are touched only on an explicit Dispose, which passes True, and only when
            ' the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
