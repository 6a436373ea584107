' Editor window for one CNC program. The text box progaffich holds the code, and a side panel
' stacks collapsible sections: language and machine type, material list, program statistics and
' tool list. Load sets the collapse flags, translates the machine-type entries and reads the
' cutting-speed XML into VC_table before listing its names. Resize lays out the editor and panel
' and then calls ToolResize, which every section header click calls again after flipping its flag.
' Timers poll the tool plugin and recolour the text, rebuild statistics through a temp file when
' haveModif is set, and scroll the tool grid by DecY. The program text can also be handed to an
' external simulator executable or to a serial Terminal window.
Imports System.IO

Partial Public Class CncFile
    '************************************************************************************************************
    '*  Public Attribut  Origine abreger OAB
    '************************************************************************************************************
    Friend pathFile As String
    ''' <summary>
    ''' Created on the first ToolResize and added to PanelTools, so it exists before the info header
    ''' click or TimerAfficheInfos calls loadGrid on it.
    ''' </summary>
    Friend infoProg As info_program
    ''' <summary>
    ''' Indexes 0 to 3 drive the four sections in ToolResize, where True means expanded (controls
    ''' shown, minus image) and False means collapsed (plus image).
    ''' </summary>
    Friend collapse(10) As Boolean 'pour geler le clap au niveau des rep
    Friend originePart As Point    'depart a droite ou a gauche ou autre
    Friend zoomPart As Single      'valeur du zomm 1 = 100% 
    Friend EOB As String = ";"
    ''' <summary>
    ''' Above 10000, PrepareColor skips colouring entirely and LaunchOnSIMULCNC writes the program
    ''' under a different temp file name.
    ''' </summary>
    Friend nbLines As Integer = 0
    ''' <summary>
    ''' Set by text edits and by expanding the info section; TimerAfficheInfos clears it and
    ''' rebuilds the statistics grid.
    ''' </summary>
    Friend haveModif As Boolean = False
    ''' <summary>
    ''' Pending scroll distance of the tool grid in pixels: arrow clicks add or subtract 200 and
    ''' TimerMove consumes 50 per tick, so one MoveBas click (-200) moves the grid up 200 pixels
    ''' over four ticks.
    ''' </summary>
    Private DecY As Integer = 0
    '------------------------------------------------------------------------------------------------------------
    Public UserFileVC As String = ""
    Public UserFolderCTM As String = ""
    ''' <summary>
    ''' One row per material filled by charge_data_vc: column 0 is the name, columns 1 to 5 hold
    ''' carbure_eb, carbure_fi, ars_eb, ars_fi and densite; chargelistVc scans rows 0 to 99.
    ''' </summary>
    Public VC_table(100, 10) As String

    Public Sub New()
        InitializeComponent()
        ' The Load handler is attached here with AddHandler instead of a Handles clause, so it
        ' runs once when the form loads.
        AddHandler Me.Load, AddressOf CncFile_Load
    End Sub

    Private Sub CncFile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Collapse flags are set first so the layout pass shows the intended sections expanded or
        ' collapsed.
        initialiseCollapse()
        ' Traduction overwrites items 0 and 1 of ComboTypeMachine, so that combo must already hold
        ' at least two items from the designer.
        Traduction()
        ComboLangage.SelectedIndex = 0
        ComboTypeMachine.SelectedIndex = 0
        zoomPart = 1
        ' Origine en bas a gauche de la vue piece (ecran 482 x 404)
        originePart = New Point(40, 364)
        ' The speed table is read from vc.xml next to the executable; if the file is missing or
        ' not valid XML, charge_data_vc returns early and VC_table stays empty.
        UserFileVC = Application.StartupPath & "\vc.xml"
        charge_data_vc(UserFileVC)
        chargelistVc()
    End Sub

    '****************************************************************************************************
    ' TRADUCTION 
    '****************************************************************************************************
    Private Sub Traduction()
        ' A language that matches none of the four cases keeps the designer text of the combo
        ' items.
        If WriteTxt.LangageApplication = "en-US" Then
            ComboTypeMachine.Items.Item(0) = "MILLING"
            ComboTypeMachine.Items.Item(1) = "TURNING"
        End If
        If WriteTxt.LangageApplication = "it-IT" Then
            ComboTypeMachine.Items.Item(0) = "FRESATURA"
            ComboTypeMachine.Items.Item(1) = "TORNITURA"
        End If
        If WriteTxt.LangageApplication = "de-DE" Then
            ComboTypeMachine.Items.Item(0) = "FRÄSEN"
            ComboTypeMachine.Items.Item(1) = "DREHEN"
        End If
        If WriteTxt.LangageApplication = "fr-FR" Then
            ComboTypeMachine.Items.Item(0) = "FRAISAGE"
            ComboTypeMachine.Items.Item(1) = "TOURNAGE"
        End If
    End Sub

    '****************************************************************************************************
    ' Initialise les collapse 
    '****************************************************************************************************
    Private Sub initialiseCollapse()
        collapse(0) = True    ' langage 
        collapse(1) = True    ' type matériaux 
        ' The program info section starts collapsed; the other listed sections start expanded.
        collapse(2) = False   ' info programe 
        collapse(3) = True    ' ToolList
        collapse(4) = True    ' UserList 
    End Sub

    '****************************************************************************************************
    '**** ON RESIZE 
    '****************************************************************************************************
    Private Sub CncFile_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Resize le label de fond 
        LabelWhite.Left = 2
        LabelWhite.Top = 10
        ' The editor and background label keep a 65 px margin below them, and the editor leaves
        ' 330 px at the right for the side panel and gaps.
        LabelWhite.Height = Me.Height - 65
        LabelWhite.Width = 40
        '  panel tool 
        Dim largToolLine As Integer = 0
        progaffich.Top = 10
        progaffich.Left = 50
        progaffich.Width = Me.Width - 330 - largToolLine
        progaffich.Height = Me.Height - 65
        PanelTools.Left = progaffich.Left + progaffich.Width + (largToolLine) + 15
        PanelTools.Top = progaffich.Top
        PanelTools.Width = 240
        PanelTools.Height = progaffich.Height
        ' Launch file on SIMULCNC 
        LabelLaunchOnSimulCNC.Top = progaffich.Top + progaffich.Height - LabelLaunchOnSimulCNC.Height + 5
        LabelLaunchOnSimulCNC.Left = progaffich.Left + progaffich.Width - (LabelLaunchOnSimulCNC.Width)
        LabelFileTransfert.Top = LabelLaunchOnSimulCNC.Top
        LabelFileTransfert.Left = LabelLaunchOnSimulCNC.Left - LabelFileTransfert.Width - 5
        ToolResize()
        ' The labels overlap the editor, so they are brought to the front to stay visible and
        ' clickable.
        LabelLaunchOnSimulCNC.BringToFront()
        LabelFileTransfert.BringToFront()
    End Sub

    '****************************************************************************************************
    '*** on resize à l'initialisation
    '****************************************************************************************************
    Private Sub ToolResize()
        ' Stacks the sections top to bottom. Headers are placed with yOffset (PanelTools.Top)
        ' added, while section content is placed with yOffset subtracted. Ymax tracks the bottom
        ' of the last placed item measured from yOffset, and each next header goes 5 px below it.
        ' Example: with PanelTools.Top = 10, header 0 gets Top 15 and Ymax becomes 30; expanded,
        ' ComboLangage gets Top 15 + 25 + 5 - 10 = 35.
        Dim yOffset As Integer = PanelTools.Top
        Dim Ymax As Integer = 0
        Dim yEntredeux As Integer = 5
        '****************************************************************************************************
        'ligne 0  langage 
        '****************************************************************************************************
        Label0Langage.Left = PanelTools.Left - 10
        Label0Langage.Top = yOffset + 5
        Label0Langage.Width = PanelTools.Width
        Label0Langage.Height = 25
        ' When section 0 is collapsed, Ymax stays at the header bottom, so the next header moves
        ' up into the freed space.
        Ymax = Label0Langage.Top + Label0Langage.Height - yOffset
        If collapse(0) = True Then
            ComboLangage.Left = 10
            ComboLangage.Top = Label0Langage.Top + Label0Langage.Height + 5 - yOffset
            ComboLangage.Width = PanelTools.Width - 25
            ComboTypeMachine.Left = ComboLangage.Left
            ComboTypeMachine.Top = ComboLangage.Top + ComboLangage.Height + 5
            ComboTypeMachine.Width = ComboLangage.Width
            ComboLangage.Visible = True
            ComboTypeMachine.Visible = True
            Label0Langage.Image = CollapseMoins.Image
            Ymax = ComboTypeMachine.Top + ComboTypeMachine.Height + yEntredeux
        Else
            ComboLangage.Visible = False
            ComboTypeMachine.Visible = False
            Label0Langage.Image = CollapsePLus.Image
        End If
        '****************************************************************************************************
        'ligne 1 TapretMat 
        '****************************************************************************************************
        Label1Materiaux.Left = PanelTools.Left - 10
        Label1Materiaux.Top = yOffset + Ymax + 5
        Label1Materiaux.Width = PanelTools.Width
        Label1Materiaux.Height = 25
        Ymax = Label1Materiaux.Top + Label1Materiaux.Height - yOffset
        If collapse(1) = True Then
            listeVC.Left = 10
            listeVC.Top = Label1Materiaux.Top + Label1Materiaux.Height + 5 - yOffset
            listeVC.Width = PanelTools.Width - 25
            listeVC.Visible = True
            Label1Materiaux.Image = CollapseMoins.Image
            Ymax = listeVC.Top + listeVC.Height + yEntredeux
        Else
            listeVC.Visible = False
            Label1Materiaux.Image = CollapsePLus.Image
        End If

        '****************************************************************************************************
        'ligne 2 ProgrammeInfo 
        '****************************************************************************************************
        Label2Info.Left = PanelTools.Left - 10
        Label2Info.Top = yOffset + Ymax + 5
        Label2Info.Width = PanelTools.Width
        Label2Info.Height = 25
        Ymax = Label2Info.Top + Label2Info.Height - yOffset
        ' infoProg is created only once, so later layout passes reuse the same control.
        If infoProg Is Nothing Then
            infoProg = New info_program
            PanelTools.Controls.Add(infoProg)
        End If
        If collapse(2) = True Then
            infoProg.Left = 10
            infoProg.Top = Label2Info.Top + Label2Info.Height + 5 - yOffset
            infoProg.Width = PanelTools.Width - 25
            infoProg.Visible = True
            Ymax = infoProg.Top + infoProg.Height + yEntredeux
            Label2Info.Image = CollapseMoins.Image
        Else
            infoProg.Visible = False
            Label2Info.Image = CollapsePLus.Image
        End If
        '****************************************************************************************************
        'ligne 3 TOOL LIST (outils )
        '****************************************************************************************************
        Label3ToolList.Left = PanelTools.Left - 10
        Label3ToolList.Top = yOffset + Ymax + 5
        Label3ToolList.Width = PanelTools.Width
        Label3ToolList.Height = 25
        If collapse(3) = True Then
            PanelTool.Left = 10
            PanelTool.Top = Label3ToolList.Top + Label3ToolList.Height + 5 - yOffset
            PanelTool.Width = PanelTools.Width - 25
            PanelTool.Height = 350
            PanelTool.Visible = True
            ' Centres the plugin install button horizontally in PanelTool; the division result is
            ' rounded when assigned to the integer Left.
            PluginCuttingToolsManager.Left = (PanelTool.Width - PluginCuttingToolsManager.Width) / 2
            ComboListe.Left = 1
            ComboListe.Top = 1
            ' The combo width leaves a square slot at its right for the edit button, whose width
            ' and height both equal the combo height.
            ComboListe.Width = PanelTool.Width - ComboListe.Height - 4
            BtnToolEdit.Left = ComboListe.Left + ComboListe.Width + 1
            BtnToolEdit.Top = 1
            BtnToolEdit.Height = ComboListe.Height
            BtnToolEdit.Width = ComboListe.Height
            ' The tool section's final height fills PanelTools down to 15 px above its bottom
            ' edge.
            PanelTool.Height = PanelTools.Height - PanelTool.Top - 15
            PanelToolMove.Top = ComboListe.Top + ComboListe.Height + 2
            PanelToolMove.Left = 1
            PanelToolMove.Width = PanelTool.Width
            ' PanelToolMove is the visible window; ReceptTool inside it is taller and is scrolled
            ' by changing its Top in TimerMove.
            PanelToolMove.Height = PanelTool.Height - ComboListe.Height - 2
            ReceptTool.Left = 0
            ReceptTool.Top = 0
            ReceptTool.Width = PanelToolMove.Width
            Ymax = infoProg.Top + infoProg.Height + yEntredeux
            Label3ToolList.Image = CollapseMoins.Image
        Else
            PanelTool.Visible = False
            Label3ToolList.Image = CollapsePLus.Image
        End If
        
    End Sub


    '***************************************************************************************************
    ' cellule langage    GRANDIT -diminue 
    '****************************************************************************************************
    Private Sub Label0Langage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label0Langage.Click
        ' Each header click flips its own flag and redoes the whole layout, so the sections below
        ' shift to match.
        If collapse(0) = True Then
            collapse(0) = False
        Else
            collapse(0) = True
        End If
        ToolResize()
    End Sub

    '***************************************************************************************************
    ' cellule matériaux    GRANDIT -diminue 
    '****************************************************************************************************
    Private Sub Label1Materiaux_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1Materiaux.Click
        If collapse(1) = True Then
            collapse(1) = False
        Else
            collapse(1) = True
        End If
        ToolResize()
    End Sub

    '***************************************************************************************************
    ' cellule info programme    GRANDIT -diminue 
    '****************************************************************************************************
    Private Sub Label2Info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2Info.Click
        If collapse(2) = True Then
            collapse(2) = False
        Else
            ' When the info section expands, the current text is written to temp.tim and parsed by
            ' Clignes, so the grid is filled at once rather than on the next timer tick.
            collapse(2) = True
            haveModif = True
            WriteTxt.WriteTexte(WriteTxt.UserFolder + "\temp.tim", progaffich.Text)
            Dim cl As New Clignes
            cl.LoadFile(WriteTxt.UserFolder + "\temp.tim")
            infoProg.loadGrid(cl)
        End If
        ToolResize()
        ' haveModif is set in both branches, so TimerAfficheInfos rebuilds the statistics on its
        ' next tick as well.
        haveModif = True
    End Sub

    '***************************************************************************************************
    ' cellule liste d'outils    GRANDIT -diminue 
    '****************************************************************************************************
    Private Sub Label3ToolList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3ToolList.Click
        If collapse(3) = True Then
            collapse(3) = False
        Else
            collapse(3) = True
        End If
        ToolResize()
    End Sub


    '***************************************************************************************************
    '   installation des pluginx (controls)           ***
    '  super timer passe la toute les 2 secondes 
    '****************************************************************************************************
    Private Sub ControlInstall_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ControlInstall.Tick
        ' On each tick the plugin state is re-checked and recolouring is attempted (PrepareColor
        ' does nothing unless the text length changed); the transfer label is enabled only while
        ' there is text.
        ControlPlugins()
        PrepareColor()
        LabelLaunchOnSimulCNC.Enabled = True
        If progaffich.Text <> "" Then
            LabelFileTransfert.Enabled = True
        Else
            LabelFileTransfert.Enabled = False
        End If
    End Sub

    '****************************************************************************************************
    ' appel es 3 procedure de controles pour voir l'etat 
    '****************************************************************************************************
    Private Sub ControlPlugins()
        ' IsCuttingTools is read after ControlCuttingTools: when true the tool grid is shown and
        ' editing is allowed; otherwise the install button replaces the grid.
        ManageTools.ControlCuttingTools()
        If ManageTools.IsCuttingTools = True Then
            PluginCuttingToolsManager.Visible = False
            ReceptTool.Visible = True
        Else
            PluginCuttingToolsManager.Visible = True
            ReceptTool.Visible = False
        End If
        ManageTools.ControlPathCuttingTools()
        ManageTools.ListeCuttingTools(ReceptTool, ComboListe, Me)
        If ManageTools.IsCuttingTools = True Then
            BtnToolEdit.Enabled = True
        Else
            BtnToolEdit.Enabled = False
        End If
    End Sub

    '****************************************************************************************************
    ' Bouton pour ouvrir et modifier les listes d'outils avec le logiciel
    '****************************************************************************************************
    Private Sub BtnToolEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnToolEdit.Click
        ' The button is disabled and the wait cursor shown while the external tool editor starts;
        ' any start error is silently ignored, and both are restored right after.
        BtnToolEdit.Enabled = False
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim proc As New Process
            proc.StartInfo.FileName = ManageTools.PathProgramFile
            proc.Start()
        Catch ex As Exception
        End Try
        Me.Cursor = System.Windows.Forms.Cursors.Default
        BtnToolEdit.Enabled = True
    End Sub

    '****************************************************************************************************
    '  RE CHARGE la liste avec la nouvelle base de donné 
    '****************************************************************************************************
    Private Sub ComboListe_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboListe.SelectedIndexChanged
        ' Changing the selected list reloads the tool grid from that list.
        ManageTools.chargeListeTools(ReceptTool, ComboListe, Me)
    End Sub

    '****************************************************************************************************
    ' déplace la grille des outils vers le haut et vers le bas 
    '****************************************************************************************************
    Private Sub TimerMove_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerMove.Tick
        ' Moves the grid at most one 50 px step per tick toward DecY = 0; since clicks change DecY
        ' by 200, it reaches exactly zero.
        If DecY < 0 Then
            ReceptTool.Top = ReceptTool.Top - 50
            DecY = DecY + 50
        End If
        If DecY > 0 Then
            ReceptTool.Top = ReceptTool.Top + 50
            DecY = DecY - 50
        End If
        ' The arrows are re-anchored on every tick to the right edge of the viewport, so they
        ' follow any resize.
        MoveHaut.Left = PanelToolMove.Width - MoveHaut.Width - 2
        MoveHaut.Top = 0
        MoveBas.Left = PanelToolMove.Width - MoveBas.Width - 2
        MoveBas.Top = PanelToolMove.Height - MoveBas.Height - 1
        ' MoveBas shows while the grid extends below the viewport, and MoveHaut shows while it has
        ' been scrolled above the top.
        If ReceptTool.Top + ReceptTool.Height > PanelToolMove.Height Then
            MoveBas.Visible = True
        Else
            MoveBas.Visible = False
        End If
        If ReceptTool.Top < 0 Then
            MoveHaut.Visible = True
        Else
            MoveHaut.Visible = False
        End If
    End Sub

    '****************************************************************************************************
    '  clique sur les fleche 
    '****************************************************************************************************
    Private Sub MoveBas_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveBas.Click
        ' A negative DecY moves the grid up, revealing lower rows; MoveHaut does the reverse.
        DecY = DecY - 200
    End Sub
    Private Sub MoveHaut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveHaut.Click
        DecY = DecY + 200
    End Sub

    '****************************************************************************************************
    ' reonction le controle tempon pour proceder a la colorartion syntaxique 
    '****************************************************************************************************

    Public Sub PrepareColor(Optional force As Boolean = False)
        ' Programs over 10000 lines are never coloured.
        If nbLines > 10000 Then
            Exit Sub
        End If
        Try
            ' A change is detected only by comparing the editor length with the last coloured
            ' copy, so an edit that keeps the length is not recoloured unless force is True.
            If progaffich.Text.Length <> RichTextBoxPrepare.Text.Length Or force = True Then
                SurComment1.Refresh()
                ' Assigning Rtf moves the caret and drops the CRs, so its position without them is
                ' saved here and restored after the assignment.
                Dim pos As Integer = progaffich.Text.Substring(0, progaffich.SelectionStart).Replace(vbCr, "").Length
                RichTextBoxPrepare.Font = progaffich.Font
                RichTextBoxPrepare.Text = progaffich.Text
                ' RichTextBoxPrepare serves as the colouring buffer and also keeps the last
                ' coloured text that the length test compares against.
                Dim st As String = ColorationSyntaxique.RTB_Color_Rapide(RichTextBoxPrepare, Me)
                progaffich.Rtf = st
                ' Mono's RTF ends the last line with one more paragraph mark, which is taken off
                ' again.
                If progaffich.Text.Replace(vbCr, "") = RichTextBoxPrepare.Text.Replace(vbCr, "") & vbLf Then
                    progaffich.Select(progaffich.TextLength - 1, 1)
                    progaffich.SelectedText = ""
                End If
                ' Puts the caret back at the saved position with an empty selection.
                progaffich.Select(pos, 0)
            End If
        Catch ex As Exception
        End Try
    End Sub

    '****************************************************************************************************
    ' Detecte le type de langage 
    '****************************************************************************************************
    Public Sub detectLanguage()
        ' The language is set only when the marker text is found and is never reset when it is
        ' absent.
        If progaffich.Text.IndexOf("BEGIN PGM") <> -1 Then
            ComboLangage.Text = "HEIDENHAIN CODE"
        End If
    End Sub


    '****************************************************************************************************
    ' met a jour le code qui (qui devient le code actif) 
    '****************************************************************************************************
    Private Sub progaffich_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles progaffich.Click
        ' Clicking in the editor makes this window the active file of the main form.
        FMain.activeFile = Me
    End Sub

    '****************************************************************************************************
    ' Ici on va gerer le changement de texte 
    '****************************************************************************************************
    Private Sub progaffich_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles progaffich.TextChanged
        ' Assigning Rtf in PrepareColor also raises TextChanged, so recolouring marks the file
        ' modified as well.
        haveModif = True
        SurComment1.Refresh()
    End Sub

    '****************************************************************************************************
    ' Charge les listes type de materiaux et leure mise a jour    
    '****************************************************************************************************
    Private Sub chargelistVc()
        ' Only rows 0 to 99 with a non-empty name are listed, in table order, so list positions
        ' match table rows only while no row is skipped.
        For i As Int16 = 0 To 99
            If VC_table(i, 0) <> "" Then
                listeVC.Items.Add(VC_table(i, 0))
            End If
        Next
        ' The first material is selected by default.
        listeVC.SelectedIndex = 0
    End Sub

    '****************************************************************************************************
    ' inport du fichier xml des vitesse de coupes   
    '****************************************************************************************************
    Public Sub charge_data_vc(ByVal s As String)
        ' -----------------------------------------------------------------
        Dim doc As New Xml.XmlDocument()
        ' With no resolver, external DTDs and entities referenced by the file are not fetched.
        doc.XmlResolver = Nothing
        Try
            doc.Load(s)
            '-------------------------------pour chaque element vc (et fils types)------------------------------------'''
        Catch ex As Exception
            Exit Sub
        End Try
        ' k is the current table row; it advances at each nom element, so the value elements that
        ' follow fill that row. Example: vc containing nom A then densite 7.8 gives row 0 = A and
        ' column 5 = 7.8. Rows continue to count across successive vc elements.
        Dim k As Integer = -1
        For Each nn As Xml.XmlNode In doc.DocumentElement.GetElementsByTagName("vc")
            ''---------------------- pour chaques fils dans l'element vc ----------------------
            For Each n As Xml.XmlNode In nn.ChildNodes
                If n.LocalName = "nom" Then
                    k += 1
                    VC_table(k, 0) = n.InnerText
                End If
                If n.LocalName = "carbure_eb" Then
                    VC_table(k, 1) = n.InnerText
                End If
                If n.LocalName = "carbure_fi" Then
                    VC_table(k, 2) = n.InnerText
                End If
                If n.LocalName = "ars_eb" Then
                    VC_table(k, 3) = n.InnerText
                End If
                If n.LocalName = "ars_fi" Then
                    VC_table(k, 4) = n.InnerText
                End If
                If n.LocalName = "densite" Then
                    VC_table(k, 5) = n.InnerText
                End If
            Next n
            ''--------------------------------------------------------------------------------------
        Next nn
    End Sub

    '****************************************************************************************************
    ' On lance le fichier dans SIMUL CNC 
    '****************************************************************************************************
    Private Sub LabelLaunchOnSimulCNC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelLaunchOnSimulCNC.Click
        LaunchOnSIMULCNC()
    End Sub

    Friend Sub LaunchOnSIMULCNC()
        ' A whitespace-only program is reported and nothing is launched.
        If progaffich.Text.Trim = "" Then
            MsgBox("Error : No program!")
            Exit Sub
        End If
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        LabelLaunchOnSimulCNC.Visible = False
        Dim appsimulCNC As String = System.Windows.Forms.Application.StartupPath
        ' Looks first for the simulator in a sibling folder by replacing this program's folder
        ' name in the startup path, then tries two fixed install paths.
        appsimulCNC = appsimulCNC.Replace("CNC PAD", "SIMUL CNC\SIMUL CNC.exe")
        If File.Exists(appsimulCNC) = False Then
            appsimulCNC = "C:\Program Files\Ange softs\SIMUL CNC\SIMUL CNC.exe"
            If File.Exists(appsimulCNC) = False Then
                appsimulCNC = "C:\Program Files (x86)\SIMUL CNC\SIMUL CNC.exe"
            End If
        End If
        If Not appsimulCNC.IndexOf("exe") = -1 AndAlso File.Exists(appsimulCNC) Then
            If File.Exists(appsimulCNC) Then
                Dim path As String = WriteTxt.UserFolder + "\prog_temp_adf.txt"
                ' Large programs are written under a different temp file name before being passed
                ' to the simulator.
                If nbLines > 10000 Then
                    path = WriteTxt.UserFolder + "\prog_temp_adf_pts_to_pts.txt"
                End If
                WriteTxt.SauverTexte(path, progaffich.Text)
                Try
                    Dim proc As New Process
                    proc.StartInfo.FileName = appsimulCNC
                    ' The path is quoted because the user folder may contain spaces.
                    proc.StartInfo.Arguments = """" & path & """"
                    proc.Start()
                Catch ex As Exception
                    MsgBox("Error : " & ex.Message)
                End Try
                ' The cursor and launch label are restored whether or not the process started.
                Me.Cursor = System.Windows.Forms.Cursors.Default
                LabelLaunchOnSimulCNC.Visible = True
            End If
        Else
            ' When no executable is found, the user is offered the download page; if the browser
            ' cannot be started, its address is shown in a message box instead.
            Me.Cursor = System.Windows.Forms.Cursors.Default
            LabelLaunchOnSimulCNC.Visible = True
            Dim result As Windows.Forms.DialogResult = MessageBox.Show(Me, "SIMUL CNC is not find ! Do you want download it ?", "Caution !", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If (result = DialogResult.Yes) Then
                Try
                    Try
                        System.Diagnostics.Process.Start("http://www.ange-softs.com/simulcnc.php")
                    Catch ex As Exception
                        MsgBox("Go to http://www.ange-softs.com/simulcnc.php")
                    End Try
                Catch ex As Exception
                    ' on est déjà vers le site support WEB
                End Try
            End If
        End If
    End Sub

    '****************************************************************************************************
    ' on lance le terminaux pour envoyer le programe sur port série  
    '****************************************************************************************************
    Private Sub LabelFileTransfert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFileTransfert.Click
        LaunchOnFileTransfert()
    End Sub

    '****************************************************************************************************
    ' Function permetatn d'etre appeler par le form pour le lancement du ficher en DNC
    ' construction du terminale rs232 
    '****************************************************************************************************
    Friend Sub LaunchOnFileTransfert()
        ' Unlike the simulator launch, an empty program returns silently here.
        If progaffich.Text.Trim = "" Then
            Exit Sub
        End If
        ' A new modeless Terminal is opened on each call with a copy of the current text to send.
        Dim TerminalDNC As New Terminal
        TerminalDNC.loadDataSend(progaffich.Text)
        TerminalDNC.Show()
    End Sub

    '****************************************************************************************************
    ' On actualise les sgtistique et la liste des outils 
    '****************************************************************************************************
    Private Sub TimerAfficheInfos_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerAfficheInfos.Tick
        ' The flag is cleared before rebuilding, so many edits between ticks cause only one
        ' rebuild through temp.tim.
        If haveModif = True Then
            haveModif = False
            WriteTxt.WriteTexte(WriteTxt.UserFolder + "\temp.tim", progaffich.Text)
            Dim cl As New Clignes
            cl.LoadFile(WriteTxt.UserFolder + "\temp.tim")
            infoProg.loadGrid(cl)
        End If
    End Sub

    '****************************************************************************************************
    ' OPPEN Web BROSWER for plugin CTM
    '****************************************************************************************************
    Private Sub PluginCuttingToolsManager_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PluginCuttingToolsManager.Click
        ' Opens the plugin page in the default browser; if that fails, the address is shown so the
        ' user can open it by hand.
        Try
            System.Diagnostics.Process.Start("http://www.toolsite.example/cutting-tool-manager.html")
        Catch ex As Exception
            MsgBox("Go to http://www.toolsite.example/cutting-tool-manager.html")
        End Try


    End Sub

End Class
