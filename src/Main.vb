''' <summary>
''' Lets the user keep a list of executable names that Windows Explorer refuses to start for the
''' current user, using the DisallowRun policy under the HKCU Explorer policies key. On load it
''' switches that policy on and fills the list box from the value names of the DisallowRun subkey.
''' Block adds a value named after the entered name, Unblock deletes the selected one, and both then
''' call Reload to refresh the list. The password is stored as an MD5 hex digest in the default
''' value of the Explorer policies key, which Password reads back.
''' </summary>
Public Class Main
    ''' <summary>
    ''' Hashes the ASCII bytes of the text and returns the 16-byte digest as 32 lowercase hex
    ''' characters, two per byte through the x2 format; for example, byte 10 becomes "0a".
    ''' </summary>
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

    Sub Reload()
        ' If the DisallowRun subkey does not exist, OpenSubKey returns Nothing and the call on it
        ' raises an error; Resume Next then leaves the list as it was.
        On Error Resume Next
        lbBlockedApplications.DataSource = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun").GetValueNames
    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Password.Close()
        Reload()
        ' The DWord flag of 1 makes Explorer apply the names listed under the DisallowRun subkey.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\", "DisallowRun", "1", Microsoft.Win32.RegistryValueKind.DWord)
    End Sub

    Private Sub tbApplicationExecutableName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbApplicationExecutableName.TextChanged
        ' Block is enabled only for a non-blank trimmed name that is not already listed, so the
        ' same value is not written twice.
        If tbApplicationExecutableName.Text.Trim = "" Or lbBlockedApplications.Items.Contains(tbApplicationExecutableName.Text.Trim) Then
            bBlock.Enabled = False
        Else
            bBlock.Enabled = True
        End If
    End Sub

    Private Sub bBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bBlock.Click
        ' The value name and its data are both the trimmed name; Registry.SetValue creates the
        ' subkey if it is missing.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun\", tbApplicationExecutableName.Text.Trim, tbApplicationExecutableName.Text.Trim, Microsoft.Win32.RegistryValueKind.String)
        Reload()
        ' Clearing the box raises TextChanged, which disables Block again.
        tbApplicationExecutableName.Clear()
        tbApplicationExecutableName.Select()
    End Sub

    Private Sub lbBlockedApplications_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lbBlockedApplications.SelectedIndexChanged
        If lbBlockedApplications.SelectedItem = Nothing Then
            bUnblock.Enabled = False
        Else
            bUnblock.Enabled = True
        End If
    End Sub

    Private Sub bUnblock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bUnblock.Click
        ' The key is opened writable because DeleteValue needs write access.
        Dim key As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\DisallowRun", True)
        If key IsNot Nothing Then
            If lbBlockedApplications.SelectedItem IsNot Nothing Then
                ' Passing False means no exception is raised if the value is already gone.
                key.DeleteValue(CStr(lbBlockedApplications.SelectedItem), False)
            End If
            key.Close()
        End If
        Threading.Thread.Sleep(100)
        Reload()
        ' Reload replaces the data source, so the button state is recomputed from whatever is now
        ' selected.
        If lbBlockedApplications.SelectedItem = Nothing Then
            bUnblock.Enabled = False
        Else
            bUnblock.Enabled = True
        End If
    End Sub

    Private Sub bChangePassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles bChangePassword.Click
        ' TopMost is turned off so the InputBox can appear above this form, and it is restored
        ' afterwards.
        TopMost = False
        Dim newPassword As String = InputBox(vbNewLine & vbNewLine & vbNewLine & vbNewLine & "Enter new password:", "Password", "")
        If newPassword <> "" Then
            ' An empty value name writes the key's default value, and only the digest is stored;
            ' an empty input leaves the current password unchanged.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Policies\Explorer\", "", GetMD5(newPassword))
            MsgBox("Remember your new password : " & Chr(34) & newPassword & Chr(34) & vbNewLine & vbNewLine & "Because you will be unable to run the program even if you remove it and run it again.", MsgBoxStyle.Exclamation, "Warning!")
        End If
        TopMost = True
    End Sub

    Private Sub lllDev_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lllDev.LinkClicked
        Process.Start("http://www.lantevan.com")
    End Sub
End Class
