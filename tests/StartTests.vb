<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's entry point on a worker thread and polls Application.OpenForms until a
''' visible Form1 appears, the thread ends or 30 s pass, then checks that no exception was caught,
''' checks the title and closes the window.
''' </summary>
Public Class StartTests

    ' Runs the built program's own Main, as `mono App.exe` does, and waits for its main window.
    <Fact>
    Public Sub Program_opens_its_main_window()
        Dim failure As Exception = Nothing
        Dim run As New Threading.Thread(
            Sub()
                Try
                    GetType(WindowsApplication1.Form1).Assembly.EntryPoint.Invoke(Nothing, New Object() {New String() {}})
                Catch ex As Exception
                    failure = ex
                End Try
            End Sub)
        run.Start()
        Dim shown As Form = Nothing
        Dim deadline As DateTime = DateTime.Now.AddSeconds(30)
        While shown Is Nothing AndAlso run.IsAlive AndAlso DateTime.Now < deadline
            Threading.Thread.Sleep(100)
            shown = Application.OpenForms.OfType(Of WindowsApplication1.Form1)().FirstOrDefault(Function(f) f.Visible)
        End While
        Assert.Null(failure)
        Assert.NotNull(shown)
        Assert.Equal("Unpack Repack System new.dat", shown.Text)
        ' The form belongs to the worker thread, so Close is marshalled onto it with Invoke; the
        ' Join then expects Main to return within 10 s.
        shown.Invoke(New MethodInvoker(AddressOf shown.Close))
        Assert.True(run.Join(10000))
    End Sub

End Class
