''' <summary>
''' Holds entries that are either tools or named lists, both as C_TOOL objects told apart by
''' TYPE_ELEMENT, and gathers them in a C_TOOLS collection. A tool links to lists by name only.
''' GROUPE_TOOL carries one "!name;" token per list. POT carries one "list:num;" pair per list,
''' written by addPOT and read by recupPOT. toRow reads the pair for the list named in actualgroupe,
''' so that property must be set first. C_TOOLS refuses duplicate IDs, finds tools by ID and lists
''' by name, counts a list's tools, and renames or removes a list by rewriting the tokens in every
''' tool.
''' </summary>
Public Class C_TOOL
    Private _ID_STR As String
    Private _TYPE_ELEMENT As Integer  '0= OUTIL  1=LISTE
    Private _TYPE_MACHINE As Integer
    Private _TYPE_TOOL As String
    Private _TYPE_TOOL_MAT As Integer
    Private _NOM_TOOL As String
    ''' <summary>
    ''' For a tool, holds its list memberships as concatenated "!name;" tokens, e.g. "!A;!B;". For a
    ''' list element, holds the list's own name, which GetListeByName compares exactly.
    ''' </summary>
    Private _GROUPE_TOOL As String
    Private _IMAGE_TOOL As String
    Private _DateAchat As Date
    Private _DatefinDeVie As Date
    Private _Diametre As Single
    Private _Longeur As Integer
    Private _Commentaire As String
    Private _AvanceParDent As Single
    Private _NbDents As Integer
    ''' <summary>
    ''' List name that toRow uses to pick this tool's value out of _POT.
    ''' </summary>
    Private _actualgroupe As String
    ''' <summary>
    ''' Pairs "list:num;", one per list, appended by addPOT. Every pair ends in ";", and recupPOT
    ''' finds nothing unless at least one ";" is present.
    ''' </summary>
    Private _POT As String
    Private _iscreate As Boolean

    Property TYPE_ELEMENT() As Integer
        Get
            Return (_TYPE_ELEMENT)
        End Get
        Set(ByVal value As Integer)
            _TYPE_ELEMENT = value
        End Set
    End Property
    Property iscreate() As Boolean
        Get
            Return (_iscreate)
        End Get
        Set(ByVal value As Boolean)
            _iscreate = value
        End Set
    End Property
    Property POT() As String
        Get
            Return (_POT)
        End Get
        Set(ByVal value As String)
            _POT = value
        End Set
    End Property

    Property actualgroupe() As String
        Get
            Return (_actualgroupe)
        End Get
        Set(ByVal value As String)
            _actualgroupe = value
        End Set
    End Property

    Property ID_STR() As String
        Get
            Return (_ID_STR)
        End Get
        Set(ByVal value As String)
            _ID_STR = value
        End Set
    End Property
    Property TYPE_MACHINE() As Integer
        Get
            Return (_TYPE_MACHINE)
        End Get
        Set(ByVal value As Integer)
            _TYPE_MACHINE = value
        End Set
    End Property
    Property IMAGE_TOOL() As String
        Get
            Return (_IMAGE_TOOL)
        End Get
        Set(ByVal value As String)
            _IMAGE_TOOL = value
        End Set
    End Property
    Property TYPE_TOOL() As String
        Get
            Return (_TYPE_TOOL)
        End Get
        Set(ByVal value As String)
            _TYPE_TOOL = value
        End Set
    End Property
    Property TYPE_TOOL_MAT() As Integer
        Get
            Return _TYPE_TOOL_MAT
        End Get
        Set(ByVal value As Integer)
            _TYPE_TOOL_MAT = value
        End Set
    End Property
    Property NOM_TOOL() As String
        Get
            Return _NOM_TOOL
        End Get
        Set(ByVal value As String)
            _NOM_TOOL = value
        End Set
    End Property
    Property GROUPE_TOOL() As String
        Get
            Return (_GROUPE_TOOL)
        End Get
        Set(ByVal value As String)
            _GROUPE_TOOL = value
        End Set
    End Property
    Property DateAchat() As Date
        Get
            Return _DateAchat
        End Get
        Set(ByVal value As Date)
            _DateAchat = value
        End Set
    End Property
    Property DatefinDeVie() As Date
        Get
            Return _DatefinDeVie
        End Get
        Set(ByVal value As Date)
            _DatefinDeVie = value
        End Set
    End Property
    Property Diametre() As Single
        Get
            Return _Diametre
        End Get
        Set(ByVal value As Single)
            _Diametre = value
        End Set
    End Property
    Property Longeur() As Integer
        Get
            Return _Longeur
        End Get
        Set(ByVal value As Integer)
            _Longeur = value
        End Set
    End Property
    Property Commentaire() As String
        Get
            Return _Commentaire
        End Get
        Set(ByVal value As String)
            _Commentaire = value
        End Set
    End Property
    Property AvanceParDent() As Single
        Get
            Return _AvanceParDent
        End Get
        Set(ByVal value As Single)
            _AvanceParDent = value
        End Set
    End Property
    Property NbDents() As Integer
        Get
            Return _NbDents
        End Get
        Set(ByVal value As Integer)
            _NbDents = value
        End Set
    End Property

    ''' <summary>
    ''' Sets this tool's value for one list by first removing every existing pair for that list and
    ''' then appending the new one at the end. For example, with _POT "A:3;BA:2;", addPOT("A", "5")
    ''' removes "A:3;" to leave "BA:2;" and then gives "BA:2;A:5;".
    ''' </summary>
    Public Sub addPOT(ByVal list As String, ByVal num As String)
        If _POT Is Nothing = False Then
            If _POT.IndexOf(";") <> -1 Then
                ' The pieces are split once from the starting value. Each removal rewrites _POT
                ' while the loop keeps walking the old pieces, so repeated pairs for the same list
                ' are all dropped.
                Dim list2() As String = _POT.Split(";"c)
                Dim i As Integer = 0
                While i < list2.Length
                    If list2(i) <> "" Then
                        Dim list3() As String = list2(i).Split(":"c)
                        If list3(0) = list Then
                            ' The ";" in front keeps "BA:3;" whole when "A:3;" is removed.
                            _POT = (";" & _POT).Replace(";" & list2(i) & ";", ";").Substring(1)
                        End If
                    End If
                    i += 1
                End While
            End If
        End If
        ' When _POT is Nothing, the concatenation treats it as empty, so a first call yields e.g.
        ' "A:5;".
        _POT &= list & ":" & num & ";"
    End Sub


    ''' <summary>
    ''' Returns the num of the first pair whose list part equals list exactly. Returns "" when _POT
    ''' is Nothing, contains no ";", or holds no such pair. With "BA:2;A:5;", recupPOT("A") gives
    ''' "5" and recupPOT("B") gives "".
    ''' </summary>
    Public Function recupPOT(ByVal list As String) As String
        If _POT Is Nothing = False Then
            If _POT.IndexOf(";") <> -1 Then
                Dim list2() As String = _POT.Split(";"c)
                Dim i As Integer = 0
                While i < list2.Length
                    If list2(i) <> "" Then
                        Dim list3() As String = list2(i).Split(":"c)
                        If list3(0) = list Then
                            Return list3(1)
                        End If
                    End If
                    i += 1
                End While
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Builds a four-string array of ID, this tool's value for the list in actualgroupe ("" when
    ''' none), name and type, returned typed as Object.
    ''' </summary>
    ReadOnly Property toRow() As Object
        Get
            Dim str(3) As String
            str(0) = _ID_STR
            str(1) = recupPOT(_actualgroupe)
            str(2) = _NOM_TOOL
            str(3) = _TYPE_TOOL
            Return str
        End Get
    End Property


    Public Sub New()
        ' Joins five random whole numbers, each from 0 to 5000 after CInt rounds, with "_". It
        ' then appends day, month, year, minute and millisecond with no separators between them.
        Me._ID_STR = CInt(Rnd() * 5000) & "_" & CInt(Rnd() * 5000) & "_" & CInt(Rnd() * 5000) & "_" & CInt(Rnd() * 5000) & "_" & CInt(Rnd() * 5000) & "_" & Date.Now.Day & Date.Now.Month & Date.Now.Year & Date.Now.Minute & Date.Now.Millisecond
    End Sub
End Class


''' <summary>
''' Keeps tools and list elements together in one ArrayList in insertion order. Every lookup scans
''' it from the start.
''' </summary>
Public Class C_TOOLS
    Implements Collections.ICollection
    ''' <summary>
    ''' Returns Nothing instead of throwing when Key is out of range or the stored item is not a
    ''' C_TOOL.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Key As Integer) As C_TOOL
        Get
            Dim Vobj As C_TOOL
            Try
                Vobj = CType(_CParams(Key), C_TOOL)
            Catch ex As Exception
                Vobj = Nothing
            End Try
            Return Vobj
        End Get
    End Property

    ''' <summary>
    ''' Removes only the first element with this ID, of either kind, and leaves the collection
    ''' unchanged for an unknown ID. Leaving right after RemoveAt also stops the loop from indexing
    ''' past the shortened list.
    ''' </summary>
    Public Sub Remove(ByVal ID_STR As String)
        Dim Pos As Integer
        Dim VObj As C_TOOL
        For Pos = 0 To _CParams.Count - 1
            VObj = DirectCast(_CParams(Pos), C_TOOL)
            If VObj.ID_STR = ID_STR Then
                _CParams.RemoveAt(Pos)
                Exit Sub
            End If
        Next Pos
    End Sub
    ''' <summary>
    ''' Looks only at tools (TYPE_ELEMENT 0). With no early exit, it returns the last match, or
    ''' Nothing if there is none.
    ''' </summary>
    Public Function GetByID(ByVal ID_STR As String) As C_TOOL
        Dim Pos As Integer
        Dim VObj As C_TOOL
        Dim trouve As C_TOOL = Nothing
        For Pos = 0 To _CParams.Count - 1
            VObj = DirectCast(_CParams(Pos), C_TOOL)
            If VObj.TYPE_ELEMENT = 0 Then
                If VObj.ID_STR = ID_STR Then
                    trouve = VObj
                End If
            End If
        Next Pos
        Return trouve
    End Function

    ''' <summary>
    ''' Finds the list element (TYPE_ELEMENT 1) whose GROUPE_TOOL equals name. The last one wins
    ''' when several match, and Nothing is returned when none do.
    ''' </summary>
    Public Function GetListeByName(ByVal name As String) As C_TOOL
        Dim Pos As Integer
        Dim VObj As C_TOOL
        Dim trouve As C_TOOL = Nothing
        For Pos = 0 To _CParams.Count - 1
            VObj = DirectCast(_CParams(Pos), C_TOOL)
            If VObj.TYPE_ELEMENT = 1 Then
                If VObj.GROUPE_TOOL = name Then
                    trouve = VObj
                End If
            End If
        Next Pos
        Return trouve
    End Function

    ''' <summary>
    ''' Counts tools carrying the token "!name;". The "!" and ";" around the name keep "A" from
    ''' matching inside "!BA;" or "!AB;".
    ''' </summary>
    Public Function GetCountByName(ByVal name As String) As Integer
        Dim Pos As Integer
        Dim VObj As C_TOOL
        Dim count As Integer = 0
        For Pos = 0 To _CParams.Count - 1
            VObj = DirectCast(_CParams(Pos), C_TOOL)
            If VObj.TYPE_ELEMENT = 0 Then
                If VObj.GROUPE_TOOL.IndexOf("!" & name & ";") <> -1 Then
                    count += 1
                End If
            End If
        Next Pos
        Return count
    End Function

    ''' <summary>
    ''' Ignores Nothing and any element whose ID_STR is already present, so adding the same tool
    ''' twice keeps a single entry.
    ''' </summary>
    Public Sub Add(ByRef Vobj As C_TOOL)
        Dim Pos As Integer, VIdent As C_TOOL
        If Vobj Is Nothing Then Exit Sub
        For Pos = 0 To _CParams.Count - 1
            VIdent = DirectCast(_CParams(Pos), C_TOOL)
            If VIdent.ID_STR = Vobj.ID_STR Then Exit Sub
        Next Pos
        _CParams.Add(Vobj)
    End Sub

    ''' <summary>
    ''' Rewrites the token in every tool, e.g. "!A;!B;" becomes "!C;!B;" for ("A", "C") or "!B;" for
    ''' ("A", ""). List elements are not touched, so the list's own GROUPE_TOOL keeps the old name.
    ''' </summary>
    Public Sub renameListe(ByVal name As String, ByVal newname As String)
        Dim Pos As Integer, VIdent As C_TOOL, list, newlist As String
        For Pos = 0 To _CParams.Count - 1
            VIdent = DirectCast(_CParams(Pos), C_TOOL)
            If VIdent.TYPE_ELEMENT = 0 Then
                list = "!" & name & ";"
                newlist = "!" & newname & ";"
                ' An empty newname drops the membership instead of leaving an empty "!;" token.
                If newname = "" Then
                    newlist = ""
                End If
                If VIdent.GROUPE_TOOL.IndexOf(list) <> -1 Then
                    VIdent.GROUPE_TOOL = VIdent.GROUPE_TOOL.Replace(list, newlist)
                End If
            End If
        Next Pos
    End Sub


    '------------------------------------------------
    ' Déclarations à partir de Collections.ICollection
    '------------------------------------------------
    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Return _CParams.Count
        End Get
    End Property
    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property
    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Return Nothing
        End Get
    End Property
    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Nothing
    End Function
    Public Sub CopyTo(ByVal array As System.Array, _
    ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
    End Sub
    '------------------------------------------------
    ' Implémétation des propriétés privées
    '------------------------------------------------
    Private _CParams As New ArrayList
    Public id_str As String
    Private titre_str As String
End Class
