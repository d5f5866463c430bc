Imports System.Windows

''' <summary>
''' BuyInpunt: 10: The row is written only when the user confirms with OK; Cancel or closing the box
''' leaves the file untouched.
''' </summary>
Public Class BuyInpunt
    Private Sub Closebtn_Click(sender As Object, e As RoutedEventArgs) Handles Closebtn.Click
        Me.Close()
    End Sub

    Private Sub Upd_Click(sender As Object, e As RoutedEventArgs) Handles Upd.Click
        Dim result = MessageBox.Show("登録しますか？", "更新確認", MessageBoxButton.OKCancel)

        If result = MessageBoxResult.OK Then
            ' Each field is wrapped in double quotes with inner quotes doubled, joined by commas
            ' and appended as one line to BuyInpunt.csv in the current working directory, which
            ' AppendAllLines creates if absent.
            IO.File.AppendAllLines("BuyInpunt.csv", {String.Join(",", {Sinseibi.Text, KaishaCD.Text, Kaishamei.Text, Shohinmei.Text, Kakaku.Text, Tani.Text, Enkakau.Text}.Select(Function(v) """" & v.Replace("""", """""") & """"))})
            MessageBox.Show("登録しました！", "更新確認", MessageBoxButton.OK)
        End If
    End Sub
End Class
