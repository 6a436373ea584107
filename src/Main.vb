' The main window hosts program editors as child windows and routes every menu command to the
' editor held in activeFile. The constructor settles the interface language before the controls
' are built, and it saves that choice to loca.txt in the user folder for the next start. Opening a
' file, creating a program and each converter all make a new CncFile child, store it in lastFile
' and activeFile, and maximise it. Tool forms and scripts are given activeFile when they are
' created. Scripts are the .html pages in the plugins folder under UserFolder, and zip archives
' can be unpacked into that folder.
Imports System.Text
Imports System.Globalization
Imports System.Threading
Imports System.IO
Imports Ionic.Zip

Public Class Main
    ''' <summary>
    ''' Set to False in the constructor and only read by the launch timer's tick handler.
    ''' </summary>
    Dim launch As Boolean

    Public Sub New()
        MyBase.New()

        ' InitialisePathUser must run first because UserFolder is used to build the loca.txt path
        ' just below.
        launch = False

        WriteTxt.InitialisePathUser()

        ' By default Is set to your language
        '-------------------------------------------

        WriteTxt.LangageApplication = WriteTxt.LireTexte(WriteTxt.UserFolder & "\loca.txt")

        ' An empty loca.txt, for example on a first start, falls back to the thread's UI culture
        ' name.
        If WriteTxt.LangageApplication = "" Then
            WriteTxt.LangageApplication = Thread.CurrentThread.CurrentUICulture.ToString
        End If
        ' Each test matches a two-letter code anywhere in the name and replaces it with one fixed
        ' culture, so "fr-CA" becomes "fr-FR" and "zh-TW" becomes "zh-CHS". When several codes
        ' match, the last test wins. A name that matches none, such as "es-ES", is kept as it is.
        ' The fixed names each match only their own test, so the value stays the same when it is
        ' read back on the next start.
        If WriteTxt.LangageApplication.IndexOf("fr") <> -1 Then
            WriteTxt.LangageApplication = "fr-FR"
        End If
        If WriteTxt.LangageApplication.IndexOf("en") <> -1 Then
            WriteTxt.LangageApplication = "en-US"
        End If
        If WriteTxt.LangageApplication.IndexOf("pt") <> -1 Then
            WriteTxt.LangageApplication = "pt-BR"
        End If
        If WriteTxt.LangageApplication.IndexOf("it") <> -1 Then
            WriteTxt.LangageApplication = "it-IT"
        End If
        If WriteTxt.LangageApplication.IndexOf("de") <> -1 Then
            WriteTxt.LangageApplication = "de-DE"
        End If
        If WriteTxt.LangageApplication.IndexOf("zh") <> -1 Then
            WriteTxt.LangageApplication = "zh-CHS"
        End If
        ' The result is written back every time, so the first automatic choice becomes the stored
        ' language.
        WriteTxt.SauverTexte(WriteTxt.UserFolder & "\loca.txt", WriteTxt.LangageApplication)

        ' A stored name that is not a valid culture makes New CultureInfo throw here. Both
        ' cultures are set before InitializeComponent so that localized resources and number
        ' formats use the chosen language from the start.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(WriteTxt.LangageApplication)
        Thread.CurrentThread.CurrentCulture = New CultureInfo(WriteTxt.LangageApplication)

        InitializeComponent()
        Traduction.ChargeDico(WriteTxt.LangageApplication)

    End Sub
    Private Sub Main_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        ' The reference is published before anything else runs in this handler, so other forms can
        ' reach this window while it loads.
        GlobalVars.FMain = Me
        NewCncFirst()
        Dim px As Integer = My.Computer.Screen.WorkingArea.Width
        Dim py As Integer = My.Computer.Screen.WorkingArea.Height
        ' The window takes 65% of the working-area width and 90% of its height, centred. For
        ' example, a 1920x1040 area gives 1248x936, with Left 336 and Top 52.
        Me.Width = px * 0.65
        Me.Height = py * 0.9
        Me.Left = (px - Me.Width) / 2
        Me.Top = (py - Me.Height) / 2

        ' Translation runs after NewCncFirst, so the child editor opened there exists when the
        ' captions are translated.
        Traduction.traducAll(Me)
        ListeScripts(CustomScripts)
    End Sub
    Dim lastFile As CncFile
    Dim pathFile As String

    ''' <summary>
    ''' Every edit, tool and conversion command acts on this editor. The methods here reassign it
    ''' each time they create or open one.
    ''' </summary>
    Friend activeFile As CncFile
    Friend PartV As PartView

    Public Sub NewCncFile()
        Dim NewFichier As New CncFile
        NewFichier.MdiParent = Me
        NewFichier.Text = "test"
        NewFichier.Show()
        NewFichier.WindowState = FormWindowState.Maximized
        lastFile = NewFichier
        activeFile = NewFichier
    End Sub
    ''' <summary>
    ''' Two editors are created in turn. The second one becomes activeFile, and the first, kept only
    ''' in lastFile, is closed at the end, so one empty maximised editor remains.
    ''' </summary>
    Public Sub NewCncFirst()
        Dim NewFichier As New CncFile
        NewFichier.MdiParent = Me
        NewFichier.Text = "test"
        NewFichier.Show()
        NewFichier.WindowState = FormWindowState.Maximized
        lastFile = NewFichier
        NewFichier = New CncFile
        NewFichier.MdiParent = Me
        NewFichier.Text = "test"
        NewFichier.Show()
        NewFichier.WindowState = FormWindowState.Maximized
        activeFile = NewFichier
        lastFile.Close()
    End Sub
    Private Sub NewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        NewCncFile()
    End Sub
    Private Sub TimerLaunch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerLaunch.Tick
        If launch = False Then

        End If
    End Sub
    Private Sub NewProgramToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewProgramToolStripMenuItem.Click
        NewCncFile()
    End Sub
    Private Sub QuitToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuitToolStripMenuItem.Click
        End 'Quitte l'application
    End Sub
    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click
        FichierOpen()
    End Sub
    Public Sub FichierOpen()

        ' FilterIndex 1 selects the first filter entry, all files.
        C_OUVRIR.Title = "Open a program"
        C_OUVRIR.FilterIndex = 1
        C_OUVRIR.Filter = "All files (*.*)|*.*|iso files (*.iso)|*.iso|Files CNC LASER (*.lst)|*.lst|Files NC(*.NC)|*.NC|Files TAP(*.TAP)|*.TAP"
        ' A cancelled dialog or an empty name leaves the editors and the file list unchanged.
        If C_OUVRIR.ShowDialog() <> DialogResult.OK Then Exit Sub
        If C_OUVRIR.FileName = "" Then Exit Sub

        Dim nomFichier As String = C_OUVRIR.FileName

        'Charge le fichier dans la zone d'edition
        lectureFILE(nomFichier)

        'ajoute le nom de fichier
        Call SaveParamAppli.AddFileParam(nomFichier, "", "")

        C_OUVRIR.Dispose()

    End Sub
    ''' <summary>
    ''' The file is read line by line with the system default encoding, and each line gets a CR LF.
    ''' An unterminated last line therefore gains one, and a file with no line breaks at all becomes
    ''' one line.
    ''' </summary>
    Public Sub lectureFILE(ByRef xfile As String)

        Dim strReader As StreamReader
        Dim Flux As Stream
        Dim sline As String
        Dim nombrelignes As Integer
        Dim t As String

        t = vbCr & vbLf

        'ouvre et lit le fichier
        Flux = System.IO.File.OpenRead(xfile)
        'lit vers un stream
        strReader = New StreamReader(Flux, System.Text.Encoding.Default)
        'lit depuis le début
        strReader.BaseStream.Seek(0, SeekOrigin.Begin)
        'CHARGE EN DEBUT
        Dim text0 As String = ""
        Dim text As String = ""

        nombrelignes = 0

        ' Lines collect in the short buffer text. Once it passes 2000 characters it is moved into
        ' text0, so most appends work on a small string rather than the whole program.
        While strReader.Peek > -1
            sline = strReader.ReadLine
            text += sline & t
            If text.Length > 2000 Then

                text0 += text
                text = ""
            End If
            nombrelignes += 1
        End While
        ' Whatever is left in the last partial chunk is appended here. Without this step, the end
        ' of any file whose tail is under 2000 characters would be lost.
        text0 += text

        Dim childForm As New CncFile()
        childForm.MdiParent = Me
        childForm.Text = xfile

        childForm.Show()
        ' nbLines receives the number of ReadLine calls, so a 3-line file gives 3 whatever its
        ' final line break.
        childForm.nbLines = nombrelignes
        childForm.WindowState = FormWindowState.Maximized
        lastFile = childForm
        activeFile = childForm
        activeFile.progaffich.Text = text0
        activeFile.pathFile = xfile
        ' Colouring and language detection run only after the text and path are set, so they work
        ' on the loaded program.
        childForm.PrepareColor(False)
        childForm.detectLanguage()

        strReader.Close()
    End Sub

    Private Sub Enregistrerfichier()
        Try
            ' An empty pathFile marks an editor that has never been saved, so Save falls through
            ' to Save As.
            If activeFile.pathFile = "" Then '(si le fichier n'a jamais été enregistré)
                EnregistrerSous()
            Else
                WriteTxt.SauverTexte(activeFile.pathFile, activeFile.progaffich.Text)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub EnregistrerSous()
        Try
            SaveFileDialog1.Title = "Save as"
            SaveFileDialog1.Filter = "Program ISO(*.iso)|*.iso|File CNC LASER (*.lst)|*.lst  |File TEXT(*.txt)|*.txt|File NC(*.nc)|*.NC|All files (*.*)|*.*"

            If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            If SaveFileDialog1.FileName = "" Then Exit Sub

            Dim FichierACreer As String = SaveFileDialog1.FileName

            ' The path and caption are updated before the write, so later Save commands go to the
            ' chosen file. Any exception is shown in a message box instead of being raised.
            activeFile.pathFile = FichierACreer
            activeFile.Text = FichierACreer

            WriteTxt.SauverTexte(activeFile.pathFile, activeFile.progaffich.Text)


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click

        Enregistrerfichier()

    End Sub
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAsToolStripMenuItem.Click

        EnregistrerSous()

    End Sub
    Private Sub FindAndReplaceTool_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindAndReplaceTool.Click
        Dim fR As New FindAndReplace(Me)
        fR.Show()
    End Sub
    Private Sub LanguageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LanguageToolStripMenuItem.Click
        Dim gb As New FormGlobalization
        gb.Show()
    End Sub
    Private Sub RenumberLinesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RenumberLinesToolStripMenuItem.Click
        ' The two renumber commands differ only in the number they pass to ReNumAuto, 5 here and
        ' 10 below.
        ReNumAuto(activeFile, 5)
    End Sub
    Private Sub RenumberLinesTool10_Click(sender As System.Object, e As System.EventArgs) Handles RenumberLinesTool10.Click
        ReNumAuto(activeFile, 10)
    End Sub
    Private Sub AddSemicolonsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddSemicolonsToolStripMenuItem.Click
        Virgulesauto(activeFile)
    End Sub
    Private Sub StripLinesNumberToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StripLinesNumberToolStripMenuItem.Click
        DeNumAuto(activeFile)
    End Sub
    Private Sub DeleteEOBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteEOBToolStripMenuItem.Click
        ' Every ';' in the whole text is removed, not only those at line ends. Colouring is then
        ' refreshed on the new text.
        activeFile.progaffich.Text = activeFile.progaffich.Text.Replace(";", "")
        activeFile.PrepareColor(False)
    End Sub
    Private Sub DrillOperationsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DrillOperationsToolStripMenuItem.Click
        Dim nF As New Drill_Operation(activeFile)
        nF.Show()
    End Sub
    Private Sub TargetXYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TargetXYToolStripMenuItem.Click
        ' Any existing part view is closed first, so only one is open at a time and it always
        ' shows the current activeFile.
        If PartV IsNot Nothing Then
            PartV.Close()
            PartV = Nothing
        End If
        PartV = New PartView(activeFile)
        PartV.toolmode = 1

        PartV.TextProg.Text = ""
        PartV.Show()
    End Sub
    Private Sub PartViewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PartViewToolStripMenuItem.Click
        If PartV IsNot Nothing Then
            PartV.Close()
            PartV = Nothing
        End If
        PartV = New PartView(activeFile)
        PartV.toolmode = 1
        PartV.TextProg.Text = ""
        PartV.Show()
    End Sub
    Private Sub FileTransferDNCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileTransferDNCToolStripMenuItem.Click
        If activeFile IsNot Nothing Then activeFile.LaunchOnFileTransfert()
    End Sub

    Private Sub LaunchOnSIMULCNCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LaunchOnSIMULCNCToolStripMenuItem.Click
        If activeFile IsNot Nothing Then activeFile.LaunchOnSIMULCNC()
    End Sub
    Private Sub BoltCircleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoltCircleToolStripMenuItem.Click
        Dim nF As New BoltHolePattern(activeFile)
        nF.Show()
    End Sub
    Private Sub BtnSlottedHole_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSlottedHole.Click
        Dim nF As New SlottedHole(activeFile)
        nF.Show()
    End Sub

    Private Sub IndexToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IndexToolStripMenuItem.Click
        Try
            System.Diagnostics.Process.Start("http://www.gcode-editor.example/")
        Catch ex As Exception
            MsgBox("Go to http://www.gcode-editor.example/")
        End Try

    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        ' The message box title reuses the menu item's own text, which may have been translated.
        MsgBox(My.Application.Info.ProductName & " " & My.Application.Info.Version.ToString, MsgBoxStyle.Information, AboutToolStripMenuItem.Text)
    End Sub
    ''' <summary>
    ''' One item per page of the plugins folder, with its file name in Tag. The menu is rebuilt from
    ''' scratch on each call.
    ''' </summary>
    Friend Sub ListeScripts(ByVal menuScripts As ToolStripMenuItem)
        menuScripts.DropDownItems.Clear()
        ' GetFiles throws if the plugins folder does not exist. The caption drops ".html" and
        ' turns underscores into spaces, so "Bolt_circle.html" is listed as "Bolt circle".
        For Each fichier As String In Directory.GetFiles(UserFolder & "\plugins", "*.html")
            Dim nomFichier As String = Path.GetFileName(fichier)
            Dim unScript As New ToolStripMenuItem(nomFichier.Replace(".html", "").Replace("_", " "))
            unScript.Tag = nomFichier
            AddHandler unScript.Click, AddressOf RunScript
            menuScripts.DropDownItems.Add(unScript)
        Next
    End Sub
    ''' <summary>
    ''' Derives the window title from the file name in the same way as ListeScripts, and gives the
    ''' script page the active editor to work on.
    ''' </summary>
    Public Sub RunScript(filename As String)
        Dim nF As String = filename
        nF = nF.Replace(".html", "")
        nF = nF.Replace("_", " ")
        Dim sc As New CustomScripts
        sc.URLFILE = UserFolder & "\plugins\" & filename
        sc.CncFileF = activeFile
        sc.Text = nF
        sc.Show()
    End Sub

    ''' <summary>
    ''' Click handler attached by ListeScripts. It reads the file name back from the item's Tag and
    ''' forwards it to the string overload.
    ''' </summary>
    Friend Sub RunScript(sender As System.Object, e As System.EventArgs)
        Dim unScript As String = CType(sender, ToolStripMenuItem).Tag
        RunScript(unScript)
    End Sub
    Private Sub BtnSlottedHoleArc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSlottedHoleArc.Click
        Dim nF As New SlottedHoleCircle(activeFile)
        nF.Show()
    End Sub
    Public Sub extend()
        Try
            System.Diagnostics.Process.Start("http://www.gcode-editor.example/extensions/index.php")
        Catch ex As Exception
            MsgBox("Go to http://www.gcode-editor.example/extensions/index.php")
        End Try
    End Sub
    Private Sub AddExtensionsForCNCPADToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddExtensionsForCNCPADToolStripMenuItem.Click

        extend()

    End Sub
    Private Sub LoadExtensionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadExtensionsToolStripMenuItem.Click
        'find file zip Plugin extension to load in user soft folder

        Dim OpenF As New OpenFileDialog()

        OpenF.Filter = "ZIP (*.zip)|*.zip"

        OpenF.FileName = ""
        OpenF.Title = "Plugin CNC-PAD zip"

        ' The dialog result is not checked. A cancel leaves FileName empty, and the test below
        ' then skips the import.
        OpenF.ShowDialog()

        ' The name only has to contain ".zip" somewhere to be accepted.
        If OpenF.FileName <> "" And OpenF.FileName.IndexOf(".zip") <> -1 Then

            Using zip As New ZipFile(OpenF.FileName)
                ' Files already present with the same name are replaced without asking.
                zip.ExtractAll(UserFolder & "\plugins", ExtractExistingFileAction.OverwriteSilently)
            End Using

            MsgBox("Import OK !")
        End If

        ' The script menu is rebuilt even when nothing was imported, so it always reflects the
        ' plugins folder.
        ListeScripts(CustomScripts)
    End Sub

    Private Sub GCODEToHeidenhainToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GCODEToHeidenhainToolStripMenuItem.Click

        ' The converted text goes into a new editor that becomes activeFile, and the source editor
        ' is left unchanged.
        Dim convertisseur As GCODEtoHEIDENHAIN = New GCODEtoHEIDENHAIN(activeFile.progaffich.Text)
        convertisseur.traiteProg()
        Dim NewFichier As New CncFile
        NewFichier.progaffich.Text = convertisseur.sourceHei
        NewFichier.MdiParent = Me
        NewFichier.Text = "test"
        NewFichier.Show()
        NewFichier.WindowState = FormWindowState.Maximized
        lastFile = NewFichier
        activeFile = NewFichier
    End Sub

    Private Sub InchToMetricToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InchToMetricToolStripMenuItem.Click

        ' 25.4 mm to the inch. The Metric to Inch handler uses its reciprocal, 0.03937008.
        Dim convertisseur As TransformValue = New TransformValue(activeFile.progaffich.Text, 25.4F)

        ' traiteProg must run before sourceNew is read, because the converted text is taken from
        ' sourceNew.
        convertisseur.traiteProg()

        Dim NewFichier As New CncFile
        NewFichier.progaffich.Text = convertisseur.sourceNew
        NewFichier.MdiParent = Me
        NewFichier.Text = "test"
        NewFichier.Show()
        NewFichier.WindowState = FormWindowState.Maximized
        lastFile = NewFichier
        activeFile = NewFichier
    End Sub

    Private Sub MetricToInchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MetricToInchToolStripMenuItem.Click

        ' Same flow as the inch-to-metric handler, with only the factor changed, so the original
        ' program stays open in its own window.
        Dim convertisseur As TransformValue = New TransformValue(activeFile.progaffich.Text, 0.03937008F)

        convertisseur.traiteProg()

        Dim NewFichier As New CncFile
        NewFichier.progaffich.Text = convertisseur.sourceNew
        NewFichier.MdiParent = Me
        NewFichier.Text = "test"
        NewFichier.Show()
        NewFichier.WindowState = FormWindowState.Maximized
        lastFile = NewFichier
        activeFile = NewFichier
    End Sub
End Class
