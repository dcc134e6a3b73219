''' <summary>
''' Runs test code on one thread with a message loop, as the program runs on its own, so that the
''' forms' default instances and events behave as in the program; answers the message boxes that
''' the code shows, in the order given, and keeps their texts.
''' </summary>
Public Module UI
    Private Host As Form
    Private ReadOnly Ready As New Threading.ManualResetEvent(False)
    Private ReadOnly Answers As New Queue(Of DialogResult)
    Public ReadOnly Messages As New List(Of String)

    Public Sub Run(ByVal action As Action)
        SyncLock Ready
            If Host Is Nothing Then
                Dim t As New Threading.Thread(AddressOf Loop_)
                t.SetApartmentState(Threading.ApartmentState.STA)
                t.IsBackground = True
                t.Start()
                Ready.WaitOne()
                ' The run ends with the program's windows closed, as the program's exit leaves them.
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Run(AddressOf TestProgram.CloseAll)
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              action()
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub))
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    ''' <summary>The next message boxes are answered with these buttons; the rest with OK.</summary>
    Public Sub Answer(ByVal ParamArray results() As DialogResult)
        SyncLock Answers
            For Each r In results
                Answers.Enqueue(r)
            Next
        End SyncLock
    End Sub

    ''' <summary>Lets the message loop handle what is pending, as the program's idle time does.</summary>
    Public Sub Pump()
        For i = 1 To 20
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>Empties the box and types the keys one by one through the form's KeyPress handler.</summary>
    Public Sub TypeKeys(ByVal form As Form, ByVal box As TextBox, ByVal handler As String, ByVal keys As String)
        box.Text = ""
        For Each k In keys
            Dim press As New KeyPressEventArgs(k)
            form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {box, press})
            If Not press.Handled Then box.AppendText(k)
        Next
    End Sub

    Private Sub Loop_()
        Host = New Form With {.ShowInTaskbar = False}
        Dim h = Host.Handle
        Dim ticker As New Timer With {.Interval = 50}
        AddHandler ticker.Tick, AddressOf AnswerDialogs
        ticker.Start()
        Ready.Set()
        Application.Run()
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(If(text Is Nothing, f.Text, CStr(text.GetValue(f))))
                SyncLock Answers
                    f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                End SyncLock
            End If
        Next
    End Sub
End Module
