''' <summary>
''' Rewrites the text of a CncFile's progaffich line by line, writes it back, then calls
''' PrepareColor. ReNumAuto inserts an N number after each line feed and leaves the rest of the text
''' untouched. DeNumAuto and Virgulesauto split on LF, drop blank lines, trim each line and rejoin
''' with CrLf. One removes a leading N word; the other appends ";".
''' </summary>
Module reNum
    ''' <summary>
    ''' The first line gets numauto, and later lines get 2·numauto, 3·numauto and so on.
    ''' numauto = 10 gives N0010, N0020, N0030.
    ''' </summary>
    Public Sub ReNumAuto(ByVal activeFile As CncFile, ByVal numauto As Integer)
        Dim projetdeb As String
        Dim indict As Integer
        Dim i1 As Integer
        Dim ch As String

        projetdeb = activeFile.progaffich.Text
        indict = numauto

        i1 = 0

        ' Existing N words are not removed, so an already numbered program gets a second number
        ' unless DeNumAuto ran first.
        projetdeb = "N" & Format(numauto, "0000") & " " & projetdeb

        i1 = projetdeb.IndexOf(CChar(vbLf), i1 + 1)
        While i1 <> -1
            indict = indict + numauto     ' Incrémente le numéro d'index
            ch = CStr(indict)
            Select Case ch.Length
                Case 0
                    ch = "0000"
                Case 1
                    ch = "000" & ch
                Case 2
                    ch = "00" & ch
                Case 3
                    ch = "0" & ch
            End Select
            ch = "N" & ch
            ch = ch & " "

            ' i1 is the LF's 0-based index, so taking i1 + 1 characters keeps the LF and puts the
            ' number at the next line's start. A trailing LF numbers an empty last line, and
            ' numbers past 9999 are not padded.
            projetdeb = Mid$(projetdeb, 1, i1 + 1) & ch & Mid$(projetdeb, i1 + 2)
            i1 = projetdeb.IndexOf(CChar(vbLf), i1 + 1)
        End While
        activeFile.progaffich.Text = projetdeb
        activeFile.PrepareColor(False)

    End Sub
    Public Sub DeNumAuto(ByVal activeFile As CncFile)

        Dim i1, j1 As Integer

        Dim ch() As String
        Dim ch1(20000) As String
        Dim projetdeb As String
        Dim chLF As String
        Dim str As String
        Dim donnee As Integer

        projetdeb = activeFile.progaffich.Text

        chLF = vbCrLf
        ch = projetdeb.Split(CChar(vbLf))
        projetdeb = ""
        j1 = 0
        Do While (j1 < ch.Length)
            If ch(j1).Trim <> "" And i1 < 20001 Then
                str = ch(j1)
                ch1(i1) = str
                str = str.Trim
                ' Any trimmed line starting with "N" loses its first word, and one with no space
                ' is dropped. Mid starts at the space itself, so "N0010 G0" becomes " G0", keeping
                ' a leading space.
                donnee = str.IndexOf("N")
                If donnee = 0 Then

                    donnee = str.IndexOf(" ")

                    If donnee = -1 Then
                        str = ""
                    Else
                        str = Mid(str, donnee + 1)
                    End If
                End If
                If str <> "" Then
                    projetdeb = projetdeb & str & chLF
                End If
            End If
            j1 = j1 + 1
        Loop

        activeFile.progaffich.Text = projetdeb
        activeFile.PrepareColor(1)


    End Sub
    Public Sub Virgulesauto(ByVal activeFile As CncFile)
        Dim i1, j1 As Integer

        Dim ch() As String
        Dim ch1(20000) As String
        Dim projetdeb As String
        Dim chLF As String
        Dim str As String

        projetdeb = activeFile.progaffich.Text

        chLF = vbCrLf
        ch = projetdeb.Split(CChar(vbLf))
        projetdeb = ""
        j1 = 0
        Do While (j1 < ch.Length)
            If ch(j1).Trim <> "" And i1 < 20001 Then
                str = ch(j1)
                ch1(i1) = str
                str = str.Trim

                ' Every kept line gets a ";", even one already ending in ";", so a second run
                ' doubles it.
                str = str & ";"

                If str <> "" Then
                    projetdeb = projetdeb & str & chLF
                End If
            End If
            j1 = j1 + 1
        Loop

        activeFile.progaffich.Text = projetdeb
        activeFile.PrepareColor(1)
    End Sub
End Module
