Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs test steps on one UI thread (the program's default form instances are per thread) and
''' answers the modal dialogs the program opens: message boxes get the queued answers (else their
''' first button) and their texts are recorded; forms registered with WhenShown get their handler.
''' </summary>
Public Module Ui
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private ReadOnly handlers As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly handled As New HashSet(Of Form)
    Private host As Control
    Private handlerError As Exception

    Private Sub StartThread()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                host = New Control()
                                host.CreateControl()
                                Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf Tick
                                timer.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs a step on the UI thread; its exception fails the test.</summary>
    Public Sub Run(ByVal stepAction As Action)
        SyncLock Messages
            If host Is Nothing Then StartThread()
        End SyncLock
        Dim err As Exception = Nothing
        host.Invoke(New MethodInvoker(Sub()
                                          Try
                                              stepAction()
                                          Catch ex As Exception
                                              err = ex
                                          End Try
                                      End Sub))
        If err Is Nothing Then err = handlerError
        handlerError = Nothing
        If err IsNot Nothing Then Throw New Exception("UI step failed: " & err.Message, err)
    End Sub

    Public Sub Answer(ByVal ParamArray results() As DialogResult)
        For Each r In results
            answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Handles the next modal form of type T the program shows.</summary>
    Public Sub WhenShown(Of T As Form)(ByVal handler As Action(Of T))
        handlers.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) handler(CType(f, T))))
    End Sub

    ''' <summary>Raises a key press on a control as the keyboard would (its KeyDown handlers run).</summary>
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
    End Sub

    ''' <summary>Raises a control's Enter or Leave event as focus moving in or out would.</summary>
    Public Sub Focus(ByVal c As Control, ByVal eventName As String)
        GetType(Control).GetMethod("On" & eventName, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Public Sub Reset()
        Messages.Clear()
        answers.Clear()
        handlers.Clear()
    End Sub

    Public Function LastMessage() As String
        Return If(Messages.Count = 0, "", Messages(Messages.Count - 1))
    End Function

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        handled.RemoveWhere(Function(x) x.IsDisposed OrElse Not x.Visible) ' a dialog shown again is handled again
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse handled.Contains(f) Then Continue For
            If f.GetType().Name = "MessageBoxForm" Then
                handled.Add(f)
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(answers.Count > 0, answers.Dequeue(), If(buttons = MessageBoxButtons.OK, DialogResult.OK, DialogResult.Yes))
                Return
            End If
            Dim i = handlers.FindIndex(Function(h) h.Key Is f.GetType())
            ' A form is handled once its Load is over and it is shown (Load may run DoEvents, which ticks).
            If i >= 0 AndAlso f.Modal AndAlso CBool(GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)) Then
                handled.Add(f)
                Dim h = handlers(i).Value
                handlers.RemoveAt(i)
                ' Run outside the tick, so message boxes the handler causes get answered too.
                host.BeginInvoke(New MethodInvoker(Sub()
                                                       Try
                                                           h(f)
                                                       Catch ex As Exception
                                                           handlerError = ex
                                                           f.Close()
                                                       End Try
                                                   End Sub))
                Return
            End If
        Next
    End Sub
End Module
