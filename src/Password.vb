''' <summary>
''' Guards access to Main. On load it seeds the stored password digest when the default value of the
''' Explorer policies key is empty. OK hashes the typed text with the same MD5 routine as Main and
''' opens Main only when the result equals the stored string.
''' </summary>
Public Class Password
    Public Function GetMD5(ByVal SourceText As String) As String
        Dim Ret As String = ""
        Dim x As System.Security.Cryptography.MD5CryptoServiceProvider = _
            New System.Security.Cryptography.MD5CryptoServiceProvider()
        Dim bytValue() As Byte
        Dim bytHash() As Byte
        bytValue = System.Text.Encoding.ASCII.GetBytes(SourceText)
        bytHash = x.ComputeHash(bytValue)
        x.Dispose()
        For Each b As Byte In bytHash
            Ret = Ret & b.ToString("x2")
        Next
        Return Ret
    End Function

    Private Sub Password_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' GetValue returns the "" default when the value is missing and Nothing when the key is
        ' missing, and either one compares equal to "" here, so both cases are seeded.
        If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\", "", "") = "" Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\", "", "d41d8cd98f00b204e9800998ecf8427e")
        End If
    End Sub

    Private Sub bOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bOK.Click
        ' The typed text is hashed before the comparison, so only the digest ever has to be kept
        ' in the registry.
        If GetMD5(tbPassword.Text) = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\", "", "") Then
            Main.Show()
        Else
            MsgBox("Wrong Password!", MsgBoxStyle.Critical)
            ' On a mismatch the box is cleared and refocused so the user can try again.
            tbPassword.Clear()
            tbPassword.Select()
        End If
    End Sub
End Class
