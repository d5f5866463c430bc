Imports System.Runtime.InteropServices
Imports System.Windows

Public Class Window1
    Private Sub login_Click(sender As Object, e As RoutedEventArgs) Handles login.Click
        Dim pwdptr As IntPtr = Marshal.SecureStringToGlobalAllocUnicode(Password.SecurePassword)
        Dim pwdstr As String = Marshal.PtrToStringUni(pwdptr)
        Marshal.ZeroFreeGlobalAllocUnicode(pwdptr)

        If Trim(UserId.Text) = "" Then
        Else
            If Trim(pwdstr) = "" Then

            End If
        End If

        Dim WM As Menu = New Menu

        Me.Close()
        WM.ShowDialog()
    End Sub
End Class
