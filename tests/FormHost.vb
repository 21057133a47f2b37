Imports System.Collections.Concurrent
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs every form of the tests on one thread, as the program runs its one window, and shows it
''' so that PerformClick reaches the handlers.
''' </summary>
Friend Module FormHost
    Private ReadOnly Work As New BlockingCollection(Of Action)
    Private ReadOnly UiThread As Thread = StartUiThread()

    Private Function StartUiThread() As Thread
        Dim t As New Thread(Sub()
                                For Each job In Work.GetConsumingEnumerable()
                                    job()
                                Next
                            End Sub)
        t.IsBackground = True
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Return t
    End Function

    ''' <summary>Runs body on the forms' thread and hands back what it threw; a hung drive times out.</summary>
    Public Sub OnUi(body As Action)
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            Work.Add(Sub()
                         Try
                             body()
                         Catch e As Exception
                             failure = e
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            If Not done.Wait(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("The form's thread did not finish.")
        End Using
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>Shows a new window, clicks Environment, runs body and closes the window.</summary>
    Public Sub WithForm(body As Action(Of Smp))
        OnUi(Sub()
                 Dim form As New Smp()
                 Try
                     form.Show()
                     form.Button_Env.PerformClick()
                     body(form)
                 Finally
                     form.Close()
                 End Try
             End Sub)
    End Sub

    ''' <summary>Runs body with the environment variable name set to value, then restores it.</summary>
    Public Sub WithVariable(name As String, value As String, body As Action)
        Dim before = Environment.GetEnvironmentVariable(name)
        Environment.SetEnvironmentVariable(name, value)
        Try
            body()
        Finally
            Environment.SetEnvironmentVariable(name, before)
        End Try
    End Sub
End Module
