Imports System.IO
Imports System.Threading

''' <summary>
''' Runs test steps on one long-lived UI thread with a message loop, as the program runs its forms,
''' and answers the dialogs a step opens.
''' </summary>
Module UI
    Private Host As Control
    Private LoopFailure As Exception

    Private Sub Start()
        Dim ready As New ManualResetEvent(False)
        Dim t As New Thread(Sub()
                                Host = New Control()
                                Host.CreateControl()
                                Dim h = Host.Handle
                                ready.Set()
                                ' An exception that reaches the message loop fails the running step.
                                AddHandler Application.ThreadException, Sub(sender, e) LoopFailure = e.Exception
                                Application.Run()
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.IsBackground = True
        t.Start()
        ready.WaitOne()
    End Sub

    ''' <summary>Runs the step on the UI thread; its exception fails the test.</summary>
    Sub Run(ByVal stepToRun As Action)
        SyncLock GetType(UI)
            If Host Is Nothing Then Start()
        End SyncLock
        Dim failure As Exception = Nothing
        LoopFailure = Nothing
        Dim done = Host.BeginInvoke(New MethodInvoker(Sub()
                                                          Try
                                                              stepToRun()
                                                          Catch ex As Exception
                                                              failure = ex
                                                          End Try
                                                      End Sub))
        If Not done.AsyncWaitHandle.WaitOne(TimeSpan.FromMinutes(3)) Then Throw New TimeoutException("The step did not finish.")
        If failure Is Nothing Then failure = LoopFailure
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>The program's folder, as the program reads it, with fresh working inputs.</summary>
    Function DataFolder() As String
        Dim folder As String = My.Application.Info.DirectoryPath
        For Each name In {"GEOCARB_input_arrays.csv", "GEOCARB_input_summaries.csv"}
            File.Copy(Path.Combine(folder, "Library", "M12", name), Path.Combine(folder, name), True)
        Next
        Return folder
    End Function

    ''' <summary>Opens the main window as the program does (its default instance) and loads it.</summary>
    Function MainWindow() As GeoCarbModels
        DataFolder()
        Dim form As GeoCarbModels = GEOCARB_NET2023.My.MyProject.Forms.GeoCarbModels
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' Clicks the item, runs act on the dialog of type T once it shows, then closes it. Each other
    ''' modal form that opens meanwhile takes the next reply: a DialogResult, or a Sub given the
    ''' form. Mono does not tick a timer again while its Tick runs, so the replies have their own.
    ''' The forms are disposed while the main window lives: Mono's finalizer fails to.
    ''' </summary>
    Sub InDialog(Of T As Form)(ByVal item As ToolStripItem, ByVal act As Action(Of T), ParamArray replies() As Object)
        Dim answers As New Queue(Of Object)(replies), shown As New List(Of Form), failure As Exception = Nothing
        Dim start As New System.Windows.Forms.Timer With {.Interval = 100}, answer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler start.Tick,
            Sub()
                Dim dialog = Application.OpenForms.OfType(Of T)().FirstOrDefault()
                If dialog Is Nothing Then Return
                start.Stop()
                shown.Add(dialog)
                Try
                    act(dialog)
                Catch ex As Exception
                    failure = ex
                End Try
                dialog.Close()
            End Sub
        AddHandler answer.Tick,
            Sub()
                Dim top = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Modal)
                If top Is Nothing OrElse TypeOf top Is T Then Return
                shown.Add(top)
                Dim reply As Object = If(answers.Count > 0, answers.Dequeue(), DialogResult.Cancel)
                If TypeOf reply Is DialogResult Then top.DialogResult = CType(reply, DialogResult) Else CType(reply, [Delegate]).DynamicInvoke(top)
            End Sub
        start.Start()
        answer.Start()
        Try
            item.PerformClick()
        Finally
            start.Stop()
            answer.Stop()
            shown.ForEach(Sub(f) f.Dispose())
        End Try
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' Answers each modal dialog that opens while the step runs: a message box with the given
    ''' button, a file dialog with the given path.
    ''' </summary>
    Sub Answer(ByVal answers As List(Of Object), ByVal stepToRun As Action)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If f.Modal AndAlso answers.Count > 0 Then
                                           Dim reply As Object = answers(0)
                                           answers.RemoveAt(0)
                                           AnswerDialog(f, reply)
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
        Try
            stepToRun()
        Finally
            timer.Stop()
        End Try
    End Sub

    ''' <summary>The type names of the dialogs answered, in order.</summary>
    Public Opened As New List(Of String)

    Private Sub AnswerDialog(ByVal dialog As Form, ByVal reply As Object)
        Opened.Add(dialog.GetType().Name)
        Const Hidden = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
        Dim owner As Object = dialog.GetType().GetField("owner", Hidden)?.GetValue(dialog)
        If TypeOf owner Is FileDialog AndAlso TypeOf reply Is String Then
            CType(GetType(FileDialog).GetField("fileNameComboBox", Hidden).GetValue(owner), ComboBox).Text = CStr(reply)
            CType(GetType(FileDialog).GetField("openSaveButton", Hidden).GetValue(owner), Button).PerformClick()
        ElseIf TypeOf reply Is DialogResult Then
            dialog.DialogResult = CType(reply, DialogResult)
        Else
            dialog.DialogResult = DialogResult.Cancel
        End If
    End Sub
End Module
