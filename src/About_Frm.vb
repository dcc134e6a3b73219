''' <summary>
''' About dialog that shows the application's version on load, closes from the OK button, and opens
''' a licence form chosen by Main_Frm.AppVersion when Label2 is clicked.
''' </summary>
Public Class About_Frm

    Private Sub Close_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ok_Btm.Click
        On Error Resume Next

        Me.Close()

    End Sub


    Private Sub WebLink_Lbl_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        On Error Resume Next

        ' Hands GlobalSubs.URL to the system's default handler; On Error Resume Next discards any
        ' failure to launch it.
        Process.Start(GlobalSubs.URL)

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        On Error Resume Next

        ' Trial copies show their own licence form; every other value of AppVersion gets the full
        ' one.
        If Main_Frm.AppVersion = "Trial" Then
            ' ShowDialog is modal, so the About form waits until the licence form closes.
            License2_Frm.ShowDialog()
        Else
            License_Frm.ShowDialog()
        End If

    End Sub

    Private Sub About_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Version.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
    End Sub

    Private Sub LabelCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCopyright.Click

    End Sub

    Private Sub Version_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Version.Click

    End Sub

End Class
