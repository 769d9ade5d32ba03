<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

'Runs each job as the program does: on a UI thread of its own, whose default forms (My.Forms) are new,
'in a scratch working folder that holds the settings file the program reads.
Friend Module Program
    Friend Const Ini As String = "c:\officephones\settings.ini"

    'settings: the keys under [System], separated by spaces; Nothing for no file at all
    Friend Sub Run(settings As String, job As Action(Of LineStatusView.My.MyProject.MyForms))
        Dim scratch = Path.Combine(Path.GetTempPath(), "LineStatusView.Tests")
        If Directory.Exists(scratch) Then Directory.Delete(scratch, True)
        Environment.CurrentDirectory = Directory.CreateDirectory(scratch).FullName
        If settings IsNot Nothing Then File.WriteAllText(Ini, "[System]" & vbCrLf & settings.Replace(" ", vbCrLf) & vbCrLf)
        Form1.Quitting = False
        Dim failure As Exception = Nothing
        Dim ui As New Thread(Sub()
                                 Try
                                     job(LineStatusView.My.MyProject.Forms)
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                             End Sub)
        ui.SetApartmentState(ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    'Lets the forms' timers and messages run until done holds, five seconds at most.
    Friend Sub Pump(done As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(5)
        Do Until done() OrElse Date.Now > until
            Application.DoEvents()
            Thread.Sleep(10)
        Loop
    End Sub
End Module
