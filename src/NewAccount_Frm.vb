' Windows Forms dialog whose constructor builds the designer's controls, whose Dispose override
' releases the designer component container before the base form, and whose public fields hold
' values that outside code reads and writes on the form instance.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NewAccount_Frm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The components are released only on an explicit Dispose call, when disposing is
            ' True.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base Dispose still runs if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' CTVSNodeIndex starts at -1, while the string fields start as Nothing.
    ''' </summary>
    Public CTVSNodeIndex As Integer = -1, NewInfo As String, ControlFrmBeforePnl As String, Name As String
    Public SelectedNode As String, ParentNodeIndex As Integer, NodeIndex As Integer, ExpandLevel As Integer = 3, CustExpandLevel As Integer = 2
    Public EditMode As Boolean = False, CreateMode As Boolean = False
    Public IndicatorInterval As Integer = 0, OBRecordInterval As Integer = 0, IntervalCount As Integer = 0
    Public UploadAccType As String, COAEntryType As String
    ''' <summary>
    ''' AR_ID starts as the string "101", and both fiscal-year integers start at 0.
    ''' </summary>
    Public AR_ID As String = "101", FYFirstPeriod As Integer, FYindex As Integer

    Public FormTxt As String, TypeText As String

End Class
