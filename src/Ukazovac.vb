' Loads a brick tower description from a text file and draws it into a picture box, either one
' floor seen from above or one of three side views. The load handler reads the size from the first
' line, builds a KostkaNaPatre from each following non-empty line, records the highest floor,
' fills the colour summary and sets the floor selector's maximum before redrawing. All drawing
' goes through the Graphics object taken from the picture box when the form loads, so nothing can
' be drawn before that event, and each view starts by clearing the box to white. The selected
' floor and the side index kdeJsme decide what a redraw shows.
Imports System.IO

Public Class Ukazovac
    Private g As Graphics
    Private velikost As Size
    Private kostky As New List(Of KostkaNaPatre)
    Private kdeJsme As Integer = 0
    Private pocetPater As Integer

    Enum Hrany
        Nahore = 0
        Vpravo = 1
        Dole = 2
        Vlevo = 3
    End Enum

    Private Sub btnSelectPath_Click(sender As Object, e As EventArgs) Handles btnSelectPath.Click
        Dim ofd As New OpenFileDialog
        If ofd.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtPath.Text = ofd.FileName
        End If
    End Sub

    Private Sub Ukazovac_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' CreateGraphics draws straight onto the control's surface, so the picture is not kept by
        ' the control; clicking the box draws the top view again.
        g = pcbThumbnail.CreateGraphics
    End Sub

    Sub RepaintViewFromTop()
        g.Clear(Color.White)

        Dim cislo = NumericUpDown1.Value

        ' cislo holds the floor selector's value, and only bricks whose patro equals it are drawn.
        Dim prvky = From k As KostkaNaPatre In kostky Where k.patro = cislo
        For Each kostka As KostkaNaPatre In prvky
            ' One unit is 10 pixels and position 0 maps to pixel 0, so a brick at (3, 2) sized 2×4
            ' fills x 30, y 20, 20×40 pixels.
            Dim r = New Rectangle(kostka.pozice.X * 10, kostka.pozice.Y * 10, kostka.rozmer.Width * 10, kostka.rozmer.Height * 10)
            Using stetec As New SolidBrush(kostka.barva)
                g.FillRectangle(stetec, r)
            End Using
            g.DrawRectangle(Pens.Black, r)
        Next
    End Sub

    Sub RepaintViewFromSide()
        g.Clear(Color.White)

        Dim nazev As String

        Dim prvky As IEnumerable(Of KostkaNaPatre) = From k As KostkaNaPatre In kostky Where k.JsiNaLinceY(velikost.Height)

        ' kdeJsme picks the face. With 0, bricks on the Y line at the tower's height are laid out
        ' by X and width. With 1 or 2, bricks on the X line at 0 or at the tower's width are laid
        ' out by Y and height.
        Select Case kdeJsme
            Case 0
                prvky = From k As KostkaNaPatre In kostky Where k.JsiNaLinceY(velikost.Height)
                nazev = "W"
            Case 1
                prvky = From k As KostkaNaPatre In kostky Where k.JsiNaLinceX(0)
                nazev = "H"
            Case Else
                prvky = From k As KostkaNaPatre In kostky Where k.JsiNaLinceX(velikost.Width)
                nazev = "H"

        End Select

        For Each kostka As KostkaNaPatre In prvky
            Dim r As Rectangle
            If nazev = "W" Then
                ' Floors are drawn top-down. With pocetPater 5, a brick on floor 5 sits at y 0 and
                ' one on floor 1 at y 40, each in a row 10 pixels high.
                r = New Rectangle(kostka.pozice.X * 10, (pocetPater - kostka.patro) * 10, kostka.rozmer.Width * 10, 10)
            Else
                r = New Rectangle(kostka.pozice.Y * 10, (pocetPater - kostka.patro) * 10, kostka.rozmer.Height * 10, 10)
            End If

            Using stetec As New SolidBrush(kostka.barva)
                g.FillRectangle(stetec, r)
            End Using
            g.DrawRectangle(Pens.Black, r)
        Next
    End Sub

    Private Sub btnLoad_Click(sender As Object, e As EventArgs) Handles btnLoad.Click
        ' Clearing first means a reload replaces the tower instead of adding to it.
        pocetPater = 0
        kostky.Clear()

        Using sr As New StreamReader(txtPath.Text)
            ParseFirstLine(sr.ReadLine)
            While Not sr.EndOfStream
                Dim l As String = sr.ReadLine

                If l = "" Then
                    Continue While
                End If

                Dim k As New KostkaNaPatre(l)
                kostky.Add(k)
            End While
            ' The tower height is the highest floor number read; 0 when the file has no bricks.
            pocetPater = (From k As KostkaNaPatre In kostky Order By k.patro Descending Select k.patro).FirstOrDefault
            ToolStripStatusLabel1.Text = "Velikost věže: " & velikost.Width & "×" & velikost.Height & "×" & pocetPater
            createSummary()
            NumericUpDown1.Maximum = pocetPater
            Repaint()
        End Using
    End Sub
    ''' <summary>
    ''' Expects "x y type", as Specifikace.ParseFirstLine; only the size x by y is kept.
    ''' </summary>
    Sub ParseFirstLine(fl As String)
        ' Empty entries are dropped, so runs of spaces between fields are accepted. The two texts
        ' are converted to Integer for the Size, and a line with fewer than two fields throws.
        Dim FirstLine = fl.Split({" "c}, StringSplitOptions.RemoveEmptyEntries)
        velikost = New Size(FirstLine(0), FirstLine(1))
    End Sub

    Sub createSummary()
        ' Only these five colours are counted, so a brick of any other colour appears in no line
        ' of the summary.
        Dim azs = (From k As KostkaNaPatre In kostky Where k.barva = Color.Azure).Count
        Dim rs = (From k As KostkaNaPatre In kostky Where k.barva = Color.Red).Count
        Dim gs = (From k As KostkaNaPatre In kostky Where k.barva = Color.Green).Count
        Dim bs = (From k As KostkaNaPatre In kostky Where k.barva = Color.Blue).Count
        Dim ys = (From k As KostkaNaPatre In kostky Where k.barva = Color.Yellow).Count

        Dim txt = "A:" & azs & vbCrLf & "R:" & rs & vbCrLf & "G:" & gs & vbCrLf & "B:" & bs & vbCrLf & "Y:" & ys

        lblSummary.Text = txt

    End Sub


    Private Sub pcbThumbnail_Click(sender As Object, e As EventArgs) Handles pcbThumbnail.Click
        Repaint()
    End Sub
    Private Sub Repaint()
        ' Any exception from the top view is discarded here, so selector changes and clicks on the
        ' box never raise it; btnTop calls the view directly.
        Try
            RepaintViewFromTop()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Repaint()
    End Sub

    Private Sub btnSide_Click(sender As Object, e As EventArgs) Handles btnSide.Click
        ' Cycles 0, 1, 2, 0. Starting from 0, the first click shows side 1, the X line at 0.
        kdeJsme += 1
        If kdeJsme = 3 Then
            kdeJsme = 0
        End If
        RepaintViewFromSide()
    End Sub

    Private Sub btnTop_Click(sender As Object, e As EventArgs) Handles btnTop.Click
        ' Draws the floor currently chosen in the selector, without the exception handling that
        ' Repaint adds.
        RepaintViewFromTop()
    End Sub
End Class

Public Enum Barvy
    A = 0
    R = 1
    G = 2
    B = 3
    Y = 4
End Enum

Public Enum Typy
    P = 0
    D = 1
End Enum
