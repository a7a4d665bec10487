Imports System.Collections.Concurrent
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' WinForms windows belong to the thread that made them, so every test body that touches a
''' window runs on this one long-lived thread.
''' </summary>
Friend Module UiThread
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly worker As Thread = StartWorker()

    Private Function StartWorker() As Thread
        ' Mono's WebBrowser then loads the browser engine stand-in, as the start command has it do.
        Environment.SetEnvironmentVariable("MONO_BROWSER_ENGINE", "webkit")
        Dim t As New Thread(Sub()
                                For Each item As Action In work.GetConsumingEnumerable()
                                    item()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    Public Sub RunOnUi(ByVal body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             body()
                         Catch ex As Exception
                             failure = ex
                         End Try
                         done.Set()
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("A window on the UI thread is still waiting for an answer.")
        End Using
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>Pumps window messages until the condition holds, for 15 s at most.</summary>
    Public Function PumpUntil(ByVal condition As Func(Of Boolean)) As Boolean
        Dim deadline As Date = Date.Now.AddSeconds(15)
        Do Until condition() OrElse Date.Now > deadline
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
        Return condition()
    End Function

    ''' <summary>
    ''' Runs the action; each modal window it opens is handed to answer, which must close it.
    ''' Returns those windows in the order they opened.
    ''' </summary>
    Public Function Answering(ByVal answer As Action(Of Form), ByVal action As Action) As List(Of Form)
        Dim seen As New List(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick, Sub()
                                   For Each modal As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible AndAlso Not seen.Contains(f)).ToList()
                                       seen.Add(modal)
                                       modal.BeginInvoke(Sub() answer(modal))
                                   Next
                               End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>The program's main window, as My.Forms gives it to the pages, shown and loaded.</summary>
    Public Function ShownMainWindow() As Views.MainForm
        Dim window As Views.MainForm = My.MyProject.Forms.Views_MainForm
        If Not window.Visible Then
            window.Show()
            PumpUntil(Function() u.LicenseManager.IsAvailableArray IsNot Nothing)
        End If
        Return window
    End Function
End Module
