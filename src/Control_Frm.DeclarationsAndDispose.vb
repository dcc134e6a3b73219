' Holds the form's public state, including edit and create flags, interval counters, expand levels
' and a node index that starts at -1, plus its constructor and a dispose that frees designer
' components before the base form.
Partial Public Class Control_Frm
    Inherits Form

#Region " DECLARATIONS "

    Public CTVSNodeIndex As Integer = -1
    Public ExpandLevel As Integer = 3
    Public CustExpandLevel As Integer = 1

    Public EditMode As Boolean = False
    Public CreateMode As Boolean = False
    Public IndicatorInterval As Integer = 0
    Public OBRecordInterval As Integer = 0
    Public IntervalCount As Integer = 0
    Public AR_ID As String = "101"
    Public FormLoaded As Boolean = False

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if disposing the component
            ' container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer

End Class
