''' <summary>
''' Each test resets the Explorer policy key with Fresh, logs in with an empty password, then drives
''' Main's controls and checks the result both in the DisallowRun registry subkey and in Main's list
''' box.
''' </summary>
Public Class MainTests
    <Fact>
    Public Sub LoadListsBlockedNamesAndTurnsThePolicyOn()
        Fresh("a.exe")
        LogIn("")
        ' After login, the DisallowRun value on the Explorer key must read 1.
        Assert.Equal(1, Registry.CurrentUser.OpenSubKey(Explorer).GetValue("DisallowRun"))
        AssertListed(Forms.Main, "a.exe")
        Assert.NotNull(Forms.Main.pbDev.Image)
    End Sub

    <Fact>
    Public Sub BlockIsOnlyForNewNamesAndListsThem()
        Fresh()
        LogIn("")
        Dim main As Global.WAB.Main = Forms.Main
        Assert.False(main.bBlock.Enabled)
        main.tbApplicationExecutableName.Text = "notepad.exe"
        Assert.True(main.bBlock.Enabled)
        main.bBlock.PerformClick()
        ' A successful block clears the text box, and retyping a name that is already listed
        ' leaves Block disabled.
        Assert.Equal("", main.tbApplicationExecutableName.Text)
        main.tbApplicationExecutableName.Text = "notepad.exe"
        Assert.False(main.bBlock.Enabled)
        main.tbApplicationExecutableName.Text = "calc.exe"
        main.bBlock.PerformClick()
        AssertListed(main, "calc.exe", "notepad.exe")
    End Sub

    <Fact>
    Public Sub UnblockDropsTheSelectedName()
        Fresh("a.exe", "b.exe")
        LogIn("")
        Dim main As Global.WAB.Main = Forms.Main
        main.lbBlockedApplications.SelectedIndex = -1
        Assert.False(main.bUnblock.Enabled)
        main.lbBlockedApplications.SelectedItem = "a.exe"
        Assert.True(main.bUnblock.Enabled)
        main.bUnblock.PerformClick()
        AssertListed(main, "b.exe")
        main.tbApplicationExecutableName.Text = "c.exe"
        main.bBlock.PerformClick()
        AssertListed(main, "b.exe", "c.exe")
    End Sub

    <Fact>
    Public Sub ChangedPasswordIsTheOnlyOneThatLogsIn()
        Fresh()
        LogIn("")
        Dim warnings As List(Of String) = Answer(AddressOf Forms.Main.bChangePassword.PerformClick, "n3w")
        ' Changing to "n3w" brings up exactly one message box, which quotes the new password, and
        ' stores that password's GetMD5 hash.
        Assert.Contains("""n3w""", warnings.Single())
        Assert.Equal(Forms.Main.GetMD5("n3w"), StoredHash())
        ' An empty reply shows no message and keeps the stored hash.
        Assert.Empty(Answer(AddressOf Forms.Main.bChangePassword.PerformClick, ""))
        Assert.Equal(Forms.Main.GetMD5("n3w"), StoredHash())
        Forms.Main.Close()
        Assert.Equal({"Wrong Password!"}, LogIn(""))
        Assert.Empty(LogIn("n3w"))
        Assert.True(Forms.Main.Visible)
    End Sub

    ' The names are under DisallowRun and in Main's list, in any order.
    Private Sub AssertListed(ByVal main As Global.WAB.Main, ByVal ParamArray names() As String)
        ' Both sides are sorted before they are compared, so callers must pass the names already
        ' in ascending order.
        Assert.Equal(names, Blocked().OrderBy(Function(n) n))
        Assert.Equal(names, main.lbBlockedApplications.Items.Cast(Of String)().OrderBy(Function(n) n))
    End Sub
End Class
