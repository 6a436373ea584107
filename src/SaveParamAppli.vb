' Keeps a list of recently opened files in parallel shared arrays, newest at index 0, and persists
' it to param.xml in UserFolder. OpenParam loads the saved list. AddFileParam, UpdateFileParam and
' DeleteFileParam each change the arrays and then rewrite the whole file through SaveParam.
' Because SaveParam writes whatever the arrays currently hold, OpenParam has to run before any of
' the three, or the saved list is replaced by the in-memory one.
Imports System.IO
Imports System.Xml
Module SaveParamAppli

    ''' <summary>
    ''' Path of each recent file. This module's own writes reach slots 0 to 11 only.
    ''' </summary>
    Public FileRecents(50) As String
    ''' <summary>
    ''' OpenParam adds one for each loaded entry whose file exists. It is never reset there, so a
    ''' second call counts on top of the first.
    ''' </summary>
    Public NbRecentFile As Integer
    ''' <summary>
    ''' FileName, FileDate, TypeOfFile and ConfigOfFile run parallel to FileRecents, so the same
    ''' index always describes the same file.
    ''' </summary>
    Public FileName(11) As String
    Public FileDate(11) As String
    Public TypeOfFile(11) As String
    Public ConfigOfFile(11) As String


    ''' <summary>
    ''' Rebuilds param.xml from scratch as a &lt;d&gt; root holding one &lt;URL&gt; for each of
    ''' slots 0 to 9. Each URL has file, Name, Date, TypeOfFile and ConfigOfFile children in that
    ''' order, which OpenParam relies on. Slots 10 and 11 stay in memory but are not written.
    ''' </summary>
    Public Sub SaveParam()

        Dim DocXML As XmlDocument = New XmlDocument()
        Dim noeudTmp As XmlElement
        Dim noeudParent As XmlElement

        DocXML.LoadXml("<d></d>")

        'Génération du fichier de sauvegarde des FICHIERS RECENTS
        Dim i As Integer = 0
        While i < 10
            noeudParent = DocXML.CreateElement("URL")
            noeudTmp = DocXML.CreateElement("file")
            noeudTmp.InnerText = FileRecents(i)
            noeudParent.AppendChild(noeudTmp)
            noeudTmp = DocXML.CreateElement("Name")
            noeudTmp.InnerText = FileName(i)
            noeudParent.AppendChild(noeudTmp)
            noeudTmp = DocXML.CreateElement("Date")
            noeudTmp.InnerText = FileDate(i)
            noeudParent.AppendChild(noeudTmp)
            noeudTmp = DocXML.CreateElement("TypeOfFile")
            noeudTmp.InnerText = TypeOfFile(i)
            noeudParent.AppendChild(noeudTmp)
            noeudTmp = DocXML.CreateElement("ConfigOfFile")
            noeudTmp.InnerText = ConfigOfFile(i)
            noeudParent.AppendChild(noeudTmp)
            DocXML.DocumentElement.AppendChild(noeudParent)
            i += 1
        End While
        ' Overwrites any existing file, and errors while saving propagate to the caller.
        DocXML.Save(UserFolder & "\param.xml")

    End Sub

    ''' <summary>
    ''' Refills the arrays from param.xml, skipping entries whose file no longer exists, so later
    ''' entries move up. For example, saved paths X, Y, Z with Y gone load as X at 0 and Z at 1.
    ''' Slots past the last loaded entry keep what they held before.
    ''' </summary>
    Public Sub OpenParam()

        Dim allURLnode As XmlNodeList
        Dim oneURLnode As XmlNode
        Dim node As XmlNode
        Dim indexFile As Integer = -1
        Dim fileExist As Boolean = False
        Dim DocXML As XmlDocument = New XmlDocument()
        ' With no resolver, external resources referenced by the file, such as a DTD, are not
        ' fetched.
        DocXML.XmlResolver = Nothing
        Try
            'access xml node
            DocXML.Load(UserFolder & "\param.xml")
        Catch ex As Exception
            ' A missing or unreadable file leaves the arrays as they were.
            Exit Sub
        End Try

        allURLnode = DocXML.DocumentElement.GetElementsByTagName("URL")
        For Each oneURLnode In allURLnode
            For Each node In oneURLnode.ChildNodes
                ' The file child sets fileExist, which gates the siblings after it in the same URL
                ' element, so file must come first as SaveParam writes it. A path emptied by
                ' DeleteFileParam fails File.Exists and drops the whole entry.
                If node.LocalName = "file" Then
                    If File.Exists(node.InnerText) Then
                        indexFile += 1
                        FileRecents(indexFile) = node.InnerText
                        fileExist = True
                        NbRecentFile += 1
                    Else
                        fileExist = False
                    End If
                End If
                If node.LocalName = "Name" And fileExist = True Then
                    FileName(indexFile) = node.InnerText
                End If
                If node.LocalName = "Date" And fileExist = True Then
                    FileDate(indexFile) = node.InnerText
                End If
                If node.LocalName = "TypeOfFile" And fileExist = True Then
                    TypeOfFile(indexFile) = node.InnerText
                End If
                If node.LocalName = "ConfigOfFile" And fileExist = True Then
                    ConfigOfFile(indexFile) = node.InnerText
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Returns without change when f is already in slots 0 to 10, so a known file is neither moved
    ''' to the front nor saved again.
    ''' </summary>
    Public Sub AddFileParam(ByVal f As String, ByVal TypeFile As String, ByVal ConfigFile As String)

        Dim i As Integer
        i = 0
        While i < 11
            If f = FileRecents(i) Then
                Exit Sub
            End If
            i += 1
        End While
        Try
            ' Shifts every array down one slot, dropping slot 11, to free slot 0 for f.
            FileRecents(11) = FileRecents(10)
            FileRecents(10) = FileRecents(9)
            FileRecents(9) = FileRecents(8)
            FileRecents(8) = FileRecents(7)
            FileRecents(7) = FileRecents(6)
            FileRecents(6) = FileRecents(5)
            FileRecents(5) = FileRecents(4)
            FileRecents(4) = FileRecents(3)
            FileRecents(3) = FileRecents(2)
            FileRecents(2) = FileRecents(1)
            FileRecents(1) = FileRecents(0)
            FileName(11) = FileName(10)
            FileName(10) = FileName(9)
            FileName(9) = FileName(8)
            FileName(8) = FileName(7)
            FileName(7) = FileName(6)
            FileName(6) = FileName(5)
            FileName(5) = FileName(4)
            FileName(4) = FileName(3)
            FileName(3) = FileName(2)
            FileName(2) = FileName(1)
            FileName(1) = FileName(0)
            FileDate(11) = FileDate(10)
            FileDate(10) = FileDate(9)
            FileDate(9) = FileDate(8)
            FileDate(8) = FileDate(7)
            FileDate(7) = FileDate(6)
            FileDate(6) = FileDate(5)
            FileDate(5) = FileDate(4)
            FileDate(4) = FileDate(3)
            FileDate(3) = FileDate(2)
            FileDate(2) = FileDate(1)
            FileDate(1) = FileDate(0)
            TypeOfFile(11) = TypeOfFile(10)
            TypeOfFile(10) = TypeOfFile(9)
            TypeOfFile(9) = TypeOfFile(8)
            TypeOfFile(8) = TypeOfFile(7)
            TypeOfFile(7) = TypeOfFile(6)
            TypeOfFile(6) = TypeOfFile(5)
            TypeOfFile(5) = TypeOfFile(4)
            TypeOfFile(4) = TypeOfFile(3)
            TypeOfFile(3) = TypeOfFile(2)
            TypeOfFile(2) = TypeOfFile(1)
            TypeOfFile(1) = TypeOfFile(0)
            ConfigOfFile(11) = ConfigOfFile(10)
            ConfigOfFile(10) = ConfigOfFile(9)
            ConfigOfFile(9) = ConfigOfFile(8)
            ConfigOfFile(8) = ConfigOfFile(7)
            ConfigOfFile(7) = ConfigOfFile(6)
            ConfigOfFile(6) = ConfigOfFile(5)
            ConfigOfFile(5) = ConfigOfFile(4)
            ConfigOfFile(4) = ConfigOfFile(3)
            ConfigOfFile(3) = ConfigOfFile(2)
            ConfigOfFile(2) = ConfigOfFile(1)
            ConfigOfFile(1) = ConfigOfFile(0)
            FileRecents(0) = f
            ' Nomfichier gives the text after the last "\", or "" after a message when the file is
            ' not found.
            FileName(0) = Nomfichier(f)
            ' Date.Now is stored as text, formatted by the current culture.
            FileDate(0) = Date.Now
            TypeOfFile(0) = TypeFile
            ConfigOfFile(0) = ConfigFile
            SaveParam()
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes date, type and config of every slot 0 to 10 holding f while keeping its position.
    ''' It saves even when nothing matched, and save errors are not caught here.
    ''' </summary>
    Public Sub UpdateFileParam(ByVal f As String, ByVal TypeFile As String, ByVal ConfigFile As String)
        Dim i As Integer
        i = 0
        While i < 11
            If f = FileRecents(i) Then

                FileDate(i) = Date.Now
                TypeOfFile(i) = TypeFile
                ConfigOfFile(i) = ConfigFile

            End If
            i += 1
        End While
        SaveParam()
    End Sub

    ''' <summary>
    ''' Only blanks the path, and the other arrays keep their values. The entry is still written,
    ''' then dropped by OpenParam on the next load. Save errors are swallowed.
    ''' </summary>
    Public Sub DeleteFileParam(ByVal f As String)
        Dim i As Integer
        i = 0
        While i < 11
            If f = FileRecents(i) Then
                FileRecents(i) = ""
            End If
            i += 1
        End While
        Try
            SaveParam()
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Dir returns "" when the path matches nothing, which leads to the message. Otherwise, e.g.
    ''' "C:\work\part.xml" splits on "\" into three pieces and UBound picks "part.xml".
    ''' </summary>
    Public Function Nomfichier(ByVal nomcomplet As String) As String
        Dim Nom() As String
        If Dir(nomcomplet) <> "" Then
            Nom = Split(nomcomplet, "\", -1, CompareMethod.Text)
            Return Nom(UBound(Nom))
        Else
            MsgBox("Le fichier n'existe pas : " & nomcomplet)
            Return ""
        End If
    End Function


End Module
