Public Class Patro
    Public velikost As Size
    Public plocha As List(Of List(Of Kostka))

    Sub New(velikost As Size)
        Me.velikost = velikost
        ' One list per unit of height, rows 0 to Height-1.
        For i = 0 To velikost.Height - 1
            plocha(i) = New List(Of Kostka)
        Next
    End Sub
End Class
