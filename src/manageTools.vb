' Finds an external tool_edit.exe, derives a tool base folder from UserFolder, and turns that base
' into a tool-list combo box and a panel of tool previews. ControlPathCuttingTools must run before
' the list and load routines, since it sets the two private folder fields they read; an empty
' UserFolderTool makes ListeCuttingTools do nothing. ListeCuttingTools fills the combo from the
' .lto files once, and later calls go through CompleteListe, which reloads when it detects a
' change on disk. chargeListeTools rereads the XML base through OuvrirBASE and, for the selected
' list, builds previews and fills the per-slot arrays.
Option Strict Off
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Xml
Imports System.math



Module ManageTools

    ''' <summary>
    ''' Full path of the listoftools folder holding the .lto list files, or empty when that folder
    ''' does not exist; only ControlPathCuttingTools sets it.
    ''' </summary>
    Private UserFolderTool As String
    ''' <summary>
    ''' Base folder derived from UserFolder, holding base_tool_cut.xml and the images subfolder;
    ''' cleared together with UserFolderTool when listoftools is missing.
    ''' </summary>
    Private UserFolderCutting As String
    Public PathProgramFile As String
    ''' <summary>
    ''' Only ControlCuttingTools assigns it, and only to True; it is not reset when a later check
    ''' finds neither path.
    ''' </summary>
    Public IsCuttingTools As Boolean = False
    Dim baseT As C_TOOLS

    Friend tournage As Boolean = False

    ''' <summary>
    ''' Indexed by tool slot: the bound 42 gives slots 0 to 42, of which chargeListeTools writes
    ''' only 1 to 40, while effaceTableaux clears all of them.
    ''' </summary>
    Friend tailleTool(42) As Single
    Friend commentaireTool(42) As String
    Friend typeTool(42) As Integer

    Public Sub ControlCuttingTools()
        'indique le chemin du programme Cutting Tools Manager par défaut
        PathProgramFile = "C:\Program Files\CUTTING TOOLS MANAGER\tool_edit.exe"
        ' Program Files is tried before Program Files (x86); the first path that exists wins, and
        ' with neither PathProgramFile ends empty.
        If File.Exists(PathProgramFile) = True Then

            IsCuttingTools = True
        Else
            PathProgramFile = "C:\Program Files (x86)\CUTTING TOOLS MANAGER\tool_edit.exe"
            If File.Exists(PathProgramFile) = True Then
                IsCuttingTools = True
            Else
                PathProgramFile = ""
            End If
        End If

    End Sub
    Public Sub ControlPathCuttingTools()
        'indique où se trouve les fichiers de la BASE OUTILS (VELTAVO)
        Dim PathCuttingTools As String
        PathCuttingTools = UserFolder
        ' Replace is case-sensitive and acts on every occurrence, e.g. "...\CNC_PAD" becomes
        ' "...\VeltaVo\TOOL CUT MANAGER". Without a match the path is left unchanged.
        PathCuttingTools = PathCuttingTools.Replace("CNC_PAD", "VeltaVo\TOOL CUT MANAGER")
        ' The base folder is stored before the existence test, so it is kept only when its
        ' listoftools subfolder exists.
        UserFolderCutting = PathCuttingTools
      
        PathCuttingTools = PathCuttingTools & "\listoftools"
        'si existe bien
        If Directory.Exists(PathCuttingTools) = True Then
            UserFolderTool = PathCuttingTools
        Else
            UserFolderTool = ""
            UserFolderCutting = ""
        End If


    End Sub
    Public Sub ListeCuttingTools(ByVal PanelApercu As Panel, ByVal GlobalComboListe As ComboBox, ByVal CncFileForm As CncFile)
        If UserFolderTool = "" Then Exit Sub

        ' A filled combo means the list was built earlier, so this call only refreshes it through
        ' CompleteListe.
        If GlobalComboListe.Items.Count <> 0 Then
            CompleteListe(PanelApercu, GlobalComboListe, CncFileForm)
            Exit Sub
        End If

        GlobalComboListe.Items.Clear()
        Try
            Dim fichier As String
            Dim Fichiers() As String
            Fichiers = Directory.GetFileSystemEntries(UserFolderTool)
            For Each fichier In Fichiers
                Dim Fichierstemp As String
                ' Mid is 1-based, so starting at Len + 1 drops the folder prefix; e.g. folder
                ' C:\T\listoftools and entry C:\T\listoftools\mill.lto give \mill.lto, then
                ' mill.lto once the separator is removed, and mill in the combo.
                Fichierstemp = Mid(fichier, Len(UserFolderTool) + 1)
                Fichierstemp = Replace(Fichierstemp, Path.DirectorySeparatorChar, "")
                ' Directories fail File.Exists and are skipped; the .lto test matches anywhere in
                ' the name, and Replace removes every occurrence.
                If File.Exists(fichier) = True And Fichierstemp.IndexOf(".lto") <> -1 Then
                    GlobalComboListe.Items.Add(Fichierstemp.Replace(".lto", ""))
                Else

                End If


            Next


            ' With no items this setter throws; the empty Catch swallows it and the test below
            ' then disables the combo.
            GlobalComboListe.SelectedIndex = 0

        Catch ex As Exception

        End Try

        If GlobalComboListe.Items.Count = 0 Then GlobalComboListe.Enabled = False

    End Sub

    Public Sub CompleteListe(ByVal PanelApercu As Panel, ByVal GlobalComboListe As ComboBox, ByVal CncFileForm As CncFile)

        Dim ComboPATHtools As New ComboBox
        Dim ik, CurrentToolsList As Integer
        Dim ToolsChange As Boolean

        Try

            Dim fichier As String
            Dim Fichiers() As String
            Fichiers = Directory.GetFileSystemEntries(UserFolderTool)
            For Each fichier In Fichiers
                Dim Fichierstemp As String
                Fichierstemp = Mid(fichier, Len(UserFolderTool) + 1)
                Fichierstemp = Replace(Fichierstemp, Path.DirectorySeparatorChar, "")

                If File.Exists(fichier) = True And Fichierstemp.IndexOf(".lto") <> -1 Then
                    ComboPATHtools.Items.Add(Fichierstemp.Replace(".lto", ""))
                Else

                End If


            Next

        Catch ex As Exception

        End Try

        If ComboPATHtools.Items.Count = 0 And GlobalComboListe.Items.Count = 0 Then Exit Sub


        ToolsChange = False
        CurrentToolsList = GlobalComboListe.SelectedIndex


        ' With equal counts, a change is detected only when the name at the selected index
        ' differs; renames at other positions go unnoticed, and so does any rename while nothing
        ' is selected.
        If ComboPATHtools.Items.Count = GlobalComboListe.Items.Count And CurrentToolsList <> -1 Then

            Dim S1 As String = GlobalComboListe.Items(GlobalComboListe.SelectedIndex).ToString
            Dim S2 As String = ComboPATHtools.Items(GlobalComboListe.SelectedIndex).ToString
            If S1 <> S2 Then ToolsChange = True

        End If
        If ComboPATHtools.Items.Count <> GlobalComboListe.Items.Count Then ToolsChange = True


        If ToolsChange = True Then
            ' Items.Clear resets SelectedIndex to -1, which is why the old index was saved in
            ' CurrentToolsList beforehand.
            GlobalComboListe.Items.Clear()
            For ik = 0 To ComboPATHtools.Items.Count - 1
                'On laisse à zéro car le Rechargement actualisera l'outil
                GlobalComboListe.Items.Add(ComboPATHtools.Items(ik))
            Next
            Try
                ' Restoring the old index throws when the list shrank below it, e.g. index 4 after
                ' going from 5 files to 3; the Catch leaves the combo with no selection.
                GlobalComboListe.SelectedIndex = CurrentToolsList
            Catch ex As Exception

            End Try
            Try
                chargeListeTools(PanelApercu, GlobalComboListe, CncFileForm)
            Catch ex As Exception

            End Try

        End If

    End Sub

    Public Function OuvrirBASE() As C_TOOLS
        '*********************************************
        'ouverture de  la BASE OUTILS (VELTAVO)
        '*********************************************
        Dim xmldoc As New XmlDocument
        Dim mynodelist As XmlNodeList
        Dim node As XmlNode
        Dim childnode As XmlNode
        Dim all_tools As C_TOOLS
        Dim one_tool As C_TOOL
        'charge le fichier chemin & XML_FILE

        Try
            ' Without a resolver the loader fetches no external DTDs or entities referenced by the
            ' file.
            xmldoc.XmlResolver = Nothing
            ' A missing or malformed file lands in the Catch and yields an empty C_TOOLS, so
            ' callers see no tools rather than an error.
            xmldoc.Load(UserFolderCutting & "\" & "base_tool_cut.xml")

        Catch ex As Exception
            Dim nul_tools As New C_TOOLS
            Return nul_tools
        End Try


        'creer une nouvelle liste d'objets

        all_tools = New C_TOOLS

        ' Placeholder so that fields met before the first ID_STR have an object to land in; such
        ' an object is added only if an endobj follows.
        one_tool = New C_TOOL
        ' recupere l'objet c_tool_id   dans xml
        ' parcourt une liste d'elements 

        mynodelist = xmldoc.DocumentElement.GetElementsByTagName("tool") 'recupere 1 element tool
        ' GetElementsByTagName matches tool elements at any depth, and their children are read in
        ' document order, which the parse below depends on.
        For Each node In mynodelist '  pour  chaque noeud 
            For Each childnode In node.ChildNodes ' pour chaue noeud enfant

                ' ID_STR opens a new tool: fields appearing before it go to the previous object,
                ' so it must be the first child of each tool.
                If childnode.LocalName = "ID_STR" Then

                    ' on cree un nouvel  objet c_tool  avec chaque element d un c_tool
                    one_tool = New C_TOOL
                    one_tool.ID_STR = childnode.InnerText

                End If

                If childnode.LocalName = "NOM_TOOL" Then one_tool.NOM_TOOL = childnode.InnerText


                If childnode.LocalName = "GROUPE_TOOL" Then one_tool.GROUPE_TOOL = childnode.InnerText


                If childnode.LocalName = "TYPE_MACHINE" Then one_tool.TYPE_MACHINE = childnode.InnerText


                If childnode.LocalName = "TYPE_TOOL" Then one_tool.TYPE_TOOL = childnode.InnerText

                If childnode.LocalName = "IMAGE_TOOL" Then one_tool.IMAGE_TOOL = childnode.InnerText
                If childnode.LocalName = "TYPE_TOOL_MAT" Then one_tool.TYPE_TOOL_MAT = childnode.InnerText

                If childnode.LocalName = "TYPE_ELEMENT" Then one_tool.TYPE_ELEMENT = childnode.InnerText

                If childnode.LocalName = "AvanceParDent" Then one_tool.AvanceParDent = childnode.InnerText
                If childnode.LocalName = "NbDents" Then one_tool.NbDents = childnode.InnerText
                If childnode.LocalName = "Longeur" Then one_tool.Longeur = childnode.InnerText

                If childnode.LocalName = "Diametre" Then one_tool.Diametre = childnode.InnerText
                If childnode.LocalName = "Commentaire" Then one_tool.Commentaire = childnode.InnerText
                If childnode.LocalName = "POT" Then one_tool.POT = childnode.InnerText
                ' endobj closes the tool and adds it; a tool without endobj is dropped, and a
                ' second endobj adds the same object again.
                If childnode.LocalName = "endobj" Then

                    one_tool.iscreate = False

                    all_tools.Add(one_tool)


                End If

            Next
        Next
        Return all_tools

    End Function

    Private Sub effaceTableaux()
        Dim i As Integer
        ' Clears every slot from 0 to UBound, so slots with no matching tool hold 0 and empty text
        ' after a reload.
        For i = 0 To UBound(tailleTool)
            tailleTool(i) = 0
            commentaireTool(i) = ""
            typeTool(i) = 0
        Next
    End Sub

    Public Sub chargeListeTools(ByVal PanelApercu As Panel, ByVal ComboListe As ComboBox, ByVal CncFileForm As CncFile)

        ' The base is reread from disk on every call, so edits to the XML show up on the next
        ' reload.
        baseT = OuvrirBASE()

        PanelApercu.Controls.Clear()
        effaceTableaux()

        ' Slots are visited in order 1 to 41 and the whole base is scanned for each, so previews
        ' appear sorted by slot number, with slot 41 last.
        Dim ToolCourante As Integer = 1
        Dim PointLeft As Integer = 2
        Dim PointTop As Integer = 2
        Dim PosItem As Integer = 0
        Dim sep As String = vbCrLf
        Do While ToolCourante < 42
            For PosItem = 0 To baseT.Count - 1
                Dim tool1 As C_TOOL = baseT(PosItem)

                If tool1.TYPE_ELEMENT = 0 Then
                    ' A tool belongs to the selected list when its group string holds ! + list
                    ' name + ;, e.g. list mill matches !lathe;!mill;.
                    If tool1.GROUPE_TOOL.IndexOf("!" & ComboListe.Text & ";") <> -1 Then
                        Dim T_S As String
                        T_S = ToolCourante.ToString

                        ' Slot 41 stands for an empty position, so tools whose recupPOT result is
                        ' empty for this list are shown last with label T and are not stored in
                        ' the arrays.
                        If ToolCourante = 41 Then T_S = ""

                        If tool1.recupPOT(ComboListe.Text) = T_S Then
                            tool1.actualgroupe = ComboListe.Text
                            Dim o1 As New ToolMini
                            ' Image.FromFile keeps the image file locked while the image is alive.
                            ' Its path is written with '/', which Windows reads too, since Mono
                            ' hands it to GDI+ without mapping '\'.
                            o1.ImageMini.Image = Image.FromFile((UserFolderCutting & "\images\" & tool1.IMAGE_TOOL).Replace("\", "/"))
                            o1.LabelT.Text = "T" & T_S
                            o1.cncFileForm = CncFileForm
                            Dim stextDescript As String = ""
                            If tool1.NOM_TOOL <> "" Then
                                stextDescript = stextDescript & tool1.NOM_TOOL & " " & sep
                                o1.CommentText = o1.CommentText & tool1.NOM_TOOL
                            End If

                            If tournage = True Then
                                If tool1.TYPE_TOOL <> "" Then
                                    stextDescript = stextDescript & tool1.TYPE_TOOL & " " & sep
                                    o1.CommentText = o1.CommentText & " " & tool1.TYPE_TOOL
                                End If
                                o1.LabelDescription.Text = stextDescript & "Long " & tool1.Longeur & sep

                                If T_S <> "" Then
                                    Dim n As Integer = CInt(T_S)
                                    ' These tests run in order, and later matches overwrite
                                    ' earlier ones. For example, t_gorge_int first gets 2, then 4,
                                    ' and t_filetage_int first gets 6, then 3.
                                    ' Drills and centre drills take their diameter as size.
                                    tailleTool(n) = 2
                                    typeTool(n) = 6
                                    If tool1.IMAGE_TOOL.IndexOf("t_couteau") <> -1 Then typeTool(n) = 1
                                    If tool1.IMAGE_TOOL.IndexOf("t_gorge") <> -1 Then typeTool(n) = 2
                                    If tool1.IMAGE_TOOL.IndexOf("t_filetage") <> -1 Then typeTool(n) = 6
                                    If tool1.IMAGE_TOOL.IndexOf("t_filetage_int") <> -1 Or tool1.IMAGE_TOOL.IndexOf("t_alesage.jpg") <> -1 Or tool1.IMAGE_TOOL.IndexOf("t_alesage.jpg") <> -1 Then typeTool(n) = 3
                                    If tool1.IMAGE_TOOL.IndexOf("t_gorge_int") <> -1 Then typeTool(n) = 4
                                    If tool1.IMAGE_TOOL.IndexOf("foret") <> -1 Or tool1.IMAGE_TOOL.IndexOf("pointage") <> -1 Then
                                        typeTool(n) = 5 : tailleTool(n) = tool1.Diametre
                                    End If
                                    commentaireTool(n) = stextDescript & tool1.Commentaire

                                    If commentaireTool(n) = "" Then commentaireTool(n) = stextDescript
                                End If

                            Else

                                ' Milling branch: size is the diameter and every stored slot gets
                                ' type 1; the stored comment joins name, length and the tool
                                ' comment in brackets.
                                o1.LabelDescription.Text = stextDescript & "Ø " & tool1.Diametre & sep & "Long " & tool1.Longeur & sep

                                o1.CommentText = o1.CommentText & " Ø " & tool1.Diametre
                                If T_S <> "" Then
                                    Dim n As Integer = CInt(T_S)
                                    tailleTool(n) = tool1.Diametre
                                    commentaireTool(n) = stextDescript & " - Long:" & tool1.Longeur & " - (" & tool1.Commentaire & ")"
                                    If commentaireTool(n) = "" Then commentaireTool(n) = stextDescript
                                    typeTool(n) = 1
                                End If
                            End If

                            ' Previews go in two columns: column one at Left 2, column two right
                            ' of it after a 2-pixel gap, then back to column one on the next row;
                            ' e.g. with 100 by 80 previews they land at (2,2), (104,2), (2,84).
                            o1.Top = PointTop
                            o1.Left = PointLeft
                            ' The panel grows to end 5 pixels under the latest preview; with the
                            ' sizes above, 169 after the third.
                            PanelApercu.Height = o1.Top + o1.Height + 5

                            PanelApercu.Controls.Add(o1)

                            If PointLeft = 2 Then
                                PointLeft = PointLeft + o1.Width + 2
                            Else
                                PointLeft = 2
                                PointTop = PointTop + o1.Height + 2
                            End If
                        End If


                    End If


                End If
            Next
            ToolCourante = ToolCourante + 1
        Loop


    End Sub


End Module
