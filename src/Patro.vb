Public Class Patro
    Public velikost As Size
    Public plocha As List(Of List(Of Kostka))

    Sub New(velikost As Size)
        Me.velikost = velikost
        ' One list per unit of width, columns 0 to Width-1, each with one empty cell per unit of height.
        plocha = New List(Of List(Of Kostka))
        For i = 0 To velikost.Width - 1
            plocha.Add(New List(Of Kostka)(New Kostka(velikost.Height - 1) {}))
        Next
    End Sub
End Class
