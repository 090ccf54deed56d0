' Forms share one display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class Tests

    ''' <summary>
    ''' A new folder holding the given files, each given as name then lines.
    ''' </summary>
    Private Shared Function Slozka(ParamArray soubory As String()()) As String
        Dim cesta = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(cesta)
        For Each soubor In soubory
            File.WriteAllText(Path.Combine(cesta, soubor(0)), String.Join(vbLf, soubor, 1, soubor.Length - 1) & vbLf)
        Next
        Return cesta
    End Function

    Private Shared Sub Klikni(f As Form, tlacitko As String)
        f.Show()
        CType(f.Controls(tlacitko), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub UkazovacLoadsResultFile()
        Dim cesta = Path.Combine(Slozka({"r.73", "4 2 P", "1 0 0 Y1X1", "1 0 1 Y1X1", "2 0 0 B2X2"}), "r.73")
        Using f As New Ukazovac
            f.Controls("txtPath").Text = cesta
            Klikni(f, "btnLoad")
            Assert.Equal("Velikost věže: 4×2×2", CType(f.Controls("lblSize"), StatusStrip).Items(0).Text)
            Assert.Equal("A:0 R:0 G:0 B:1 Y:2", f.Controls("lblSummary").Text.Replace(vbCrLf, " "))
            Assert.Equal(2D, CType(f.Controls("NumericUpDown1"), NumericUpDown).Maximum)
            ' The first turn shows the left wall, laid out along y: the brick at (0, 1) fills x 10 to 20
            ' of floor 1's row.
            Dim obraz As New Bitmap(40, 30)
            GetType(Ukazovac).GetField("g", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(f, Graphics.FromImage(obraz))
            Klikni(f, "btnSide")
            Assert.Equal(Color.Yellow.ToArgb, obraz.GetPixel(15, 15).ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub Form1WritesResultForEveryTask()
        Dim cesta = Slozka({"b.in", "6 3 P", "Y 1X2 4", "B 2X2 6", "R 2X4 10"}, {"notes.txt", "not a task"})
        Using f As New Form1
            f.Controls("txtPath").Text = cesta
            Klikni(f, "btnZpracuj")
        End Using
        ' The yellow kind runs out after four and is passed over; blue ends the line.
        Assert.Equal({"6 3 P", "1 0 0 Y1X2", "1 1 0 Y1X2", "1 2 0 Y1X2", "1 3 0 Y1X2", "1 4 0 B2X2"}, File.ReadAllLines(Path.Combine(cesta, "b.73")))
        Assert.False(File.Exists(Path.Combine(cesta, "notes.73")))
    End Sub

    <Fact>
    Public Sub CreatorOLDWritesResultForEveryTask()
        Dim cesta = Slozka({"d.in", "4 2 P", "Y 1X2 2", "B 2X2 20"})
        Using f As New CreatorOLD
            f.Controls("txtPath").Text = cesta
            Klikni(f, "btnDo")
        End Using
        Dim radky = File.ReadAllLines(Path.Combine(cesta, "d.73"))
        Assert.Equal({"4 2 P", "1 0 0 Y1X2", "1 1 0 Y1X2", "1 2 0 B2X2", "2 0 0 B2X2", "2 2 0 B2X2"}, radky.Take(6))
        Assert.Equal({"7 0 0 B2X2", "7 2 0 B2X2"}, radky.Skip(radky.Length - 2))
        Assert.Equal(1 + 3 + 6 * 2, radky.Length)
    End Sub

    <Fact>
    Public Sub BuildingRules()
        Dim cesta = Slozka({"c.in", "4 2 d", "G 1X1 30", "a 2X2 3"}, {"e.in", "3 1 PS", "B 2X1 5"}, {"f.in", "4 2 P", "Y 1X2 2", "", "B 2X2 20"})
        ' Floors are numbered until fewer bricks are left than one floor's x·y: 33 bricks give 7 floors.
        Dim c As New Specifikace(Path.Combine(cesta, "c.in"))
        Dim radky = File.ReadAllLines(Path.Combine(cesta, "c.73"))
        Assert.Equal(1 + 7 * 4, radky.Length)
        Assert.Equal({"4 2 D", "1 0 0 G1X1", "1 1 0 G1X1", "1 2 0 G1X1", "1 3 0 G1X1"}, radky.Take(5))
        Assert.Equal("7 3 0 G1X1", radky.Last)
        Assert.Equal(Typy.D, c.typ)
        Assert.False(c.sousedniKostkyNesmiBytStejne)
        ' A floor that can't be finished ends building: only the first line is written.
        Dim e As New Specifikace(Path.Combine(cesta, "e.in"))
        Assert.Equal({"3 1 PS"}, File.ReadAllLines(Path.Combine(cesta, "e.73")))
        Assert.Equal(Typy.P, e.typ)
        Assert.True(e.sousedniKostkyNesmiBytStejne)
        ' A task that fails while being read still leaves its result file closed, holding the first line.
        Assert.Throws(Of IndexOutOfRangeException)(Function() New Specifikace(Path.Combine(cesta, "f.in")))
        Assert.Equal({"4 2 P"}, File.ReadAllLines(Path.Combine(cesta, "f.73")))
    End Sub

    <Fact>
    Public Sub WallRule()
        ' On a 4 by 4 floor: wall lines x 0, x 4 and y 4.
        Dim vlevo As New KostkaNaPatre("1 0 1 Y1X2")
        Dim vpravo As New KostkaNaPatre("1 2 0 B2X2")
        Dim dole As New KostkaNaPatre("1 1 2 R1X2")
        Dim uvnitr As New KostkaNaPatre("1 1 1 G1X1")
        Assert.Equal({True, False, False}, {vlevo.JsiNaLinceX(0), vlevo.JsiNaLinceX(4), vlevo.JsiNaLinceY(4)})
        Assert.Equal({False, True, False}, {vpravo.JsiNaLinceX(0), vpravo.JsiNaLinceX(4), vpravo.JsiNaLinceY(4)})
        Assert.Equal({False, False, True}, {dole.JsiNaLinceX(0), dole.JsiNaLinceX(4), dole.JsiNaLinceY(4)})
        Assert.Equal({False, False, False}, {uvnitr.JsiNaLinceX(0), uvnitr.JsiNaLinceX(4), uvnitr.JsiNaLinceY(4)})
    End Sub
End Class
