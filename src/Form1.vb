''' <summary>
''' A picked file's folder fills the path box; processing then hands each ".in" file there, sorted
''' by path, to a new Specifikace, which reads it and writes its result while being constructed.
''' </summary>
Public Class Form1

    Private Sub btnPath_Click(sender As Object, e As EventArgs) Handles btnPath.Click
        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = IO.Path.GetDirectoryName(dlg.FileName)
        End If
    End Sub

    Private Sub btnZpracuj_Click(sender As Object, e As EventArgs) Handles btnZpracuj.Click
        For Each zadani As String In From soubor As String In IO.Directory.GetFiles(txtPath.Text) Where soubor.EndsWith(".in") Order By soubor
            Dim vstup As New Specifikace(zadani)
        Next
    End Sub
End Class
