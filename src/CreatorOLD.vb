Public Class CreatorOLD

    ''' <summary>
    ''' Only fills in the path; nothing is read until the process button is pressed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = IO.Path.GetDirectoryName(dlg.FileName)
        End If
    End Sub

    Private Sub btnDo_Click(sender As Object, e As EventArgs) Handles btnDo.Click
        Zpracuj(txtPath.Text)
    End Sub

    Private Sub Zpracuj(p1 As String)
        For Each tiziin As String In From tisoubor As String In IO.Directory.GetFiles(p1) Where tisoubor.EndsWith(".in") Order By tisoubor
            Dim vstup As New Specifikace(tiziin)
        Next
    End Sub
End Class
