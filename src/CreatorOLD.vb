''' <summary>
''' Lets the user pick any file only to take its folder, then turns every ".in" file in that folder,
''' in path order, into a Specifikace, whose constructor reads that task and writes its result file.
''' </summary>
Public Class CreatorOLD

    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = IO.Path.GetDirectoryName(dlg.FileName)
        End If
    End Sub

    Private Sub btnDo_Click(sender As Object, e As EventArgs) Handles btnDo.Click
        Zpracuj(txtPath.Text)
    End Sub

    Private Sub Zpracuj(slozka As String)
        For Each zadani As String In From soubor As String In IO.Directory.GetFiles(slozka) Where soubor.EndsWith(".in") Order By soubor
            Dim vstup As New Specifikace(zadani)
        Next
    End Sub
End Class
