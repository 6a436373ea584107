Imports System.Text.RegularExpressions

Public Class EditorTests

    <Fact>
    Public Sub Load_SelectsIsoAndMillingAndListsTheMaterials()
        ' A fresh editor starts in ISO, machine type index 0 and zoom 1, with eight materials,
        ' Aluminium chosen, and "600" at VC_table(0, 1).
        Dim f As CncFile = NouveauMain().activeFile
        Assert.Equal("G-CODE ISO", f.ComboLangage.Text)
        Assert.Equal(0, f.ComboTypeMachine.SelectedIndex)
        Assert.Equal(1.0F, f.zoomPart)
        Assert.Equal(8, f.listeVC.Items.Count)
        Assert.Equal("Aluminium", f.listeVC.Text)
        Assert.Equal("600", f.VC_table(0, 1))
    End Sub

    ''' <summary>
    ''' Demarre sets up the user folder before the text is written there and read back by
    ''' Clignes.LoadFile.
    ''' </summary>
    Private Function Stats(ByVal texte As String) As Clignes
        Demarre()
        Dim chemin As String = Dossier("stats_test.tim")
        File.WriteAllText(chemin, texte)
        Dim cl As New Clignes
        cl.LoadFile(chemin)
        Return cl
    End Function

    <Fact>
    Public Sub Statistics_MillingProgram()
        Dim prog As String = String.Join(vbCrLf, {
            "(TEST)",
            "G0 X0 Y0 Z10",
            "M6 T1",
            "G0 X10 Y0",
            "G1 Z-2 F100",
            "G1 X10 Y20 (GO Y50)",
            "G0 Z10",
            "G81 X20 Y0 Z-5 R2",
            "X30",
            "X40 Y10",
            "G80",
            "T2 M6",
            "G0 X0 Y0"})
        Dim cl As Clignes = Stats(prog)
        Assert.Equal("MILLING", cl.TrouveType)
        Assert.Equal("G-CODE ISO", cl.TrouveLang)
        Assert.Equal(prog.Length, cl.tailleFile)
        Assert.Equal(13, cl.numberOfLigne)
        ' G0 length: 10 up to Z10, 10 along X, 12 back up from Z-2, then 41.231 from the last hole
        ' (40,10,10) to (0,0,10), since cycle blocks add no length; 73.231 rounds to 73.23.
        Assert.Equal(73.23, cl.longueurG(0))
        ' G1 length: 12 down to Z-2 plus 20 along Y, and the bracketed Y50 is not read.
        Assert.Equal(32.0, cl.longueurG(1))
        ' Three holes, each from R2 to Z-5, give 3 × 7 = 21.
        Assert.Equal(21.0, cl.longueurPercage)
        Assert.Equal(2, cl.nbChgTool)
    End Sub

    <Fact>
    Public Sub Statistics_HeidenhainTurningAndEmpty()
        Assert.Equal("HEIDENHAIN CODE", Stats("0 BEGIN PGM P1 MM" & vbLf & "1 END PGM P1 MM").TrouveLang)
        ' X and Z moves without Y mean turning, and the G1 block goes from Z2 to Z-30, which is
        ' 32.
        Dim tour As Clignes = Stats("G0 X20 Z2" & vbLf & "G1 Z-30")
        Assert.Equal("TURNING", tour.TrouveType)
        Assert.Equal(32.0, tour.longueurG(1))
        ' An empty file has no lines, so every figure stays zero.
        Dim vide As Clignes = Stats("")
        Assert.Equal({0L, 0, 0, 0, 0, 0}, {vide.tailleFile, vide.numberOfLigne, vide.longueurG(0), vide.longueurG(1), vide.longueurPercage, vide.nbChgTool})
    End Sub

    <Fact>
    Public Sub VisibleLines_FollowTheScroll()
        ' Three hundred lines overflow the box, so the first view ends before 300, and after
        ' scrolling to the end it ends at 300.
        Dim f As CncFile = Editeur(String.Join(vbLf, Enumerable.Range(1, 300).Select(Function(i) "G1 X" & i)))
        Dim vues As Integer() = SurComment.GetVisibleLines(f.progaffich)
        Assert.Equal(1, vues.First())
        Assert.InRange(vues.Last(), 2, 299)
        f.progaffich.SelectionStart = f.progaffich.TextLength
        f.progaffich.ScrollToCaret()
        vues = SurComment.GetVisibleLines(f.progaffich)
        Assert.InRange(vues.First(), 2, 299)
        Assert.Equal(300, vues.Last())
        Assert.Empty(SurComment.GetVisibleLines(New RichTextBox))
    End Sub

    ''' <summary>
    ''' The colour that the RTF gives to the character at this index of its text.
    ''' </summary>
    Private Function Couleur(ByVal rtf As String, ByVal index As Integer) As Color
        Dim table As New List(Of Color)
        ' Colour table entries are kept in order, and a \cf value indexes this list.
        For Each c As Match In Regex.Matches(Regex.Match(rtf, "\\colortbl([^}]*)").Groups(1).Value, "\\red(\d+)\\green(\d+)\\blue(\d+)")
            table.Add(Color.FromArgb(CInt(c.Groups(1).Value), CInt(c.Groups(2).Value), CInt(c.Groups(3).Value)))
        Next
        Dim cf As Integer = 0
        Dim n As Integer = 0
        ' Control words with their number and one trailing space are skipped, as are braces and
        ' line breaks; any other single character is text, coloured by the last \cf seen.
        For Each t As Match In Regex.Matches(rtf.Substring(rtf.IndexOf("\pard")), "\\([a-z]+)(-?\d*) ?|[{}\r\n]|(.)")
            If t.Groups(1).Value = "cf" Then cf = CInt(t.Groups(2).Value)
            If t.Groups(3).Success Then
                If n = index Then Return table(cf)
                n += 1
            End If
        Next
        Return Color.Empty
    End Function

    <Fact>
    Public Sub Colouring_RapidsAxesAndZByMachineType()
        ' In this text G is at index 0, X at 3, Z at 7 and M at 10. Z is red under machine type 0
        ' and green under type 1.
        Dim f As CncFile = Editeur("G0 X10 Z5 M3")
        Dim rtf As String = ColorationSyntaxique.RTB_Color_Rapide(f.progaffich, f)
        Assert.Equal(Color.Red.ToArgb, Couleur(rtf, 0).ToArgb)
        Assert.Equal(Color.Blue.ToArgb, Couleur(rtf, 3).ToArgb)
        Assert.Equal(Color.Red.ToArgb, Couleur(rtf, 7).ToArgb)
        Assert.Equal(Color.Green.ToArgb, Couleur(rtf, 10).ToArgb)
        f.ComboTypeMachine.SelectedIndex = 1
        Assert.Equal(Color.Green.ToArgb, Couleur(ColorationSyntaxique.RTB_Color_Rapide(f.progaffich, f), 7).ToArgb)
    End Sub

    <Fact>
    Public Sub Colouring_KeepsTheText()
        Dim f As CncFile = Editeur("G0 X10" & vbLf & "M6 T1" & vbLf)
        ' Colouring twice must not change the characters.
        f.PrepareColor(True)
        f.PrepareColor(True)
        Assert.Equal("G0 X10" & vbLf & "M6 T1" & vbLf, f.progaffich.Text.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub Colouring_KeepsTheCaretWithNothingSelected()
        Dim f As CncFile = Editeur("N10 G0 X1" & vbCrLf & "N20 G1 Y2")
        f.progaffich.Select(11, 0)
        ' The empty selection survives recolouring, so Q lands at the start of the second line.
        f.PrepareColor(True)
        f.progaffich.SelectedText = "Q"
        Assert.Equal("N10 G0 X1" & vbLf & "QN20 G1 Y2", f.progaffich.Text.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub ToolCalls_FoundOutsideComments()
        ' Tool numbers come from T words, and T words inside brackets give an empty string.
        Assert.Equal("12", TrouveM6("M6 T12 (ROUGHING)"))
        Assert.Equal("3", TrouveM6("T0303"))
        Assert.Equal("10", TrouveM6("T1010"))
        Assert.Equal("1", TrouveM6("T1"))
        Assert.Equal("", TrouveM6("T5"))
        Assert.Equal("", TrouveM6("(T1 M6)"))
        Assert.Equal("", TrouveM6("G0 X5 (M6 T2)"))
        ' The clean-up capitalises the block and drops the comment, keeping the spaces around it.
        Assert.Equal("G1 X5  Y2", REMISEENFORMEsupprimparentheses("g1 x5 (a comment) y2"))
    End Sub

End Class
