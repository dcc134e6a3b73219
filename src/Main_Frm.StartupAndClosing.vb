' Sets up the main MDI window when it loads and asks for confirmation when it closes. On load it
' whitens the MDI client area, warns if another process of the same name is running, and copies
' system files and checks the database. If the database is connected, it loads the user and
' settings. Trial builds then enforce an expiry date. Next it sizes the window and shows MainC_Frm
' as a child. Finally it either starts first-run setup or compares the product version with a
' downloaded version text. Any exception inside the load Try silently skips the remaining steps.
#Region "Imports"
Imports System.IO
Imports System.Net
Imports ADODB
Imports System.IO.Directory
Imports System.Data.OleDb
#End Region

Partial Public Class Main_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only an explicit Yes lets the form close, while No or Cancel keeps it open. When
    ''' CloseForVerUpdate is set, the prompt is skipped so closing goes ahead directly.
    ''' </summary>
    Private Sub Main_Frm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error Resume Next
        If Not CloseForVerUpdate Then
            If MsgBox("Are you sure that you want to exit?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                e.Cancel = False
            Else
                e.Cancel = True
            End If
        Else
            e.Cancel = False
        End If
    End Sub

    ''' <summary>
    ''' Holds the MdiClient that Windows Forms adds to host child forms; BackGround finds it by
    ''' scanning Controls.
    ''' </summary>
    Private WithEvents mdiClientControl As MdiClient
    Private Sub BackGround()
        On Error Resume Next
        For Each c As Control In Me.Controls
            If TypeOf c Is MdiClient Then
                mdiClientControl = CType(c, MdiClient)
            End If
        Next
        ' If no MdiClient was found this reference is Nothing, and On Error Resume Next passes
        ' over the error.
        mdiClientControl.BackColor = Color.White
    End Sub

    Private Sub Main_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Search_Txt.TextBox.MinimumSize = Search_Txt.Size
            BackGround()
            Navigation_Tsp.Width = Me.Width


            ' Counts running processes sharing this process name. Two or more means another copy
            ' is already running.
            If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
                MessageBox.Show("Another Instance of ELLEVIO is already running!", "ELLEVIO", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                ' Answering No at the exit question cancels the exit; the start then goes on, with
                ' its checks.
                Dim ExitArgs As New System.ComponentModel.CancelEventArgs
                Application.Exit(ExitArgs)
                If Not ExitArgs.Cancel Then Exit Sub
            End If

            'Make sure that the code below finishes before loading the rest of the codes.
            CopySysFiles()
            DBCheck()

            GetUserName()
            ' User name, initial settings and window title are loaded only when the database check
            ' succeeded.
            If DBConnected Then
                GetUserName()
                InitialSettings.GetInitialSettings()
                GetSettings()
                If Not InitialSettings.CompanyName = "" Then Me.Text = InitialSettings.CompanyName + " - ELLEVIO"
            End If
            If AppVersion = "Trial" Then
                Trial_Version_2()
                CheckVersion_Tsm.Visible = True
            End If

            FormTxt.AutoSize = True

            ' WorkingArea excludes the taskbar, so the window fills the usable screen.
            Me.Width = SystemInformation.WorkingArea.Size.Width
            Me.Height = SystemInformation.WorkingArea.Size.Height

            My.Forms.MainC_Frm.MdiParent = Me
            My.Forms.MainC_Frm.Show()


            ' An empty FolderPath is treated as a first run.
            If FolderPath = "" Then
                If MsgBox("Welcome! Thanks for installing ELLEVIO" & vbNewLine & vbNewLine & "Some Initial Setup are required. These settings will just take few seconds to complete would you like to start now?", MsgBoxStyle.YesNoCancel, "ELLEVIO") = MsgBoxResult.Yes Then
                    ' Setup starts only when Control_Frm is not editing or creating an entry. Its
                    ' buttons are then clicked in order: initial setup, then database
                    ' configuration.
                    If Not My.Forms.Control_Frm.EditMode And Not My.Forms.Control_Frm.CreateMode Then
                        My.Forms.Control_Frm.Close()
                        My.Forms.Control_Frm.MdiParent = Me
                        My.Forms.Control_Frm.Show()
                        My.Forms.Control_Frm.Focus()
                        My.Forms.Control_Frm.InitialSetup_Btm.PerformClick()
                        My.Forms.Control_Frm.DBConfig_Btm.PerformClick()
                    Else
                        My.Forms.Control_Frm.Focus()
                        Console.Beep()
                        ToolStripStatusLabel.Text = "An entry is currently in progress! Please save your entry and try again."
                        InfoTimer.Enabled = True
                    End If
                End If
            Else
                Dim request As HttpWebRequest = WebRequest.Create(URL & "/uploads/9/1/8/6/91865302/version.txt")
                Dim response As HttpWebResponse = request.GetResponse()
                Dim sr As StreamReader = New StreamReader(response.GetResponseStream)
                Dim newestversion As String = sr.ReadToEnd()
                sr.Close()
                response.Close()
                Dim currentversion As String = Application.ProductVersion

                If Not newestversion.Contains(currentversion) And Settings.VersionUpdate Then
                    My.Forms.VersionUpdate_Frm.ShowDialog()
                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The static cursor makes RecordCount reliable. An empty TV table starts the trial; otherwise
    ''' the stored Expiration is compared with now.
    ''' </summary>
    Sub Trial_Version_2()
        On Error Resume Next
        Dim DBConnection2 As New Connection
        Dim rs2 As New Recordset
        Dim sqltr As String

        sqltr = "select * from TV"


        With DBConnection2
            .ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>"
            .Open()
        End With
        rs2.Open(sqltr, DBConnection2, CursorTypeEnum.adOpenStatic, LockTypeEnum.adLockOptimistic)
        If rs2.RecordCount > 0 Then
            ' Past expiry, End terminates the application whatever the answer.
            If Date.Now > rs2.Fields("Expiration").Value Then
                If MsgBox("Your Trial Version has expired! Would you like to Purchase Spend Control Solution?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                End If
                End
            End If
        Else
            rs2.AddNew()
            ' On first run the expiry is set to 30 days ahead, so a start on day 0 expires after
            ' day 30.
            rs2.Fields("Expiration").Value = Date.Now.AddDays(30)
            rs2.Update()
        End If
    End Sub
End Class
