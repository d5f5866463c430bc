Imports System.Runtime.InteropServices
Imports System.Windows

Public Class Window1
    Private Sub login_Click(sender As Object, e As RoutedEventArgs) Handles login.Click
        ' The SecureString is copied into unmanaged memory, read back as an ordinary managed
        ' string, then the unmanaged copy is zeroed and freed; pwdstr keeps the plain text.
        Dim pwdptr As IntPtr = Marshal.SecureStringToGlobalAllocUnicode(Password.SecurePassword)
        Dim pwdstr As String = Marshal.PtrToStringUni(pwdptr)
        Marshal.ZeroFreeGlobalAllocUnicode(pwdptr)

        ' The user ID is checked before the password, whitespace-only input counts as empty, and
        ' either failure shows a message and leaves this window open.
        If Trim(UserId.Text) = "" Then
            MessageBox.Show("ユーザーIDを入力してください。", "ログイン", MessageBoxButton.OK)
            Exit Sub
        Else
            If Trim(pwdstr) = "" Then
                MessageBox.Show("パスワードを入力してください。", "ログイン", MessageBoxButton.OK)
                Exit Sub
            End If
        End If

        Dim WM As Menu = New Menu

        ' This window closes before the menu opens modally, so the ShowDialog call returns only
        ' when the menu closes.
        Me.Close()
        WM.ShowDialog()
    End Sub
End Class
