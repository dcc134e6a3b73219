' Builds the form's controls through InitializeComponent when constructed, and on disposal
' releases its component container before handing off to the base form.
Partial Public Class SI_Frm
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Private Item As New System.Windows.Forms.DataGridViewTextBoxColumn()
    ''' <summary>
    ''' These columns are created by field initializers, so they already exist when the constructor
    ''' calls InitializeComponent.
    ''' </summary>
    Private Desc As New System.Windows.Forms.DataGridViewTextBoxColumn()
    Private Qty As New System.Windows.Forms.DataGridViewTextBoxColumn()
    Private UnitPrice As New System.Windows.Forms.DataGridViewTextBoxColumn()
    Private Total As New System.Windows.Forms.DataGridViewTextBoxColumn()

    Public EditMode As Boolean = False

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False, the call comes from finalization and managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is always disposed, even if releasing the
            ' components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
