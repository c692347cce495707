Imports System.Threading

''' <summary>
''' Runs the tests' UI actions on one STA thread with a message loop (the program's default form
''' instances belong to the thread that makes them). It closes every modal form the code opens,
''' unless a test asked to handle it, and keeps what each message box said.
''' </summary>
Public Module Ui
    Private host As Form
    Private uiThread As Thread
    Private ReadOnly handlers As New List(Of KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form)))
    Private ReadOnly seen As New HashSet(Of Form)
    ''' <summary>What the message boxes said, oldest first.</summary>
    Public ReadOnly Messages As New List(Of String)
    Private handlerFailure As Exception

    Sub New()
        ' The thread touches no field of this module until its initialisation has ended.
        Dim ready As New ManualResetEvent(False)
        Dim made As Form = Nothing
        Dim t As New Thread(Sub()
                                made = New Form
                                Dim h = made.Handle
                                Dim watch As New System.Windows.Forms.Timer With {.Interval = 100}
                                AddHandler watch.Tick, AddressOf Watch_Tick
                                watch.Start()
                                ready.Set()
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
        host = made
        uiThread = t
    End Sub

    ''' <summary>Ends the UI thread's message loop: Mono's shutdown aborts a thread inside it and at times hangs there.</summary>
    ''' <remarks>
    ''' The program's forms, open ones and default instances, are disposed first, while their fonts
    ''' live: left to the finalizers of the unloading test domain they lay themselves out with fonts
    ''' already freed, and libgdiplus at times aborts the test host on a double free.
    ''' </remarks>
    Public Sub Shutdown()
        host.BeginInvoke(New Action(Sub()
                                        Dim forms = Application.OpenForms.Cast(Of Form).ToList()
                                        forms.AddRange(GetType(RenleTia.My.MyProject.MyForms).GetFields().Select(Function(f) TryCast(f.GetValue(RenleTia.My.MyProject.Forms), Form)).Where(Function(f) f IsNot Nothing))
                                        For Each f In forms.Distinct()
                                            If f IsNot host AndAlso Not f.IsDisposed Then f.Dispose()
                                        Next
                                        Application.ExitThread()
                                    End Sub))
        uiThread.Join(10000)
    End Sub

    ''' <summary>Runs the action on the UI thread and passes its exception on.</summary>
    Public Sub Run(ByVal action As Action)
        If Not host.InvokeRequired Then action() : Return
        Dim failure As Exception = Nothing
        Dim done = host.BeginInvoke(New Action(Sub()
                                                   Try
                                                       action()
                                                   Catch ex As Exception
                                                       failure = ex
                                                   End Try
                                               End Sub))
        ' A dialog nobody closes fails the test instead of hanging the run.
        If Not done.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(2)) Then
            Throw New TimeoutException("The UI action did not end; open forms: " & String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().Name & If(f.Modal, "(modal)", ""))))
        End If
        If failure Is Nothing Then failure = handlerFailure
        handlerFailure = Nothing
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    Public Function Run(Of T)(ByVal f As Func(Of T)) As T
        Dim result As T
        Run(Sub() result = f())
        Return result
    End Function

    ''' <summary>The next modal form of type TForm goes to act; it is closed afterwards if still open.</summary>
    Public Sub OnDialog(Of TForm As Form)(ByVal act As Action(Of TForm))
        Handle(Function(f) TypeOf f Is TForm, Sub(f) act(CType(f, TForm)))
    End Sub

    ''' <summary>The next message box whose text holds part is answered with answer.</summary>
    Public Sub Answer(ByVal part As String, ByVal answer As DialogResult)
        Handle(Function(f) IsMessageBox(f) AndAlso TextOf(f).Contains(part),
               Sub(f)
                   Messages.Add(TextOf(f))
                   f.DialogResult = answer
               End Sub)
    End Sub

    Private Sub Handle(ByVal match As Func(Of Form, Boolean), ByVal act As Action(Of Form))
        SyncLock handlers
            handlers.Add(New KeyValuePair(Of Func(Of Form, Boolean), Action(Of Form))(match, act))
        End SyncLock
    End Sub

    ''' <summary>Forgets unused handlers and the messages seen so far.</summary>
    Public Sub Reset()
        SyncLock handlers
            handlers.Clear()
        End SyncLock
        Messages.Clear()
    End Sub

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs)
        ' A form shown again (a default instance, say) is taken again.
        seen.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.Modal AndAlso f.Visible AndAlso seen.Add(f) Then host.BeginInvoke(New Action(Sub() Take(f)))
        Next
    End Sub

    Private Sub Take(ByVal f As Form)
        Dim act As Action(Of Form) = Nothing
        SyncLock handlers
            Dim i = handlers.FindIndex(Function(h) h.Key(f))
            If i >= 0 Then act = handlers(i).Value : handlers.RemoveAt(i)
        End SyncLock
        If act IsNot Nothing Then
            Try
                act(f)
            Catch ex As Exception
                If handlerFailure Is Nothing Then handlerFailure = ex
            End Try
        ElseIf IsMessageBox(f) Then
            Messages.Add(TextOf(f))
        End If
        If Not f.IsDisposed AndAlso f.Visible Then f.Close()
    End Sub

    Private Function IsMessageBox(ByVal f As Form) As Boolean
        Return f.GetType().Name = "MessageBoxForm"
    End Function

    ''' <summary>A message box's text (Mono keeps it in msgbox_text), or a form's caption.</summary>
    Private Function TextOf(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Return If(field Is Nothing, f.Text, CStr(field.GetValue(f)))
    End Function
End Module
