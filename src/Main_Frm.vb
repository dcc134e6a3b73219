' Declares the main window's command surface: its menu items, separators, a drop-down button, an
' image list and an MDI client area, plus a few public counters and strings that any code holding
' the form can read or set. The controls are Friend WithEvents fields, so Handles clauses can wire
' them to handlers and any code in the assembly can reach them.
Imports System.Threading
Imports System.Data.OleDb

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main_Frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each ToolStripMenuItem raises Click when chosen. WithEvents lets a Handles clause attach to
    ''' it, and assigning a new item to the field moves that binding to the new item.
    ''' </summary>
    Friend WithEvents Print_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreview_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Exit_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Cancel_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Back_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Home_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Validate_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToExcel_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToPDF_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Reverse_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewJE_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewGE_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents View_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewChartMtlySalesr_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewTopCustomers_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewUnpaidSI_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewBS_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewPnL_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewUnappliedRC_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InitialSetup_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyInfo_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiscalYear_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportCustomers_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportOB_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents Run_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Documentation_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DBConnection_Tsm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' This is a ToolStripDropDownButton rather than a menu item, so its entries live in its own
    ''' DropDownItems collection.
    ''' </summary>
    Friend WithEvents OpenedForms_Btm As System.Windows.Forms.ToolStripDropDownButton

    ''' <summary>
    ''' This field is private, so only this class can change it. Like the public Integer fields
    ''' below, it starts at 0, while the String fields start as Nothing until they are assigned.
    ''' </summary>
    Private m_ChildFormNumber As Integer
    Public SaveCounter As Integer
    Public Tip As String
    Public Tip_Index As Integer
    Public InfoTimerX As Integer
    Public AppVersion As String
    ''' <summary>
    ''' An MdiClient is the area inside an MDI container where child forms are shown and arranged.
    ''' </summary>
    Friend WithEvents mdiClient As System.Windows.Forms.MdiClient
End Class
