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
                worker.SetApartmentState(ApartmentState.STA)
                worker.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        work.Add(Sub()
                     Try
                         answers.Clear()
                         body()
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
    ''' The next message boxes are answered with these results, in order, and their texts are kept
    ''' in Messages.
    ''' </summary>
    Public Sub Answer(ParamArray results() As MsgBoxResult)
        For Each r As MsgBoxResult In results
            answers.Enqueue(r)
        Next
        Dim t As New System.Windows.Forms.Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms
                                   If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                                       Messages.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)) & " " & f.Text)
                                       f.DialogResult = CType(answers.Dequeue(), DialogResult)
                                       If answers.Count = 0 Then t.Stop()
                                       Exit For
                                   End If
                               Next
                           End Sub
        t.Start()
    End Sub

    Public Messages As New List(Of String)

End Module
