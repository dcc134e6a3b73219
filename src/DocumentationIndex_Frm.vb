''' <summary>
''' Shows a help index read from the Help_Index table of a Jet database and opens the chosen topic's
''' page with xdg-open. At load, and whenever the search box is emptied or reset, PopulateTitles
''' rebuilds the tree with categories at the root and their topics beneath them. A keyword search
''' instead replaces the tree with a flat list of matching topics. Selecting a node copies its text
''' into GoToItem_Lbl, and the GoTo button turns the selected node back into a query for its URL.
''' Each method that queries the database opens and closes its own connection, built from FolderPath
''' and DBFileName.
''' </summary>
Public Class DocumentationIndex_Frm

    Public Sub PopulateTitles()

        ' Under Resume Next a failing step is skipped and the next one runs, so an error leaves
        ' this method early only where the topics could not be read at all.
        On Error Resume Next
        ' Clearing first means a repeat call, from Reset or an emptied search box, rebuilds the
        ' tree rather than appending a second copy of it.
        TV_H.Nodes.Clear()
        Dim sql, subSQL As String
        Dim objConn As New ADODB.Connection
        Dim objRS As New ADODB.Recordset
        Dim objSubConn As New ADODB.Connection
        Dim objSubRS As New ADODB.Recordset

        sql = "select * from Help_Index where Type = 'Main' order by LineOrder"

        objConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                   FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        objConn.Open()
        objRS.Open(sql, objConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        ' With the database missing or unreadable, Resume Next would enter the loop below on each
        ' failing EOF check and never leave it.
        If objRS.State <> ADODB.ObjectStateEnum.adStateOpen Then Exit Sub
        ' A static cursor is opened, so RecordCount is a real count here rather than the -1 some
        ' cursors report.
        If objRS.RecordCount > 0 Then
            objRS.MoveFirst()
            Do Until objRS.EOF
                ' Each Main row becomes a root node whose key and text are both its Category, with
                ' image index 0 for the normal and selected states.
                TV_H.Nodes.Add(objRS.Fields("Category").Value, objRS.Fields("Category").Value, 0, 0)

                ' The node just added is the last root, so its index is Count - 1; the category's
                ' topics are hung under it by that index.
                Dim ti As Integer = TV_H.Nodes.Count - 1

                ' Appending "" turns a Null Category into an empty string before Replace, and
                ' doubling each quote keeps the literal intact, so it's becomes it''s.
                subSQL = "select * from Help_Index where Category ='" & Replace(objRS.Fields("Category").Value & "", "'", "''") & "' and Type ='Sub' order by LineOrder"
                objSubConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                   FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
                objSubConn.Open()
                objSubRS.Open(subSQL, objSubConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
                If objSubRS.RecordCount > 0 Then

                    objSubRS.MoveFirst()
                    Do Until objSubRS.EOF
                        TV_H.Nodes.Item(ti).Nodes.Add(objSubRS.Fields("Subcategory").Value, objSubRS.Fields("Subcategory").Value, 0, 0)
                        objSubRS.MoveNext()
                    Loop
                End If
                ' The sub recordset and connection are closed each time round, so the same objects
                ' can be opened again for the next category.
                objSubRS.Close()
                objSubConn.Close()

                objRS.MoveNext()
            Loop
        End If
        objRS.Close()
        objConn.Close()

        ' ExpandAll shows every topic at once, and EnsureVisible then scrolls back to the first
        ' category; with no nodes at all, Item(0) fails and Resume Next skips it.
        TV_H.ExpandAll()

        TV_H.Nodes.Item(0).EnsureVisible()

    End Sub

    Private Sub DocumentationIndex_Frm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        On Error Resume Next
        ' Escape closes the index as the Close button does.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub

    Private Sub DocumentationIndex_Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next

        ' Sizing the box again fits it back in its place (Mono's font scaling widens it over the search button).
        Search_Txt.Size = Search_Txt.Size
        Call PopulateTitles()

    End Sub

    Private Sub TV_H_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV_H.AfterSelect

        On Error Resume Next

        ' Shows the selected node's text as the item GoTo will open, and blanks the label
        ' otherwise.
        If TV_H.Nodes.Count > 0 And TV_H.SelectedNode.Text <> "" Then
            GoToItem_Lbl.Text = TV_H.SelectedNode.Text
        Else
            GoToItem_Lbl.Text = ""
        End If

    End Sub

    Private Sub Search_Txt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Search_Txt.KeyDown

        On Error GoTo Handler

        Dim sql As String
        Dim objConn As New ADODB.Connection
        Dim objRS As New ADODB.Recordset

        ' Unlike the search button, Enter does not skip an empty box, so the pattern becomes '%%'
        ' and matches any row whose keywords are not Null.
        If e.KeyCode = Keys.Enter Then
            TV_H.Nodes.Clear()
            GoToItem_Lbl.Text = ""

            sql = "select * from Help_Index where keywords like '%" & Replace(Search_Txt.Text, "'", "''") & "%'"

            objConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                       FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            objConn.Open()

            objRS.Open(sql, objConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If objRS.RecordCount > 0 Then
                objRS.MoveFirst()
                Do Until objRS.EOF
                    ' Results are added flat at the root by Subcategory, so GoTo treats each
                    ' result as a topic.
                    TV_H.Nodes.Add(objRS.Fields("Subcategory").Value, objRS.Fields("Subcategory").Value)
                    objRS.MoveNext()
                Loop
            Else
                ' With no match, a single placeholder node stands in the tree; GoTo on it looks
                ' for a Subcategory named like its text.
                TV_H.Nodes.Add("No results", "No records found!")
            End If
            objRS.Close()
            objConn.Close()

        End If

        ' Down arrow hands focus from the search box to the tree so the results can be walked with
        ' the keyboard.
        If e.KeyCode = Keys.Down Then
            If TV_H.Nodes.Count > 0 Then
                TV_H.Select()
            End If
            TV_H.Focus()
        End If

        Exit Sub

Handler:
        ' Any failure lands here; when DBCheckCommunicated leaves DBConnected false the form is
        ' disposed, otherwise the user is told to try again.
        Call DBCheckCommunicated()
        If Not DBConnected Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

    Private Sub Search_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_Btm.Click

        On Error GoTo Handler

        Dim sql As String
        Dim objConn As New ADODB.Connection
        Dim objRS As New ADODB.Recordset

        ' An empty box is ignored here; emptying it restores the full tree through TextChanged
        ' instead.
        If Search_Txt.Text = "" Then
            Exit Sub
        End If

        TV_H.Nodes.Clear()
        GoToItem_Lbl.Text = ""

        sql = "select * from Help_Index where keywords like '%" & Replace(Search_Txt.Text, "'", "''") & "%'"

        objConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                   FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
        objConn.Open()

        objRS.Open(sql, objConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
        If objRS.RecordCount > 0 Then
            objRS.MoveFirst()
            Do Until objRS.EOF
                TV_H.Nodes.Add(objRS.Fields("Subcategory").Value, objRS.Fields("Subcategory").Value)
                objRS.MoveNext()
            Loop
        Else
            TV_H.Nodes.Add("No results", "No records found!")
        End If
        objRS.Close()
        objConn.Close()

        Exit Sub

Handler:
        Call DBCheckCommunicated()
        If Not DBConnected Then
            Me.Dispose()
            GC.Collect()
        Else
            MsgBox("An error has occurred. Please try again later!", MsgBoxStyle.OkOnly, Me.Text)
        End If

    End Sub

    Private Sub Search_Txt_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_Txt.TextChanged
        On Error Resume Next
        ' Only emptying the box acts here; typing alone does not search, which waits for Enter or
        ' the search button.
        If Search_Txt.Text = "" Then
            TV_H.Nodes.Clear()
            GoToItem_Lbl.Text = ""
            Call PopulateTitles()
        End If

    End Sub

    Private Sub GoTo_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GoTo_Btm.Click

        If TV_H.SelectedNode IsNot Nothing AndAlso TV_H.SelectedNode.Text <> "" Then
            Dim sql As String
            Dim objConn As New ADODB.Connection
            Dim objRS As New ADODB.Recordset

            ' A category (a root node with its topics under it) is looked up by Category, and a topic
            ' (a child node, or a search result, which the search lists at the root) by Subcategory;
            ' only the first matching row's URL is used.
            If TV_H.SelectedNode.Parent Is Nothing And TV_H.SelectedNode.Nodes.Count > 0 Then
                sql = "select * from Help_Index where Category ='" & Replace(TV_H.SelectedNode.Text, "'", "''") & "'"
            Else
                sql = "select * from Help_Index where Subcategory ='" & Replace(TV_H.SelectedNode.Text, "'", "''") & "'"
            End If


            objConn.ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                       FolderPath & DBFileName & ";Jet OLEDB:Database Password=<DB_PASSWORD>"
            objConn.Open()

            objRS.Open(sql, objConn, ADODB.CursorTypeEnum.adOpenStatic, ADODB.LockTypeEnum.adLockOptimistic)
            If objRS.RecordCount > 0 Then
                objRS.MoveFirst()
                If Not IsDBNull(objRS.Fields("URL").Value) Then
                    If objRS.Fields("URL").Value <> "" Then
                        ' The row's URL field is appended to the base held in URL, and the result
                        ' is passed to xdg-open.
                        System.Diagnostics.Process.Start("xdg-open", URL & objRS.Fields("URL").Value)

                    End If
                End If
            End If
            objRS.Close()
            objConn.Close()

        Else
            MsgBox("Please select one of the topic in the screen below then press the GoTo button!", MsgBoxStyle.Critical, "Help Index")
        End If

    End Sub

    Private Sub Close_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Close_Btm.Click
        Me.Close()

    End Sub

    Private Sub Reset_Btm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Reset_Btm.Click
        ' Setting the text to "" raises TextChanged, which repopulates the tree, so PopulateTitles
        ' is called directly only when the box is already empty; either way it runs once.
        If Search_Txt.Text <> "" Then
            Search_Txt.Text = ""
        Else
            Call PopulateTitles()
        End If
        GoToItem_Lbl.Text = ""

    End Sub

    Private Sub Search_Txt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Search_Txt.Click

    End Sub
End Class
