''' <summary>
''' Tests for the cutting-tool manager. Base writes two empty list files, an XML tool base and an
''' image under the all-users profile. The first test loads that base, fills the list combo and tile
''' panel from it, and checks the tool call written for each language index. The other two tests
''' work on tools in memory only, editing pocket strings and renaming lists.
''' </summary>
Public Class ToolTests

    ''' <summary>
    ''' The cutting-tools manager's data: two lists, a base with one complete tool, and its image.
    ''' </summary>
    Private Sub Base()
        Demarre()
        Dim dossierCtm As String = Path.Combine(Environment.GetEnvironmentVariable("ALLUSERSPROFILE"), "VeltaVo", "TOOL CUT MANAGER")
        Directory.CreateDirectory(Path.Combine(dossierCtm, "listoftools", "old"))
        Directory.CreateDirectory(Path.Combine(dossierCtm, "images"))
        File.WriteAllText(Path.Combine(dossierCtm, "listoftools", "Mill.lto"), "")
        File.WriteAllText(Path.Combine(dossierCtm, "listoftools", "Lathe.lto"), "")
        ' The second tool has no type, sizes, pockets or endobj marker, and the test below expects
        ' only the first tool to be counted.
        File.WriteAllText(Path.Combine(dossierCtm, "base_tool_cut.xml"),
            "<tools><tool><ID_STR>a1</ID_STR><NOM_TOOL>Endmill</NOM_TOOL><GROUPE_TOOL>!Mill;</GROUPE_TOOL><IMAGE_TOOL>fraise.png</IMAGE_TOOL>" &
            "<TYPE_ELEMENT>0</TYPE_ELEMENT><Diametre>10</Diametre><Longeur>50</Longeur><POT>Lathe:1;Mill:3;</POT><endobj /></tool>" &
            "<tool><ID_STR>b2</ID_STR><NOM_TOOL>Unfinished</NOM_TOOL><GROUPE_TOOL>!Mill;</GROUPE_TOOL></tool></tools>")
        ' An 8×8 bitmap is enough to give the IMAGE_TOOL name a real file to load.
        Using image As New Bitmap(8, 8)
            image.Save(Path.Combine(dossierCtm, "images", "fraise.png"))
        End Using
    End Sub

    <Fact>
    Public Sub ToolLibrary_ListsTilesAndWritesTheToolCall()
        Base()
        Dim f As CncFile = Editeur("")
        ManageTools.ControlPathCuttingTools()
        Dim outils As C_TOOLS = ManageTools.OuvrirBASE()
        Assert.Equal(1, outils.Count)
        ' With POT "Lathe:1;Mill:3;", asking for Mill returns the text between "Mill:" and the
        ' next semicolon, "3".
        Assert.Equal("3", outils.GetByID("a1").recupPOT("Mill"))
        ManageTools.ListeCuttingTools(f.ReceptTool, f.ComboListe, f)
        ' The names are sorted before comparing because the combo's order is not part of the
        ' check.
        Assert.Equal({"Lathe", "Mill"}, f.ComboListe.Items.Cast(Of String)().OrderBy(Function(s) s))
        f.ComboListe.Text = "Mill"
        Dim tuile As ToolMini = Assert.IsType(Of ToolMini)(Assert.Single(f.ReceptTool.Controls))
        ' The tile label is "T" plus the pocket number for the selected list.
        Assert.Equal("T3", tuile.LabelT.Text)
        ' The keys are ComboLangage indexes. Index 0 adds a G43 length offset, index 2 adds D3
        ' instead, and index 3 writes only TOOL CALL.
        Dim appels As New Dictionary(Of Integer, String()) From {
            {0, {"M6 T3 (Endmill Ø 10);", "M3 S1000;", "G43 H3;"}},
            {2, {"M6 T3 D3  (Endmill Ø 10);", "M3 S1000;"}},
            {3, {"TOOL CALL 3;"}}}
        For Each langue In appels
            ' The text is cleared so that each language's lines are compared on their own.
            f.progaffich.Text = ""
            f.ComboLangage.SelectedIndex = langue.Key
            tuile.WriteCallToolToolStripMenuItem.PerformClick()
            Assert.Equal(langue.Value, Lignes(f.progaffich.Text))
        Next
        ' a list removed while the second one is selected: the next resyncs keep the one left
        f.ComboListe.SelectedIndex = 1
        ' This deletes the file behind item 0 while item 1 is still selected.
        File.Delete(Path.Combine(Environment.GetEnvironmentVariable("ALLUSERSPROFILE"), "VeltaVo", "TOOL CUT MANAGER", "listoftools", f.ComboListe.Items(0) & ".lto"))
        ManageTools.ListeCuttingTools(f.ReceptTool, f.ComboListe, f)
        ManageTools.ListeCuttingTools(f.ReceptTool, f.ComboListe, f)
        Assert.Single(f.ComboListe.Items)
    End Sub

    <Fact>
    Public Sub Pockets_OnePairPerList()
        Dim t As New C_TOOL
        t.POT = "A:3;B:12;"
        ' The existing A pair is dropped and the new one is appended, so "A:3;B:12;" becomes
        ' "B:12;A:7;".
        t.addPOT("A", "7")
        Assert.Equal("B:12;A:7;", t.POT)
        Assert.Equal("12", t.recupPOT("B"))
        Assert.Equal("", t.recupPOT("C"))
        Assert.Equal("", New C_TOOL().recupPOT("A"))
        ' "BA:3;" must stay untouched when A is replaced, so pairs are matched by whole name.
        t.POT = "BA:3;A:3;"
        t.addPOT("A", "7")
        Assert.Equal("BA:3;A:7;", t.POT)
    End Sub

    <Fact>
    Public Sub Lists_RenamedOrLeftInTheTools()
        Dim outils As New C_TOOLS
        Dim t As New C_TOOL With {.GROUPE_TOOL = "!A;!AB;"}
        ' TYPE_ELEMENT 1 marks a list entry, and its GROUPE_TOOL is expected to be left unrenamed.
        Dim liste As New C_TOOL With {.TYPE_ELEMENT = 1, .GROUPE_TOOL = "A"}
        outils.Add(t)
        outils.Add(liste)
        ' Only the exact "!A;" entry changes, so "!AB;" survives.
        outils.renameListe("A", "C")
        Assert.Equal("!C;!AB;", t.GROUPE_TOOL)
        Assert.Equal("A", liste.GROUPE_TOOL)
        Assert.Equal(1, outils.GetCountByName("AB"))
        ' Renaming to an empty name removes the "!AB;" entry entirely.
        outils.renameListe("AB", "")
        Assert.Equal("!C;", t.GROUPE_TOOL)
    End Sub

End Class
