' Declares the child controls of a Windows Forms form, as one part of a partial class, together
' with public string and integer fields that other code reads and writes directly.
Imports Microsoft.Office
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Threading
Imports System.Data.OleDb
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Math

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Control_Frm
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on these fields receive the controls' events;
    ''' assigning a new control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents DBFolder_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents OB_Btm As System.Windows.Forms.Button
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents TaxRate_Txt As System.Windows.Forms.TextBox
    Friend WithEvents TaxRate_Lbl As System.Windows.Forms.Label
    Friend WithEvents DBConfigCancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents DBConfigSave_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents DBConfigEdit_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents DBConnStatus_Lbl As System.Windows.Forms.Label
    Friend WithEvents OBCancel_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents OBSave_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents OBUpload_Btm As System.Windows.Forms.ToolStripButton
    Friend WithEvents VersionUpdate_Chx As System.Windows.Forms.CheckBox
    Friend WithEvents Label25 As System.Windows.Forms.Label

    ''' <summary>
    ''' These public fields have no validation; strings start as Nothing and integers as 0 until
    ''' assigned.
    ''' </summary>
    Public NewInfo As String
    Public ControlFrmBeforePnl As String
    ''' <summary>
    ''' Hides the inherited Control.Name property, so code holding a Control_Frm reference reads and
    ''' writes this field instead of the form's name.
    ''' </summary>
    Public Name As String
    Public SelectedNode As String
    Public ParentNodeIndex As Integer
    Public NodeIndex As Integer
    Public UploadAccType As String
    Public COAEntryType As String
    Public FYFirstPeriod As Integer
    Public FYindex As Integer
    Public FormTxt As String
End Class
