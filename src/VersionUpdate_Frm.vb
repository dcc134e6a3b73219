''' <summary>
''' Checks whether the running program is current by downloading a version text file from the site
''' at URL and comparing it to Application.ProductVersion, then lets the user open the installer
''' download and close the program. Loading the form reads the stored settings, sets the checkbox
''' from VersionUpdate and runs the check at once. Ticking or clearing the checkbox afterwards saves
''' the choice under Username.
''' </summary>
Public Class VersionUpdate_Frm

    ''' <summary>
    ''' Stays False until Load starts; the checkbox handler saves nothing while it is False.
    ''' </summary>
    Public FormLoaded As Boolean = False

    Public Sub CheckForUpdates()
        On Error GoTo ErrHand

        Dim req As System.Net.HttpWebRequest = System.Net.HttpWebRequest.Create(URL & "/uploads/9/1/8/6/91865302/version.txt")
        Dim response As System.Net.HttpWebResponse = req.GetResponse()
        Dim sr As System.IO.StreamReader = New System.IO.StreamReader(response.GetResponseStream())
        Dim newestversion As String = sr.ReadToEnd()
        sr.Close()
        ' An open response keeps its connection, and with two kept the next check waits out its timeout.
        response.Close()
        Dim AppVersion As String = Application.ProductVersion

        If newestversion.Contains(AppVersion) Then
            Status_Lbl.Text = "No version update found! This is the most recent version of ELLEVIO."
            CancelOk_Btm.Text = "Ok"
        Else
            Status_Lbl.Text = "A new version of ELLEVIO is available. Would you like to install it?"
            Install_Btm.Enabled = True
        End If

        Exit Sub

' Any failure in the request or the read lands here and opens the downloads page in the browser
' instead.
ErrHand:
        Status_Lbl.Text = "ELLEVIO was unable to check for version update! Please check ELLEVIO website for the newest version available for download."
        System.Diagnostics.Process.Start("xdg-open", URL & "/downloads")
    End Sub

    Private Sub CancelOk_Btm_Click(sender As Object, e As EventArgs) Handles CancelOk_Btm.Click
        Me.Close()
    End Sub

    Private Sub Install_Btm_Click(sender As Object, e As EventArgs) Handles Install_Btm.Click
        On Error GoTo ErrHand
        Dim InstallAnswer = MsgBox("ELLEVIO will need to exit in order to install the updates. Please make sure all in progress entries are saved first." + vbNewLine + vbNewLine + "Would you like to proceed?", MsgBoxStyle.YesNoCancel, "Version Update")
        ' Only Yes goes ahead; No and Cancel leave the form open.
        If InstallAnswer = MsgBoxResult.Yes Then
            System.Diagnostics.Process.Start("xdg-open", URL & "/uploads/9/1/8/6/91865302/ellevio_setup.exe")
            ' Set before Main_Frm.Close so the flag is already in place when the main form closes.
            CloseForVerUpdate = True
            Me.Close()
            Main_Frm.Close()
        End If
        Exit Sub

ErrHand:
        MsgBox("An error has occured! Please try again latter")
        Me.Close()
    End Sub

    Private Sub VersionUpdate_Frm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FormLoaded = True
        GetSettings()
        VersionUpdate_Chx.Checked = VersionUpdate
        CheckForUpdates()
    End Sub

    Private Sub VersionUpdate_Chx_CheckedChanged(sender As Object, e As EventArgs) Handles VersionUpdate_Chx.CheckedChanged
        'If form is initializing, exit routine
        On Error Resume Next
        If FormLoaded = False Then Exit Sub
        SaveSettings(Username, "VersionUpdate", VersionUpdate_Chx.Checked, "", 0, 0D)
    End Sub

End Class
