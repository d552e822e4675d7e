<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Drives the program's own default forms, and answers the modal boxes they open.
Module Ui
    Public Const Explorer As String = "Software\Microsoft\Windows\CurrentVersion\Policies\Explorer"

    Public Function Forms() As Global.WAB.My.MyProject.MyForms
        Return Global.WAB.My.MyProject.Forms
    End Function

    ' Closes what a test left open and starts from an empty Explorer policy key, as on a first run.
    Public Sub Fresh(ParamArray blocked() As String)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        Registry.CurrentUser.DeleteSubKeyTree(Explorer, False)
        If blocked.Length > 0 Then
            Dim key As RegistryKey = Registry.CurrentUser.CreateSubKey(Explorer & "\DisallowRun")
            For Each name As String In blocked
                key.SetValue(name, name)
            Next
            key.Close()
        End If
    End Sub

    Public Function StoredHash() As Object
        Return Registry.CurrentUser.OpenSubKey(Explorer).GetValue("")
    End Function

    Public Function Blocked() As String()
        Return Registry.CurrentUser.OpenSubKey(Explorer & "\DisallowRun").GetValueNames()
    End Function

    ' Types the password into Password, as the program shows it first, and presses OK.
    ' Returns the texts of the message boxes that came up.
    Public Function LogIn(ByVal pw As String) As List(Of String)
        Forms.Password.Show()
        Forms.Password.tbPassword.Text = pw
        Forms.Password.bOK.Select()
        Return Answer(AddressOf Forms.Password.bOK.PerformClick)
    End Function

    ' Runs the click; each input box it opens gets the next reply, each message box is read and closed.
    Public Function Answer(ByVal click As Action, ParamArray replies() As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim nextReply As Integer = 0
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                    Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    If text IsNot Nothing Then
                        seen.Add(CStr(text.GetValue(box)))
                        box.Close()
                    Else
                        box.Controls.OfType(Of TextBox)().Single().Text = replies(nextReply)
                        nextReply += 1
                        box.AcceptButton.PerformClick()
                    End If
                Next
            End Sub
        timer.Start()
        click()
        timer.Dispose()
        Return seen
    End Function
End Module
