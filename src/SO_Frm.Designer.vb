Partial Class SO_Frm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Item = New DataGridViewTextBoxColumn()
        Desc = New DataGridViewTextBoxColumn()
        Qty = New DataGridViewTextBoxColumn()
        UnitPrice = New DataGridViewTextBoxColumn()
        Total = New DataGridViewTextBoxColumn()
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
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private Item As DataGridViewTextBoxColumn
    Private Desc As DataGridViewTextBoxColumn
    Private Qty As DataGridViewTextBoxColumn
    Private UnitPrice As DataGridViewTextBoxColumn
    Private Total As DataGridViewTextBoxColumn
End Class
