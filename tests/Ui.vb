Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every test body on one thread, as the program runs on its UI thread: the default form
''' instances of My.Forms belong to the thread that first uses them.
''' </summary>
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private worker As Thread
    Private answers As New Queue(Of MsgBoxResult)

    Public Sub Run(ByVal body As Action)
        SyncLock work
            If worker Is Nothing Then
                worker = New Thread(Sub()
                                        For Each a As Action In work.GetConsumingEnumerable()
                                            a()
                                        Next
                                    End Sub)
                worker.IsBackground = True
                work.Add(Sub()
                             Dim watch As New System.Windows.Forms.Timer With {.Interval = 50}
                             AddHandler watch.Tick, AddressOf AnswerMessageBoxes
                             watch.Start()
                         End Sub)
                worker.SetApartmentState(ApartmentState.STA)
                worker.Start()
                ' The windows are closed on their thread before the process ends, so that nothing
                ' lays them out while the run-time finalizes their images.
                AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                    Dim closed As New ManualResetEvent(False)
                                                                    work.Add(Sub()
                                                                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                                                     f.Dispose()
                                                                                 Next
                                                                                 closed.Set()
                                                                             End Sub)
                                                                    closed.WaitOne(10000)
                                                                End Sub
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         answers.Clear()
                         Messages.Clear()
                         unexpected = Nothing
                         body()
                         If unexpected IsNot Nothing Then Throw New Exception("Unexpected message: " & unexpected)
                     Catch ex As Exception
                         failure = ex
                     Finally
                         done.Set()
                     End Try
                 End Sub)
        done.WaitOne()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The program's main window, started as the program starts it.</summary>
    Public ReadOnly Property Main As PC_ARC.FormMain
        Get
            Dim f As PC_ARC.FormMain = PC_ARC.My.MyProject.Forms.FormMain
            If Not f.Visible Then
                f.Show()
                Pump(Function() f.Visible, 5000)
            End If
            Return f
        End Get
    End Property

    ''' <summary>Handles the window's messages until the condition holds; False after the time.</summary>
    Public Function Pump(ByVal condition As Func(Of Boolean), Optional ByVal milliseconds As Integer = 10000) As Boolean
        Dim limit As DateTime = Now.AddMilliseconds(milliseconds)
        While Not condition()
            If Now > limit Then Return False
            Application.DoEvents()
            Thread.Sleep(5)
        End While
        Return True
    End Function

    Public Function [Get](ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Public Sub [Set](ByVal target As Object, ByVal name As String, ByVal value As Object)
        target.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).SetValue(target, value)
    End Sub

    ''' <summary>Calls a private method of the form, as its own handlers do.</summary>
    Public Function [Call](ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        Try
            Return target.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).Invoke(target, args)
        Catch ex As TargetInvocationException
            Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' The next message boxes are answered with these results, in order. A message box that no
    ''' answer awaits is closed too, and fails the test.
    ''' </summary>
    Public Sub Answer(ParamArray results() As MsgBoxResult)
        For Each r As MsgBoxResult In results
            answers.Enqueue(r)
        Next
    End Sub

    Private Sub AnswerMessageBoxes()
        For Each f As Form In Application.OpenForms
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
                Messages.Add(text)
                If answers.Count > 0 Then
                    f.DialogResult = CType(answers.Dequeue(), DialogResult)
                Else
                    unexpected = text
                    f.DialogResult = DialogResult.Cancel
                End If
                Exit For
            End If
        Next
    End Sub

    Private unexpected As String

    Public Messages As New List(Of String)

    ''' <summary>When a window of type T opens, acts on it as a user would (the action closes it).</summary>
    Public Sub OnDialog(Of T As Form)(ByVal action As Action(Of T), Optional ByVal typeName As String = Nothing)
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler timer.Tick, Sub()
                                   For Each f As Form In Application.OpenForms
                                       If TypeOf f Is T AndAlso f.Visible AndAlso (typeName Is Nothing OrElse f.GetType().Name = typeName) Then
                                           timer.Stop()
                                           action(DirectCast(f, T))
                                           Exit For
                                       End If
                                   Next
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The folder of the repository.</summary>
    Public ReadOnly Property Root As String
        Get
            Return IO.Path.GetFullPath(IO.Path.Combine(IO.Path.GetDirectoryName(GetType(Ui).Assembly.Location), "..", "..", "..", ".."))
        End Get
    End Property

End Module
