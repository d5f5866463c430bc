Imports System.Windows

Public Class Menu
    Private Sub BuyInpuntOpen_Click(sender As Object, e As RoutedEventArgs) Handles BuyInpuntOpen.Click
        Dim BI As BuyInpunt = New BuyInpunt

        ' ShowDialog blocks until the new BuyInpunt window closes, keeping this menu inactive
        ' meanwhile; each click builds a fresh window, so no field values carry over.
        BI.ShowDialog()
    End Sub

    Private Sub WindowClose_Click(sender As Object, e As RoutedEventArgs) Handles WindowClose.Click
        Me.Close()
    End Sub
End Class
