Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test step on one thread, as the program runs its forms (their default instances
''' belong to the thread that made them), and answers the modal windows that the steps open, in
''' the order the test gives.
''' </summary>
Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly answers As New Queue(Of Action(Of Form))
    Private ReadOnly busy As New HashSet(Of Form)
    Private ui_thread As Thread
    Private answer_timer As Windows.Forms.Timer
    Private failure As Exception
    Private abandon As Boolean

    ReadOnly Property Forms As My.MyProject.MyForms
        Get
            Return My.MyProject.Forms
        End Get
    End Property

    ''' <summary>
    ''' Runs the step on the UI thread and waits for it, with the answers it needs.
    ''' </summary>
    Sub Run(step_ As Action, ParamArray step_answers As Action(Of Form)())
        If ui_thread Is Nothing Then
            ui_thread = New Thread(Sub()
                                       answer_timer = New Windows.Forms.Timer With {.Interval = 50}
                                       AddHandler answer_timer.Tick, AddressOf answer_top_form
                                       answer_timer.Start()
                                       For Each a As Action In work.GetConsumingEnumerable()
                                           a()
                                       Next
                                   End Sub) With {.IsBackground = True}
            ui_thread.SetApartmentState(ApartmentState.STA)
            ui_thread.Start()
        End If
        Dim done As New ManualResetEventSlim
        work.Add(Sub()
                     failure = Nothing
                     answers.Clear()
                     For Each a In step_answers
                         answers.Enqueue(a)
                     Next
                     Try
                         step_()
                     Catch ex As Exception
                         If failure Is Nothing Then failure = ex
                     End Try
                     done.Set()
                 End Sub)
        If Not done.Wait(TimeSpan.FromSeconds(20)) Then
            ' The open windows are closed, so that the next tests can run.
            abandon = True
            done.Wait(TimeSpan.FromSeconds(20))
            abandon = False
            Throw New TimeoutException("The step did not end: a window waits for an answer.")
        End If
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
        Assert.Empty(answers)
    End Sub

    Private Sub answer_top_form(sender As Object, e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal AndAlso f.Visible)
        If abandon AndAlso top IsNot Nothing Then top.DialogResult = DialogResult.Cancel
        If answers.Count = 0 Then Return
        If top Is Nothing OrElse busy.Contains(top) Then Return
        Dim answer As Action(Of Form) = answers.Dequeue()
        busy.Add(top)
        top.BeginInvoke(Sub()
                            Try
                                answer(top)
                            Catch ex As Exception
                                ' A failed answer closes the open windows, so that the step ends.
                                If failure Is Nothing Then failure = ex
                                answers.Clear()
                                For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal).ToList()
                                    f.DialogResult = DialogResult.Cancel
                                Next
                            Finally
                                busy.Remove(top)
                            End Try
                        End Sub)
    End Sub

    ''' <summary>
    ''' An answer to a message box: checks its text and presses the button.
    ''' </summary>
    Function Reply(text As String, Optional result As DialogResult = DialogResult.OK) As Action(Of Form)
        Return Sub(f)
                   Assert.Equal(text, f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                   f.DialogResult = result
               End Sub
    End Function

    ''' <summary>
    ''' Raises an event the way the control itself does, through its protected On... method.
    ''' </summary>
    Sub Raise(target As Object, on_method As String, Optional args As EventArgs = Nothing)
        Try
            target.GetType().GetMethod(on_method, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, {If(args, EventArgs.Empty)})
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>
    ''' A form's private member, such as the name field and buttons that it adds on demand.
    ''' </summary>
    Function member(Of T)(owner As Object, name As String) As T
        Dim flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        Dim p As PropertyInfo = owner.GetType().GetProperty(name, flags)
        Return CType(If(p IsNot Nothing, p.GetValue(owner), owner.GetType().GetField(name, flags).GetValue(owner)), T)
    End Function

    Sub Click(target As Control)
        Raise(target, "OnClick")
    End Sub
End Module
