''' <summary>
''' The splash screen that the application model shows while Main_Frm is created: the product's
''' title and version.
''' </summary>
Public Class SplashScreen1
    Inherits System.Windows.Forms.Form

    Friend WithEvents Title_Lbl As System.Windows.Forms.Label
    Friend WithEvents Version_Lbl As System.Windows.Forms.Label

    ''' <summary>
    ''' Builds both labels in code rather than from a designer file, then adds them to the form; a
    ''' label left out of Controls would not be drawn.
    ''' </summary>
    Public Sub New()
        Me.Title_Lbl = New System.Windows.Forms.Label()
        Me.Version_Lbl = New System.Windows.Forms.Label()
        Me.Title_Lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.0!, System.Drawing.FontStyle.Bold)
        Me.Title_Lbl.ForeColor = System.Drawing.Color.SkyBlue
        Me.Title_Lbl.Location = New System.Drawing.Point(20, 40)
        ' The title spans x 20 to 380 and the version spans x 24 to 384, so both fit inside the
        ' 400-pixel-wide client area.
        Me.Title_Lbl.Size = New System.Drawing.Size(360, 40)
        Me.Title_Lbl.Text = My.Application.Info.Title
        Me.Version_Lbl.ForeColor = System.Drawing.Color.Silver
        Me.Version_Lbl.Location = New System.Drawing.Point(24, 90)
        Me.Version_Lbl.Size = New System.Drawing.Size(360, 20)
        Me.Version_Lbl.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        Me.BackColor = System.Drawing.Color.FromArgb(45, 45, 48)
        Me.ClientSize = New System.Drawing.Size(400, 160)
        Me.Controls.Add(Me.Title_Lbl)
        Me.Controls.Add(Me.Version_Lbl)
        ' With no border the form has no title bar or frame.
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    End Sub
End Class
