''' <summary>
''' The licence agreement that About_Frm's "View License Agreement" shows for a full copy.
''' </summary>
Public Class License_Frm
    Inherits System.Windows.Forms.Form

    Friend WithEvents License_Txt As System.Windows.Forms.TextBox
    Friend WithEvents Ok_Btm As System.Windows.Forms.Button

    ''' <summary>
    ''' Builds both controls in code and sizes the form around them: the text box spans 12 + 460 =
    ''' 472, leaving a 12-pixel margin in the 484-wide client area, and the OK button's right edge
    ''' (397 + 75) lines up with it.
    ''' </summary>
    Public Sub New()
        Me.License_Txt = New System.Windows.Forms.TextBox()
        Me.Ok_Btm = New System.Windows.Forms.Button()
        Me.License_Txt.Location = New System.Drawing.Point(12, 12)
        Me.License_Txt.Multiline = True
        ' The text can be scrolled and selected but not edited.
        Me.License_Txt.ReadOnly = True
        Me.License_Txt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.License_Txt.Size = New System.Drawing.Size(460, 300)
        ' The default wording takes the application title from assembly info. License2_Frm
        ' replaces this text in its own constructor.
        Me.License_Txt.Text = "This copy of " & My.Application.Info.Title & " is licensed to its registered user for use on the computers of that user's company."
        Me.Ok_Btm.Location = New System.Drawing.Point(397, 322)
        Me.Ok_Btm.Size = New System.Drawing.Size(75, 23)
        Me.Ok_Btm.Text = "OK"
        ' Pressing Enter clicks OK, whose handler closes the form.
        Me.AcceptButton = Me.Ok_Btm
        Me.ClientSize = New System.Drawing.Size(484, 357)
        Me.Controls.Add(Me.License_Txt)
        Me.Controls.Add(Me.Ok_Btm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "License Agreement"
    End Sub

    Private Sub Ok_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Btm.Click
        Me.Close()
    End Sub
End Class

''' <summary>
''' The licence agreement of a trial copy.
''' </summary>
Public Class License2_Frm
    Inherits License_Frm

    ''' <summary>
    ''' The base constructor runs first, so License_Txt already exists here and only its text is
    ''' replaced. The layout and the OK handler are inherited.
    ''' </summary>
    Public Sub New()
        Me.License_Txt.Text = "This trial copy of " & My.Application.Info.Title & " may be used for evaluation for 30 days from its first start."
    End Sub
End Class
