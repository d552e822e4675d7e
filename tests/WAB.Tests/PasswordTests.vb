''' <summary>
''' Checks start-up and login: the built assembly is run under mono, the program's application
''' framework is run on a second thread and stepped from Password to Main, and a wrong password is
''' refused. WaitFor polls until a form has been shown, and cross-thread steps go through Invoke.
''' </summary>
Public Class PasswordTests
    <Fact>
    Public Sub BuiltProgramKeepsRunningAfterItsStart()
        Dim home As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        Dim start As New ProcessStartInfo("mono", """" & GetType(Global.WAB.Main).Assembly.Location & """") With {.UseShellExecute = False}
        start.EnvironmentVariables("HOME") = home
        Using program As Process = Process.Start(start)
            ' Passing means the process was still running after five seconds; it is then killed so
            ' it does not outlive the test.
            Dim exited As Boolean = program.WaitForExit(5000)
            If Not exited Then program.Kill()
            Assert.False(exited, "the program ended at once")
        End Using
    End Sub

    <Fact>
    Public Sub FirstLoadStoresTheEmptyPasswordWhichOpensMainAndTheProgramGoesOn()
        Fresh()
        ' A separate thread runs the application so this one can poll its forms.
        Dim program As New Threading.Thread(Sub() Global.WAB.My.MyProject.Application.Run({}))
        program.Start()
        Dim password As Global.WAB.Password = WaitFor(Of Global.WAB.Password)()
        Assert.Equal("d41d8cd98f00b204e9800998ecf8427e", StoredHash())
        ' The forms belong to that thread, so the click is marshalled there.
        password.Invoke(New Action(AddressOf password.bOK.PerformClick))
        Dim main As Global.WAB.Main = WaitFor(Of Global.WAB.Main)()
        ' The pause lets Password finish closing before the test checks that closing it did not
        ' end the application.
        Threading.Thread.Sleep(1000)
        Assert.True(password.IsDisposed)
        Assert.True(program.IsAlive)
        main.Invoke(New Action(AddressOf main.Close))
        Assert.True(program.Join(5000))
    End Sub

    ' Waits until the program's thread has loaded and shown the form, as Mono's Form notes in shown_raised.
    Private Function WaitFor(Of T As Form)() As T
        Dim shownRaised As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' 100 polls 50 ms apart give about five seconds.
        For i As Integer = 1 To 100
            Dim shown As T = Application.OpenForms.OfType(Of T)().FirstOrDefault()
            If shown IsNot Nothing AndAlso CBool(shownRaised.GetValue(shown)) Then Return shown
            Threading.Thread.Sleep(50)
        Next
        Throw New TimeoutException(GetType(T).Name)
    End Function

    <Fact>
    Public Sub WrongPasswordIsRefusedAndCleared()
        Fresh()
        Assert.Equal({"Wrong Password!"}, LogIn("guess"))
        Assert.Equal("", Forms.Password.tbPassword.Text)
        Assert.Same(Forms.Password.tbPassword, Forms.Password.ActiveControl)
        Assert.False(Application.OpenForms.OfType(Of Global.WAB.Main)().Any())
    End Sub
End Class
