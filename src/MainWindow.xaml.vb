Imports System.Windows

Public Class MainWindow
    Private Sub login_Click(sender As Object, e As RoutedEventArgs) Handles login.Click

    End Sub
End Class
