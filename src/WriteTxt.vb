Option Explicit On

Imports System.IO

Module WriteTxt
    Public UserFolder As String
    Public LangageApplication As String
    Public MinLangage As String
    Public MODE_DEMO As Boolean = True

    'prepare les repertoires pour les configs
    Public Sub InitialisePathUser()
        ' regarde si dans Windows 7 le repertoire  ALLUSERSPROFILE
        'sinon dans Windows XP donc le repertoire par defaut ALLUSERSPROFILE\Application data\CNCPAD

        'travailler local
        CreatePathUser()

        Try
            Dim strRepAlluserConf As String

            ' on teste meme en recreant important si le repertoire est different reinitialize.
            ''tester le repertoire ALL USER CONF windows 7 user et windows XP all users
            strRepAlluserConf = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE") & "\CNC_PAD"
            If Directory.Exists(strRepAlluserConf) Then
                UserFolder = strRepAlluserConf

            End If

        Catch ex As Exception
            UserFolder = ""
        End Try

    End Sub
    Public Sub CreatePathUser()
        'on va verifier que ALLUSERPROFILE existe et sinon si c'est windows XP on lo créer 
        Dim sbaseall As String
        ' If ALLUSERSPROFILE is unset this returns Nothing, and the ToString call below throws
        ' NullReferenceException.
        Dim sbaseallnormalcase As String = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
        ' on cree le 1er niveau CNC_PAD
        sbaseall = sbaseallnormalcase.ToString

        If Directory.Exists(sbaseall) Then

            sbaseall = sbaseall & "\CNC_PAD"
            'verifie si le rep CNC_PAD est present si oui ne rien faire
            If Not Directory.Exists(sbaseall) Then
                ' sinon le créer historique pour windows XP
                Directory.CreateDirectory(sbaseall)
            End If

        Else
            'il n'y a pas windows XP donc ne fait rien .
        End If


        Dim sbtestBasedonnées As String
        ' Directory.CreateDirectory also creates missing parent folders, so the subfolders are
        ' made even when the base check above failed.
        Dim sbaseallnormalcaseCPexist As String = sbaseallnormalcase.ToString & "\CNC_PAD"
        'verifie si le rep BD est present si oui ne rien faire
        sbtestBasedonnées = sbaseallnormalcaseCPexist & "\dataparams"
        If Not Directory.Exists(sbtestBasedonnées) Then
            ' sinon le créer historique pour windows XP
            Directory.CreateDirectory(sbtestBasedonnées)
        End If

        'verifie si le rep plugin est present si oui ne rien faire
        Dim SBaseplugins As String
        SBaseplugins = sbaseallnormalcaseCPexist & "\plugins"

        If Not Directory.Exists(SBaseplugins) Then
            Directory.CreateDirectory(SBaseplugins)
        End If


        'tenter de transférer les plugins par defaut vers 
        CopieRepertoire(Application.StartupPath & "\plugins", SBaseplugins, True)

        'verifie si le rep config est present si oui ne rien faire
        Dim SBaseIni As String
        SBaseIni = sbaseallnormalcaseCPexist & "\TransfertConfig"

        If Not Directory.Exists(SBaseIni) Then
            Directory.CreateDirectory(SBaseIni)
        End If

        CopieRepertoire(Application.StartupPath & "\TransfertConfig", SBaseIni, True)


    End Sub
    ' return true si ok 
    Public Function WriteTexte(ByVal sFile As String, ByVal texte As String) As Boolean
        Dim writeOK As Boolean = False


        Try
            ' Passing False replaces any existing content instead of appending to it.
            My.Computer.FileSystem.WriteAllText(sFile, texte, False)
            writeOK = True

        Catch ex As Exception
        End Try
        'premier essai
        If writeOK = True Then
            WriteTexte = True
        Else
            Try
                FileOpen(1, sFile, OpenMode.Output)
                PrintLine(1, texte)
                FileClose(1)
                writeOK = True

            Catch ex As Exception
                FileClose(1)
            End Try

            Try
                'deuxieme essai
                Dim fs As System.IO.FileStream = System.IO.File.Create(sFile)
                'ecriture texte
                Dim txt As Byte() = _
                                New System.Text.UTF8Encoding(True).GetBytes(texte)
                fs.Write(txt, 0, txt.Length)
                fs.Close()
                writeOK = True

            Catch ex As Exception
            End Try

            If writeOK = True Then
                WriteTexte = True
            End If

        End If


    End Function
    Private Sub CopieRepertoire(ByVal FolderBase As String, ByVal FolderDest As String, Optional ByVal Up As Boolean = False)
        Dim sfileBase As String = FolderBase
        Dim oneFiles As String
        Dim oneFiles2 As String

        Dim fileEntries As String()

        ' A missing source folder throws here, and the Catch swallows it, so nothing is copied.
        Try
            fileEntries = Directory.GetFileSystemEntries(sfileBase)

            ' Process the list of files
            For Each oneFiles In fileEntries
                ' Strips the base path so only the entry name remains. Subfolders are skipped
                ' because File.Exists is False for them.
                oneFiles2 = Mid(oneFiles, Len(sfileBase) + 1)
                oneFiles2 = Replace(oneFiles2, "\", "")
                ' The extension is matched anywhere in the name, so "a.xml.bak" is copied too.
                If File.Exists(oneFiles) = True And (oneFiles2.IndexOf(".xml") <> -1 Or oneFiles2.IndexOf(".html") <> -1 Or oneFiles2.IndexOf(".png") <> -1 Or oneFiles2.IndexOf(".jpg") <> -1) Then
                    If Up = True Then
                        CopieFileExecuteUp(oneFiles, FolderDest & "\" & oneFiles2)
                    Else
                        CopieFileExecute(oneFiles, FolderDest & "\" & oneFiles2)
                    End If

                End If
            Next

        Catch ex As Exception

        End Try


    End Sub
    Private Sub CopieFileExecute(ByVal FileBase As String, ByVal FileDest As String)
        Try

            ' An existing destination file is kept.
            If Not File.Exists(FileDest) Then
                FileCopy(FileBase, FileDest)
            End If

        Catch ex As Exception
        End Try
    End Sub
    Private Sub CopieFileExecuteUp(ByVal FileBase As String, ByVal FileDest As String)
        Try
            ' The destination is deleted first, so the copy always replaces it.
            If File.Exists(FileDest) = True Then
                File.Delete(FileDest)
            End If
            If Not File.Exists(FileDest) Then
                FileCopy(FileBase, FileDest)
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns "" on any read error, so a missing file looks the same as an empty one.
    ''' </summary>
    Public Function LireTexte(ByVal FilePath As String) As String
        Dim TexteLu As String = ""
        Try
            TexteLu = My.Computer.FileSystem.ReadAllText(FilePath)

        Catch ex As Exception
            TexteLu = ""
        End Try
        Return TexteLu


    End Function
    ''' <summary>
    ''' Overwrites the file. Errors are shown in a message box and not passed to the caller.
    ''' </summary>
    Public Sub SauverTexte(ByVal FilePath As String, ByVal texte As String)
        Try
            My.Computer.FileSystem.WriteAllText( _
    FilePath, texte, False)
        Catch ex As Exception
            MsgBox("Erreur : " & ex.Message)
        End Try
    End Sub

End Module
