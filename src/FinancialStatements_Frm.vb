' Defines the window that presents financial statements: a grid whose text columns hold account
' id, name, description, level, type, parent and expansion state, plus toolbar buttons,
' expand-level menu items and a context menu. It also holds public settings for the report, such
' as number format, decimals, level colors and filter state, which other code sets on the
' instance. The constructor builds the controls, and Dispose tears them down through the
' components container.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FinancialStatements_Frm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure base disposal still runs if disposing the components
        ' throws.
        Try
            ' Components are released only on an explicit Dispose, when disposing is True, and
            ' only when the container exists, since components may be Nothing.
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
    ''' With WithEvents, handlers can bind through Handles clauses, and assigning a new object to
    ''' one of these fields moves those bindings to it.
    ''' </summary>
    Friend WithEvents ExpandLevel2_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpandLevel3_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpandLevel4_Btm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsOnly_Mitem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Hideselecteditems_CMItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeepOnlySelectedItemsCMItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountsOnly_CMItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Parent_ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Expanxed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Acc_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Account As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Acc_Desc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LevelA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Parent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Expanded As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Grid_Pnl As System.Windows.Forms.Panel
    Friend WithEvents Buttons_Tsp As System.Windows.Forms.ToolStrip
    Friend WithEvents ExportToExcel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents AutoRefresh_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Run_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Reset_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape

#Region "DECLARAtIONS"
    ''' <summary>
    ''' With no initializer, String fields such as this one start as Nothing, so code reading them
    ''' must handle that until they are assigned.
    ''' </summary>
    Public FiscalYear As String
    Public AccFiltered As Boolean = False 'Indicates whether the report has been filtered
    Public FilterStatType As String 'Stores the statement type after a filter is applied
    Public NumFormat As String
    ''' <summary>
    ''' Decimals starts at 0 until assigned.
    ''' </summary>
    Public Decimals As Integer
    Public ShowAsCurr As Boolean
    Public ExcludeZeros As Boolean
    Public Table1 As String
    Public Table2 As String
    Public Type1 As String
    Public Type2 As String
    Public ViewStatus As String
    ''' <summary>
    ''' Color is a structure, so each of these starts as Color.Empty rather than Nothing until code
    ''' assigns it.
    ''' </summary>
    Public Level1Color, Level2Color, Level3Color, Level4Color As Color
    Public ReportNumAlignment As String
    Public Level1FontColor, Level2FontColor, Level3FontColor, Level4FontColor, PLCalcColor, PLCalcFontColor As Color
    Public ExpandLevel As Integer 'Stores the max level to be expand
    Public AccountsOnly As Boolean = False 'Shows the all the lowest accounts level or only what has been expanded
    ''' <summary>
    ''' FormLoaded starts False and is set elsewhere, so handlers can tell setup apart from user
    ''' actions.
    ''' </summary>
    Public FormLoaded As Boolean = False
    ''' <summary>
    ''' AutoRefresh has no initializer, so it starts False, the same as the Booleans that set it
    ''' explicitly.
    ''' </summary>
    Public AutoRefresh As Boolean


#End Region

    ''' <summary>
    ''' Field initializers such as AccFiltered and AccountsOnly run before this body, so they
    ''' already hold False when InitializeComponent creates the controls. No control field may be
    ''' used before that call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
