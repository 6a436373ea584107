Imports System.Threading
Imports System.Globalization
Imports Ionic.Zip

Public Class MainTests

    <Fact>
    Public Sub Start_OpensOneEmptyEditorWithMenusAndSidePanel()
        ' Each new window must become GlobalVars.FMain and open with exactly one MDI child, an
        ' empty editor that is also activeFile.
        Dim m As Main = NouveauMain()
        Assert.Same(m, GlobalVars.FMain)
        Dim editeur As CncFile = Assert.IsType(Of CncFile)(Assert.Single(m.MdiChildren))
        Assert.Same(editeur, m.activeFile)
        Assert.Equal("", editeur.progaffich.Text)
        Assert.Equal(6, m.MenuStrip1.Items.Count)
        Assert.True(editeur.PanelTools.Visible)
    End Sub

    <Fact>
    Public Sub CreateNewFile_AddsAnotherEditor()
        Dim m As Main = NouveauMain()
        Dim premier As CncFile = m.activeFile
        ' The new editor becomes activeFile while the first one stays open.
        m.NewProgramToolStripMenuItem.PerformClick()
        Assert.Equal(2, m.MdiChildren.Length)
        Assert.NotSame(premier, m.activeFile)
    End Sub

    <Fact>
    Public Sub Open_LoadsTheFileDetectsHeidenhainAndRecordsIt()
        Dim m As Main = NouveauMain()
        ' Dossier() with no names is the CNC_PAD user folder itself.
        Dim chemin As String = Path.Combine(Dossier(), "open_test.h")
        File.WriteAllText(chemin, "0 BEGIN PGM P1 MM" & vbLf & "1 L X10 Y5 ; ébauche" & vbLf)
        m.lectureFILE(chemin)
        SaveParamAppli.AddFileParam(chemin, "", "")
        Assert.Equal(chemin, m.activeFile.pathFile)
        ' nbLines is 2 despite the trailing line feed, and the accented word must survive reading.
        Assert.Equal(2, m.activeFile.nbLines)
        Assert.Equal({"0 BEGIN PGM P1 MM", "1 L X10 Y5 ; ébauche"}, Lignes(m.activeFile.progaffich.Text))
        ' BEGIN PGM in the text switches the language box to Heidenhain.
        Assert.Equal("HEIDENHAIN CODE", m.activeFile.ComboLangage.Text)
        Assert.Contains("<file>" & chemin & "</file>", File.ReadAllText(Dossier("param.xml")))
    End Sub

    <Fact>
    Public Sub Save_WritesTheEditorBackToItsFile()
        Dim m As Main = NouveauMain()
        Dim chemin As String = Path.Combine(Dossier(), "save_test.iso")
        m.activeFile.pathFile = chemin
        m.activeFile.progaffich.Text = "G0 X1"
        m.SaveToolStripMenuItem.PerformClick()
        ' Save writes the text exactly, with no line ending added.
        Assert.Equal("G0 X1", File.ReadAllText(chemin))
    End Sub

    <Fact>
    Public Sub Language_FrenchMenusAfterRestart()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            ' Aide turns off parallel runs, so rewriting loca.txt and the thread cultures here
            ' cannot clash with other tests; this first window is built while loca.txt still says
            ' en-US.
            NouveauMain()
            File.WriteAllText(Dossier("loca.txt"), "fr-FR")
            ' A Main built after loca.txt says fr-FR gets French menus and a French machine type.
            Dim m As New Main
            m.Show()
            Assert.Equal("Fichier", m.FileToolStripMenuItem.Text)
            Assert.Equal("Perçages sur cercle", m.BoltCircleToolStripMenuItem.Text)
            Assert.Equal("FRAISAGE", m.activeFile.ComboTypeMachine.Text)
            Dim fichier As New ToolStripMenuItem("File")
            fichier.DropDownItems.AddRange({New ToolStripSeparator, New ToolStripMenuItem("Quit")})
            Dim menu As New MenuStrip
            menu.Items.Add(fichier)
            Dim f As New Form
            f.Controls.Add(menu)
            ' traducAll must reach items inside a drop-down past a separator: "Quit" at index 1
            ' becomes "Quitter".
            Traduction.traducAll(f)
            Assert.Equal("Quitter", fichier.DropDownItems(1).Text)

            ' With loca.txt empty, the language follows the UI culture: zh-CN maps to "zh-CHS",
            ' read without showing the window.
            File.WriteAllText(Dossier("loca.txt"), "")
            Thread.CurrentThread.CurrentUICulture = New CultureInfo("zh-CN")
            m = New Main
            Assert.Equal("zh-CHS", WriteTxt.LangageApplication)
        Finally
            ' Clearing ParamTraduction, restoring both cultures and calling Demarre, which writes
            ' en-US back, leaves later tests in English.
            Traduction.ParamTraduction = Nothing
            Thread.CurrentThread.CurrentCulture = culture
            Thread.CurrentThread.CurrentUICulture = culture
            Demarre()
        End Try
    End Sub

    <Fact>
    Public Sub FindAndReplace_ReplacesInTheActiveEditor()
        Dim m As Main = NouveauMain()
        m.activeFile.progaffich.Text = "G0 X10" & vbLf & "G0 Y10"
        ' The text is coloured before the replace, so the last check shows that the G at index 0
        ' is still red afterwards.
        m.activeFile.PrepareColor(True)
        Dim fr As New FindAndReplace(m)
        fr.Show()
        fr.TextFind.Text = "X10"
        fr.TextReplace.Text = "X15"
        fr.BtnOk.PerformClick()
        Assert.Equal({"G0 X15", "G0 Y10"}, Lignes(m.activeFile.progaffich.Text))
        m.activeFile.progaffich.Select(0, 1)
        Assert.Equal(Color.Red.ToArgb, m.activeFile.progaffich.SelectionColor.ToArgb)
    End Sub

    <Fact>
    Public Sub Tools_RenumberFiveAndTen()
        Dim m As Main = NouveauMain()
        m.activeFile.progaffich.Text = "G0 X0" & vbLf & "G1 X5" & vbLf & "M30"
        m.RenumberLinesToolStripMenuItem.PerformClick()
        ' Step 5 and step 10 both write four-digit N words.
        Assert.Equal({"N0005 G0 X0", "N0010 G1 X5", "N0015 M30"}, Lignes(m.activeFile.progaffich.Text))
        m.activeFile.progaffich.Text = "G0 X0" & vbLf & "G1 X5" & vbLf & "M30"
        m.RenumberLinesTool10.PerformClick()
        Assert.Equal({"N0010 G0 X0", "N0020 G1 X5", "N0030 M30"}, Lignes(m.activeFile.progaffich.Text))
        ' a program of more than 10000 lines, left uncoloured
        Dim chemin As String = Path.Combine(Dossier(), "long_test.iso")
        File.WriteAllText(chemin, String.Join(vbLf, Enumerable.Repeat("G1 X1", 10001)))
        m.lectureFILE(chemin)
        m.RenumberLinesToolStripMenuItem.PerformClick()
        ' Index 10000 is the 10001st line: 10001 × 5 = 50005, which needs five digits.
        Assert.Equal("N50005 G1 X1", Lignes(m.activeFile.progaffich.Text)(10000))
    End Sub

    <Fact>
    Public Sub Tools_DeleteLineNumbers()
        Dim m As Main = NouveauMain()
        m.activeFile.progaffich.Text = "N0010 G0 X0" & vbLf & vbLf & "N0020" & vbLf & "G1 X5"
        m.StripLinesNumberToolStripMenuItem.PerformClick()
        ' The empty line and the line holding only N0020 are dropped, the space after N0010 stays,
        ' and the text ends with a line feed.
        Assert.Equal(" G0 X0" & vbLf & "G1 X5" & vbLf, m.activeFile.progaffich.Text.Replace(vbCr, ""))
    End Sub

    <Fact>
    Public Sub Tools_AddThenDeleteEOB()
        Dim m As Main = NouveauMain()
        m.activeFile.progaffich.Text = "G0 X0" & vbLf & vbLf & "M30"
        m.AddSemicolonsToolStripMenuItem.PerformClick()
        ' Lignes drops empty entries, so whether the blank line survives is not checked.
        Assert.Equal({"G0 X0;", "M30;"}, Lignes(m.activeFile.progaffich.Text))
        m.DeleteEOBToolStripMenuItem.PerformClick()
        Assert.Equal({"G0 X0", "M30"}, Lignes(m.activeFile.progaffich.Text))
    End Sub

    <Fact>
    Public Sub Convert_GCodeToHeidenhainInANewEditor()
        Dim m As Main = NouveauMain()
        Dim source As CncFile = m.activeFile
        source.progaffich.Text = "T1 M6" & vbLf & "G1 X10.5 Y-3 F100" & vbLf & "G2 X20 Y0 R5" & vbLf & "X30" & vbLf & "G0 X0 Y0" & vbLf & "T1010 M6"
        m.GCODEToHeidenhainToolStripMenuItem.PerformClick()
        Assert.NotSame(source, m.activeFile)
        ' Numbering runs from 0, T1010 gives TOOL CALL 10, G2 gives CR with DR-, decimals take a
        ' comma, and the modal X30 block has no line of its own.
        Assert.Equal({"0 BEGIN PGM CONVERT MM;", "1 TOOL CALL 1;", "2 L  X10,5 Y-3 ;", "3 CR X20 Y0 R5 DR-;", "4 L  X0 Y0 ;", "5 TOOL CALL 10;",
                      "6 END PGM CONVERT MM;"},
                     Lignes(m.activeFile.progaffich.Text))
    End Sub

    <Fact>
    Public Sub Convert_InchToMetricAndBack()
        Dim m As Main = NouveauMain()
        m.activeFile.progaffich.Text = "G1 X1 Y-0.5"
        m.InchToMetricToolStripMenuItem.PerformClick()
        ' At 25.4 mm per inch, 0.5 gives 12.7 and 50.8 gives 2; the converted block has two spaces
        ' after its G word.
        Assert.Equal({"G1  X25.4 Y-12.7"}, Lignes(m.activeFile.progaffich.Text))
        m.activeFile.progaffich.Text = "G0 X25.4 Z50.8"
        m.MetricToInchToolStripMenuItem.PerformClick()
        Assert.Equal({"G0  X1 Z2"}, Lignes(m.activeFile.progaffich.Text))
    End Sub

    <Fact>
    Public Sub CustomScripts_OneItemPerPageAndLoadedZip()
        Dim m As Main = NouveauMain()
        ' Emptying the plugins folder first makes the counts exact.
        For Each f As String In Directory.GetFiles(Dossier("plugins"))
            File.Delete(f)
        Next
        File.WriteAllText(Dossier("plugins", "Drill_Cycle.html"), "<html></html>")
        File.WriteAllText(Dossier("plugins", "Pocket.html"), "<html></html>")
        File.WriteAllText(Dossier("plugins", "notes.txt"), "")
        m.ListeScripts(m.CustomScripts)
        ' Sorting by text lets the check ignore menu order.
        Dim items = m.CustomScripts.DropDownItems.Cast(Of ToolStripItem)().OrderBy(Function(i) i.Text).ToList()
        ' Only .html files become items; underscores turn into spaces in the text, and the Tag
        ' keeps the file name.
        Assert.Equal({"Drill Cycle", "Pocket"}, items.Select(Function(i) i.Text))
        Assert.Equal({"Drill_Cycle.html", "Pocket.html"}, items.Select(Function(i) CStr(i.Tag)))

        ' as Load extension does with the chosen zip
        Dim zipPath As String = Path.Combine(Dossier(), "ext.zip")
        Using zip As New ZipFile()
            zip.AddEntry("Face_Mill.html", "<html></html>")
            zip.Save(zipPath)
        End Using
        Using zip As New ZipFile(zipPath)
            zip.ExtractAll(UserFolder & "\plugins", ExtractExistingFileAction.OverwriteSilently)
        End Using
        m.ListeScripts(m.CustomScripts)
        ' The count is three, not five, because listing again rebuilds the menu rather than adding
        ' to it, and the extracted page joins the two.
        Assert.Equal(3, m.CustomScripts.DropDownItems.Count)
    End Sub

End Class
