' Checks a journal entry on GE_Frm before it can be saved, and handles the debit grid's account
' picker and row deletion buttons. Validate checks the transaction date against the opening
' balances date and the FiscalYears table in the Jet database. It then checks and tidies both
' grids and compares the debit and credit totals, and only when every check passes does it enable
' Save_Btm and disable Validate_Btm. Validate and the row deletion handler both call Calculate()
' after the grids change. Messages go either to a message box or to Main_Frm's status label, with
' InfoTimer enabled and the text also kept in NewInfo and InfoAll.
Imports System.Windows.Forms.DataGridView
Partial Public Class GE_Frm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves focus to Focus_Txt and marks both grids' current cells dirty, so values still being
    ''' typed are taken into account. It then rejects an empty date or one before
    ''' InitialSettings.OBFirstDay. Next it scans fiscal years in FY order for the one holding the
    ''' date: a Locked year stops, an unmatched date asks for activation, and a match jumps to label
    ''' 100. After Calculate(), any nonzero difference between TotalDr and TotalCr, a zero total, or
    ''' a nonzero TotalAmounts blocks saving. For example, debits of 100 and 50 against one credit
    ''' of 150 pass the first test.
    ''' </summary>
    Public Sub Validate()
        ' Declared outside the loops so it keeps the matched record's index after the jump to
        ' label 100. With three fiscal years, a match at i = 1 is not the last record, so the next
        ' year's OB_CF flag is checked, while a match at i = 2 skips that check. The grid loops
        ' then reuse i, walking from RowCount - 2 down to 0. They skip the last row and go
        ' backward so RemoveAt on a fully empty row does not shift rows not yet visited.
        Dim i As Integer
        ' Any runtime error jumps to label 1, which shows a generic message and closes the fiscal
        ' year recordset and connection if they are still open.
        On Error GoTo 1
10:     Dim cnn1 As New ADODB.Connection
11:     Dim cnn2 As New ADODB.Connection
12:     Dim rst1 As New ADODB.Recordset
13:     Dim rst2 As New ADODB.Recordset
14:     Focus_Txt.Focus()
15:     Dr_Entry.NotifyCurrentCellDirty(True)
16:     Cr_Entry.NotifyCurrentCellDirty(True)
17:     If TransDate_Dtp.Text = "" Then
18:         NewInfo = "Please enter the transaction date!" : System.Console.Beep()
19:         Main_Frm.ToolStripStatusLabel.Text = NewInfo : InfoAll = Main_Frm.ToolStripStatusLabel.Text
20:         TransDate_Dtp.Focus() : Main_Frm.InfoTimer.Enabled = True : Exit Sub
21:     ElseIf TransDate_Dtp.Value < InitialSettings.OBFirstDay Then
22:         MsgBox("No Transactions can be made prior to the opening balances date!" & vbCrLf & _
                   "Please select another date post the opening balances date.", vbOKOnly, Me.Text)
24:         TransDate_Dtp.Focus() : Exit Sub
25:     End If
26:     Dim SQLT1 As String = "select * from FiscalYears order by FiscalYears.FY"
27:     cnn1.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & GlobalSubs.FolderPath & GlobalSubs.DBFileName & ";Jet OLEDB:Database Password=<DatabasePassword>"
28:     cnn1.Open()
29:     rst1.Open(SQLT1, cnn1, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
30:     If rst1.RecordCount > 0 Then : rst1.MoveFirst()
31:         For i = 0 To rst1.RecordCount - 1
32:             If TransDate_Dtp.Value.Date >= rst1.Fields("FirstDayinFY").Value And TransDate_Dtp.Value.Date <= rst1.Fields("LastDayinFY").Value Then
33:                 If rst1.Fields("Status").Value <> "Locked" Then GoTo 100
34:                 MsgBox("No Transactions can be made to a locked Fiscal Year!" & vbCrLf & "Fiscal Year: " & rst1.Fields("FY").Value & " is closed.", vbOKOnly, "Journal Entry") : rst1.Close() : cnn1.Close() : TransDate_Dtp.Focus() : Exit Sub
35:             End If
36:             rst1.MoveNext()
37:         Next
39:     End If
38:     MsgBox("Activation is required for any new fiscal year! After activating the fiscal year, you will be able to post entries to it.", vbOKOnly, Me.Text) : rst1.Close() : cnn1.Close() : TransDate_Dtp.Focus() : Exit Sub
100:    FiscalYear = rst1.Fields("FY").Value : TransMonth = Month(TransDate_Dtp.Value) : FiscalYear_Cbx.Text = FiscalYear
101:    If i <> rst1.RecordCount - 1 Then : rst1.MoveNext()
102:        If rst1.Fields("OB_CF").Value = "Y" Then
103:            MsgBox("Opening Balances were previously carried forward to fiscal year " & rst1.Fields("FY").Value & "." & vbCrLf & _
                       "Please note that you will need to re-run the balances carry forward function (in control/tools/fiscal years) so ELLEVIO can calculate the correct opening balances for " & rst1.Fields("FY").Value & ".", vbOKOnly, Me.Text)
105:        End If
106:    End If
107:    rst1.Close() : cnn1.Close()
108:    Calculate()
109:    For i = Dr_Entry.RowCount - 2 To 0 Step -1
110:        If Dr_Entry(0, i).Value <> "" And Dr_Entry(1, i).Value <> "" And Dr_Entry(3, i).Value = 0 Then
111:            MsgBox("Posted amounts can not be equal to zero!", vbOKOnly, Me.Text) : Dr_Entry.CurrentCell = Dr_Entry(3, i) : Dr_Entry.CurrentCell.Selected = True : Exit Sub
112:        End If
113:        If IsNumeric(Dr_Entry(3, i).Value) Then
114:            If Dr_Entry(0, i).Value = "" Or Dr_Entry(1, i).Value = "" Then
115:                NewInfo = "Please enter the GL account for the enterred amount in this selected row!" : System.Console.Beep() : Main_Frm.ToolStripStatusLabel.Text = NewInfo
116:                Main_Frm.InfoTimer.Enabled = True : InfoAll = Main_Frm.ToolStripStatusLabel.Text : Dr_Entry.Focus() : Dr_Entry.CurrentCell = Dr_Entry.Rows(i).Cells(0) : Dr_Entry.CurrentCell.Selected = True : Exit Sub
117:            End If
118:        Else
119:            If Dr_Entry(0, i).Value <> "" Or Dr_Entry(1, i).Value <> "" Then
120:                NewInfo = "Please enter all required details in the grid!" : System.Console.Beep() : Main_Frm.ToolStripStatusLabel.Text = NewInfo
121:                Main_Frm.InfoTimer.Enabled = True : InfoAll = Main_Frm.ToolStripStatusLabel.Text : Dr_Entry.Focus() : Dr_Entry.CurrentCell = Dr_Entry.Rows(i).Cells(0) : Dr_Entry.CurrentCell.Selected = True : Exit Sub
122:            End If
123:        End If
124:        If Dr_Entry(0, i).Value = "" And Dr_Entry(1, i).Value = "" And (Not IsNumeric(Dr_Entry(3, i).Value)) Then Dr_Entry.Rows.RemoveAt(i)
125:    Next
126:    For i = Cr_Entry.RowCount - 2 To 0 Step -1
127:        If Cr_Entry(0, i).Value <> "" And Cr_Entry(1, i).Value <> "" And Cr_Entry(3, i).Value = 0 Then
128:            MsgBox("Posted amounts can not be equal to zero!", vbOKOnly, Me.Text) : Cr_Entry.CurrentCell = Cr_Entry(3, i) : Cr_Entry.CurrentCell.Selected = True : Exit Sub
129:        End If
130:        If IsNumeric(Cr_Entry(3, i).Value) Then
131:            If Cr_Entry(0, i).Value = "" Or Cr_Entry(1, i).Value = "" Then
132:                NewInfo = "Please enter the GL account for the enterred amount in this selected row!" : System.Console.Beep() : Main_Frm.ToolStripStatusLabel.Text = NewInfo
133:                Main_Frm.InfoTimer.Enabled = True : InfoAll = Main_Frm.ToolStripStatusLabel.Text : Cr_Entry.Focus() : Cr_Entry.CurrentCell = Cr_Entry.Rows(i).Cells(0) : Cr_Entry.CurrentCell.Selected = True : Exit Sub
134:            End If
135:        Else
136:            If Cr_Entry(0, i).Value <> "" Or Cr_Entry(1, i).Value <> "" Then
137:                NewInfo = "Please enter all required details in the grid!" : System.Console.Beep() : Main_Frm.ToolStripStatusLabel.Text = NewInfo
138:                Main_Frm.InfoTimer.Enabled = True : InfoAll = Main_Frm.ToolStripStatusLabel.Text : Cr_Entry.Focus() : Cr_Entry.CurrentCell = Cr_Entry.Rows(i).Cells(0) : Cr_Entry.CurrentCell.Selected = True : Exit Sub
139:            End If
140:        End If
141:        If Cr_Entry(0, i).Value = "" And Cr_Entry(1, i).Value = "" And Not IsNumeric(Cr_Entry(3, i).Value) Then Cr_Entry.Rows.RemoveAt(i)
142:    Next
143:    If TotalDr <> TotalCr Or TotalDr = 0 Or TotalCr = 0 Then
144:        MsgBox("Total Debit amounts has to be equal total credit amounts. Please check all lines and try again!", vbOKOnly, Me.Text) : Exit Sub
145:    ElseIf TotalAmounts <> 0 Then
146:        NewInfo = "Total Debits have to be equal total Credits. Please check the amounts enterred!" : Main_Frm.ToolStripStatusLabel.Text = NewInfo : System.Console.Beep()
147:        Main_Frm.InfoTimer.Enabled = True : InfoAll = Main_Frm.ToolStripStatusLabel.Text : Exit Sub
148:    Else
149:        Dr_Entry.ClearSelection() : Cr_Entry.ClearSelection()
150:        Save_Btm.Enabled = True : Validate_Btm.Enabled = False
151:        NewInfo = "The transaction is validated. Please press the Save Button to save the Entry!"
152:        Main_Frm.ToolStripStatusLabel.Text = NewInfo : InfoAll = Main_Frm.ToolStripStatusLabel.Text
153:    End If
154:    Exit Sub
1:      MsgBox("An error has occurred. Please try again later!", vbOKOnly, Me.Text)
        ' The State checks matter because the normal path closes both objects before the grid
        ' checks, so an error raised later finds them already closed.
        If rst1 IsNot Nothing AndAlso rst1.State <> ADODB.ObjectStateEnum.adStateClosed Then rst1.Close()
        If cnn1 IsNot Nothing AndAlso cnn1.State <> ADODB.ObjectStateEnum.adStateClosed Then cnn1.Close()
    End Sub

    ''' <summary>
    ''' Opens AccountList_Frm modally when the current debit cell is in column 0 or 1, passing this
    ''' form's name and DrAccount as the tag. Column 0 also sets Settings.ShowAccID to False first.
    ''' </summary>
    Private Sub SelectAcc_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectDrAcc_Btm.Click
        ' Errors are ignored, so GridType is still set even if the current cell cannot be read.
        On Error Resume Next
        If Dr_Entry.CurrentCell.ColumnIndex = 1 Then
            AccountList_Frm.FromForm = Me.Name : AccountList_Frm.AccTag = DrAccount
            ' A non-empty DrAccount locks the group filter in the account list.
            If DrAccount <> "" Then AccountList_Frm.GroupFilter_Cbx.Enabled = False
            AccountList_Frm.ShowDialog()
        ElseIf Dr_Entry.CurrentCell.ColumnIndex = 0 Then
            Settings.ShowAccID = False : AccountList_Frm.FromForm = Me.Name : AccountList_Frm.AccTag = DrAccount
            If DrAccount <> "" Then AccountList_Frm.GroupFilter_Cbx.Enabled = False
            AccountList_Frm.ShowDialog()
        End If
        ' Set after the dialog closes, whatever column was current.
        GridType = "DrGrid"
    End Sub

    ''' <summary>
    ''' Clears the whole grid when it has one row. Otherwise it removes the current row, or blanks
    ''' the five cells of the last row instead of removing it.
    ''' </summary>
    Private Sub DeleteRow_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteDrRow_Btm.Click
        On Error Resume Next
        ' With a single row, Calculate() is not called.
        If Dr_Entry.RowCount = 1 Then : Dr_Entry.Rows.Clear()
        Else
            ' Only rows above the last one are removed, since the last row is emptied instead.
            If Dr_Entry.CurrentRow.Index < Dr_Entry.RowCount - 1 Then
                If (Dr_Entry.CurrentRow Is Nothing) = False Then
                    ' Any pending edit is cancelled before the row goes, so the half-typed value
                    ' is dropped rather than committed.
                    Dr_Entry.CancelEdit() : Dr_Entry.Rows.RemoveAt(Dr_Entry.CurrentRow.Index)
                    NewInfo = "Row Deleted" : Main_Frm.InfoTimer.Enabled = True : Main_Frm.ToolStripStatusLabel.Text = NewInfo : InfoAll = Main_Frm.ToolStripStatusLabel.Text
                End If
            Else
                ' Resets columns 0 to 4 of the last row to Nothing, leaving an empty row.
                Dr_Entry(0, Dr_Entry.RowCount - 1).Value = Nothing : Dr_Entry(1, Dr_Entry.RowCount - 1).Value = Nothing
                Dr_Entry(2, Dr_Entry.RowCount - 1).Value = Nothing : Dr_Entry(3, Dr_Entry.RowCount - 1).Value = Nothing : Dr_Entry(4, Dr_Entry.RowCount - 1).Value = Nothing
            End If
            ' Totals are recalculated after either a removal or a blanking.
            Calculate()
        End If
    End Sub

    ''' <summary>
    ''' Hides the main form's status label.
    ''' </summary>
    Private Sub Close_Lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Main_Frm.ToolStripStatusLabel.Visible = False
    End Sub
End Class
