Public Class CreatorOLD

    ''' <summary>
    ''' Only fills in the path; nothing is read until the process button is pressed.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        Dim dlg As New OpenFileDialog
        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = dlg.FileName
        End If
    End Sub

    Private Sub btnDo_Click(sender As Object, e As EventArgs) Handles btnDo.Click
        Zpracuj(txtPath.Text)
    End Sub

    Private Sub Zpracuj(p1 As String)

    End Sub
End Class
