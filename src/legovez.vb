''' <summary>
''' Reads a task file whose first line gives a width, a height and a type token and whose further
''' lines each give a brick kind as colour, size and count, then lays floors of bricks and writes
''' them to a result file. Specifikace does all of this from its constructor: it parses the header,
''' loads each kind into a Kostka, then Postav alternates PostavPatro, which fills a Patro grid,
''' with UlozPatro, which appends it as lines. The Kostka counts are the shared state: each
''' placement lowers one, and building stops when too few remain or a floor throws. KostkaNaPatre
''' parses result lines back, mapping colour letters to drawing colours.
''' </summary>
Module Soutez
    Public Const StartovniCislo = 73
End Module

Public Class Specifikace
    Public x As Integer
    Public y As Integer
    Public typ As Typy
    Public sousedniKostkyNesmiBytStejne As Boolean
    Public kostky As New List(Of Kostka)

    Private output As IO.StreamWriter
    Private pocetUlozenychPater = 1

    Public Sub New(fileName As String)
        'vytvor vystupni soubor
        Dim outfile As String = fileName.Substring(0, fileName.Length - 3)
        ' For "task.in" this cuts the last three characters and yields "task.73"; every name is
        ' cut the same way, whatever its extension.
        outfile = outfile & "." & StartovniCislo
        CreateOutput(outfile)
        'nacti soubor
        ' The result file is opened first, so it is closed, keeping what was written, even when
        ' reading the task throws.
        Using zapis As IO.StreamWriter = output, stream As New IO.StreamReader(fileName)
            ' Upper-cased so the type letter matches "P" in either case; the result file begins with it.
            Dim prvniRadka = stream.ReadLine.ToUpper
            ParseFirstLine(prvniRadka)
            output.Write(prvniRadka & vbNewLine)
            While Not stream.EndOfStream
                ' Each remaining line must hold a brick kind; a blank line has no tokens, so the
                ' Kostka constructor throws.
                kostky.Add(New Kostka(stream.ReadLine))
            End While
            Postav()
        End Using
    End Sub

    Sub ParseFirstLine(fl As String)
        Dim FirstLine = fl.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        x = FirstLine(0)
        y = FirstLine(1)
        If FirstLine(2)(0) = "P" Then
            typ = Typy.P
        Else
            typ = Typy.D
        End If
        ' True whenever the third token has more than one character; a lone letter such as "P"
        ' leaves it False.
        sousedniKostkyNesmiBytStejne = (FirstLine(2).Length > 1)
    End Sub

    Sub CreateOutput(fileName As String)
        output = New IO.StreamWriter(fileName)
    End Sub

    Public Sub Postav()
        Do
            ' Goes on while at least x times y bricks remain in total, e.g. x=4, y=3 needs 12;
            ' this full-area check is used for both types.
            If (PocetKostek() - PocetKosticekNaPosledniPatro()) < 0 Then
                Exit Do
            End If
            ' Any exception while building or saving ends Postav; the failed floor is not written,
            ' but counts already lowered for its bricks stay lowered.
            Try
                Dim patro = PostavPatro()
                UlozPatro(patro)
            Catch ex As Exception
                Return
            End Try
        Loop
    End Sub

    Public Function PostavPatro() As Patro
        Dim stavebniPlocha As New Patro(New Size(x, y))

        Dim serazeneKostky = From k In kostky Order By k.Obsah()
        Dim stavebniPole = stavebniPlocha.plocha

        ' Width left before the line; bricks are laid left to right along row 0, each at column x
        ' minus this distance.
        Dim vzdalenostOdLinky = x
        Do While vzdalenostOdLinky > 0
            'zajistuje aby kostky nepresahly linku
            serazeneKostky = From k In kostky Where k.rozmer.Width <= vzdalenostOdLinky Order By k.Obsah()
            'projde serazeny seznam kostek od nejmenši
            Dim i As Integer = 0
            ' Takes the smallest-area kind that fits and has stock; past the end
            ' ElementAtOrDefault gives Nothing, reading its size throws, and Postav stops. E.g.
            ' x=4 with kinds 1X2 and 2X2: 1X2 bricks fill columns 0 to 3.
            Dim vybranaKostka = serazeneKostky.ElementAtOrDefault(i)
            While (vybranaKostka.rozmer.Width > vzdalenostOdLinky) Or (vybranaKostka.pocet = 0)
                i = i + 1
                vybranaKostka = serazeneKostky.ElementAtOrDefault(i)
            End While
            vybranaKostka.PridejDoPole(stavebniPole, New Point(x - vzdalenostOdLinky, 0))
            vzdalenostOdLinky -= vybranaKostka.rozmer.Width
        Loop
        Return stavebniPlocha
    End Function

    Public Function PocetPotrebnychKosticekNaPatro() As Integer
        ' Cells on the rim of an x by y area, e.g. 4 by 3 gives 8+6-4 = 10; type P asks for the
        ' whole area instead.
        Dim obvod As Integer = (x * 2 + y * 2) - 4

        If typ = Typy.D Then
            Return obvod
        Else
            Return PocetKosticekNaPosledniPatro()
        End If
    End Function

    Public Function PocetKosticekNaPosledniPatro() As Integer
        Return x * y
    End Function

    Public Function PocetKostek() As Integer
        'secte pocet kostek
        PocetKostek = 0
        For Each k As Kostka In kostky
            PocetKostek += k.pocet
        Next
    End Function

    Sub UlozPatro(patro As Patro)
        Dim stav = ""

        Dim pouzitelneKostky As New List(Of Kostka)

        ' Column by column, so each brick is met first at its lowest column and row, the corner
        ' PridejDoPole started filling from.
        For i = 0 To patro.plocha.Count - 1
            For j = 0 To patro.plocha(i).Count - 1
                ' Each laid brick is written once, at its first cell; empty cells are passed over.
                If patro.plocha(i)(j) IsNot Nothing AndAlso Not pouzitelneKostky.Contains(patro.plocha(i)(j)) Then
                    pouzitelneKostky.Add(patro.plocha(i)(j))
                    ' Format "floor column row colourWxH", e.g. "1 0 0 R1X2"; floors are numbered
                    ' from 1.
                    Dim radka = pocetUlozenychPater & " " & i & " " & j & " " & barvaNaString(patro.plocha(i)(j).barva) & rozmeryNaString(patro.plocha(i)(j).rozmer)

                    stav &= radka & vbNewLine
                End If
            Next
        Next

        output.Write(stav)
        pocetUlozenychPater += 1
    End Sub

    Function barvaNaString(barva As Barvy) As String
        Select Case barva
            Case Barvy.A : Return "A"
            Case Barvy.R : Return "R"
            Case Barvy.G : Return "G"
            Case Barvy.B : Return "B"
            Case Else : Return "Y"
        End Select
    End Function

    Function rozmeryNaString(rozmery As Size) As String
        Return rozmery.Width & "X" & rozmery.Height
    End Function

End Class

Public Class Kostka
    Public barva As Barvy
    Public rozmer As Size
    Public pocet As Integer

    Public Sub New(filString As String)
        ' Format "colour WxH count", e.g. "R 2X4 10"; only the first character of the colour token
        ' is used.
        Dim radek = filString.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        barva = ParsujBarvu(radek(0))
        rozmer = ParsujVelikost(radek(1))
        pocet = radek(2)
    End Sub

    Public Shared Function ParsujBarvu(barva As Char) As Barvy
        barva = barva.ToString.ToUpper
        Select Case barva
            Case "A"
                Return Barvy.A
            Case "R"
                Return Barvy.R
            Case "G"
                Return Barvy.G
            Case "B"
                Return Barvy.B
            Case Else
                Return Barvy.Y
        End Select
    End Function

    Public Shared Function ParsujVelikost(velikost As String) As Size
        ' Only an upper-case X separates the sizes here; "2x4" gives one part, and reading the
        ' second throws.
        Dim rozmery = velikost.Split("X")
        ParsujVelikost = New Size(rozmery(0), rozmery(1))
    End Function

    Function Obsah() As Integer
        Return rozmer.Width * rozmer.Height
    End Function

    ''' <summary>
    ''' Fills the brick's cells with one copy of the kind, so that two laid bricks can be told apart.
    ''' </summary>
    Sub PridejDoPole(pole As List(Of List(Of Kostka)), pozice As Point)
        Dim polozena = MemberwiseClone()
        For x = pozice.X To pozice.X + rozmer.Width - 1
            ' A brick taller than the floor's height reaches a row past the end, which throws and
            ' ends Postav.
            For y = pozice.Y To pozice.Y + rozmer.Height - 1
                pole(x)(y) = polozena
            Next
        Next
        ' The kind's stock drops after the copy is taken, so later picks in PostavPatro see one
        ' fewer.
        pocet = pocet - 1
    End Sub
End Class

Public Class KostkaNaPatre
    Public barva As Color
    Public rozmer As Size
    Public pocet As Integer
    Public patro As Integer
    Public pozice As Point

    ''' <summary>
    ''' One brick from a result line "floor x y colourWxH", e.g. "1 0 2 R2X4".
    ''' </summary>
    Public Sub New(filString As String)
        Dim radek = filString.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        patro = radek(0)
        pozice = New Point(radek(1), radek(2))
        barva = ParsujBarvu(radek(3))
        ' Size is the token after its colour letter, upper-cased first so x and X both split.
        rozmer = ParsujVelikost(radek(3).Substring(1))
    End Sub

    Public Shared Function ParsujBarvu(barva As Char) As Color
        barva = barva.ToString.ToUpper
        Select Case barva
            Case "A"
                Return Color.Azure
            Case "R"
                Return Color.Red
            Case "G"
                Return Color.Green
            Case "B"
                Return Color.Blue
            Case Else
                Return Color.Yellow
        End Select
    End Function

    Public Shared Function ParsujVelikost(velikost As String) As Size
        Dim rozmery = velikost.ToUpper.Split("X")
        ParsujVelikost = New Size(rozmery(0), rozmery(1))
    End Function

    Function JsiNaLinceY(linka As Integer) As Boolean
        Return (pozice.Y <= linka) And (pozice.Y + rozmer.Height >= linka)
    End Function

    Function JsiNaLinceX(linka As Integer) As Boolean
        Return (pozice.X <= linka) And (pozice.X + rozmer.Width >= linka)
    End Function

End Class
