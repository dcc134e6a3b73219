' On each activation, reloads settings (initial settings only when a database is connected),
' updates the main form's caption, navigation controls and status, and refreshes the fiscal year
' list: edit mode rebuilds it keeping the current year, while new entries showing the placeholder
' get it populated.
Partial Public Class SI_Frm
  Inherits System.Windows.Forms.Form

  Private Sub SI_FrmActivated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
    Try
      If DBConnected Then
        InitialSettings.GetInitialSettings()
      End If
      Settings.GetSettings()
      Main_Frm.FormTxt.Text = Me.Text
      ActivateMainMenu()

      Main_Frm.Back_Btm.Enabled = True
      Main_Frm.Home_Btm.Enabled = True
      Main_Frm.Home_Tsm.Enabled = True
      Main_Frm.Back_Tsm.Enabled = True

      Main_Frm.ToolStripStatusLabel.Text = "Ready"

      TransNo_Txt.Focus()

      If (EditMode = True) And (FiscalYear_Cbx.Text <> "") Then
        ' Saved before clearing the items so the same year can be put back once the list is
        ' rebuilt.
        FiscalYear = FiscalYear_Cbx.Text
        FiscalYear_Cbx.Items.Clear()
        If InitialSettings.FYSet = True Then
          For i As Integer = 0 To (InitialSettings.FYs.Count - 1)
            FiscalYear_Cbx.Items.Add(InitialSettings.FYs(i))
          Next
          FiscalYear_Cbx.Text = FiscalYear
        End If
      End If

      If (EditMode = False) And (FiscalYear_Cbx.Text = "...Setup...") Then
        PopulateFiscalYear()
      End If
    Catch ex As Exception
      ' Any failure is shown in the status bar instead of being raised.
      Main_Frm.ToolStripStatusLabel.Text = "Error: " & ex.Message
    End Try
  End Sub
End Class
