' Converts a G-code program into HEIDENHAIN conversational text in sourceHei. traiteProg reads the
' source one line at a time and keeps the move type (ModeG) from line to line. It writes numbered
' L blocks for straight moves and CR blocks for radius arcs, between a BEGIN PGM block and an END
' PGM block. Each line first goes through TrouveM6, and any tool number it returns becomes a TOOL
' CALL block. Values are read with TrouvevalLigne, formatted with HelperToHEIDENHAIN, and each
' block ends with Sl.
Option Explicit On 

Public Class GCODEtoHEIDENHAIN

    Public SourceText As String = ""
    ''' <summary>
    ''' Holds the non-blank source lines in order from index 0. Storing stops at 300000 lines, so
    ''' the last slot is never filled.
    ''' </summary>
    Public BaseLigneCNC(300000) As String
    Public sourceHei As String = ""

    Public Sub New(ByVal src As String)
        SourceText = src
    End Sub

    Public Sub traiteProg()

        Dim GtxtLigne As String

        Dim GtoutesLesLignes() As String = SourceText.Split(vbLf)

        Dim GPosition As Integer
        Dim GFindPos As Integer
        Dim LigneActuelle As String

        Dim CompteurNumLigne As Integer = 1
        Dim ModeG As String

        Dim ValeurX As Single
        Dim ValeurY As Single

        ModeG = ""

        ' Assigning resets the output on each call. The header is block 0, so CompteurNumLigne
        ' starts at 1 and each emitted block takes the next number.
        sourceHei = "0 BEGIN PGM CONVERT MM;" & Sl

        For GPosition = 0 To GtoutesLesLignes.Length - 1
            ' Blank lines, including ones holding only the carriage return left by splitting on
            ' line feed, are skipped and do not advance GFindPos. After 300000 lines the rest are
            ' ignored, but END PGM is still written.
            If GtoutesLesLignes(GPosition).Trim() <> "" And GFindPos < 300000 Then
                '  Une nouvelle ligne
                GtxtLigne = GtoutesLesLignes(GPosition)

                'traite la ligne
                If GtxtLigne.Trim() <> "" Then

                    ' Sauvegarde de la ligne totale
                    BaseLigneCNC(GFindPos) = GtxtLigne

                    LigneActuelle = GtxtLigne
                    'traite le M30 M06 ce qui change et renvoi le nouveau toolname
                    Dim NumToolFound As String = TrouveM6(LigneActuelle)
                    ' TrouveM6 runs before move handling, so on a line with both a tool change and
                    ' coordinates, the TOOL CALL block gets the lower number.
                    If NumToolFound <> "" Then
                        sourceHei = sourceHei & CompteurNumLigne & " TOOL CALL " & NumToolFound & ";" & Sl
                        CompteurNumLigne = CompteurNumLigne + 1
                    End If

                    ' The G word must be followed by a space, so "G1X10" does not change the mode.
                    ' The checks run G1, G2, G3 in turn, so the last match wins. A rapid move (G0)
                    ' gives an L block as G1 does, and so it ends an arc mode.
                    If LigneActuelle.IndexOf("G0 ") <> -1 Or LigneActuelle.IndexOf("G00 ") <> -1 Or LigneActuelle.IndexOf("G1 ") <> -1 Or LigneActuelle.IndexOf("G01 ") <> -1 Then
                        ModeG = "G1"
                    End If
                    If LigneActuelle.IndexOf("G2 ") <> -1 Or LigneActuelle.IndexOf("G02 ") <> -1 Then
                        ModeG = "G2"
                    End If
                    If LigneActuelle.IndexOf("G3 ") <> -1 Or LigneActuelle.IndexOf("G03 ") <> -1 Then
                        ModeG = "G3"
                    End If

                    ' ModeG carries over, so a line holding only "X5" still becomes an L block.
                    ' Before the first G0 to G3 word, ModeG is empty and coordinate lines produce
                    ' nothing. Only the axes found are written.
                    If ModeG = "G1" Then
                        If LigneActuelle.IndexOf("X") <> -1 Or LigneActuelle.IndexOf("Y") <> -1 Or LigneActuelle.IndexOf("Z") <> -1 Then
                            sourceHei = sourceHei & CompteurNumLigne & " L "
                            If LigneActuelle.IndexOf("X") <> -1 Then
                                ValeurX = TrouvevalLigne("X", LigneActuelle)
                                sourceHei = sourceHei & " X" & HelperToHEIDENHAIN(ValeurX)
                            End If
                            If LigneActuelle.IndexOf("Y") <> -1 Then
                                ValeurY = TrouvevalLigne("Y", LigneActuelle)
                                sourceHei = sourceHei & " Y" & HelperToHEIDENHAIN(ValeurY)
                            End If
                            If LigneActuelle.IndexOf("Z") <> -1 Then
                                Dim ValeurZ As Single
                                ValeurZ = TrouvevalLigne("Z", LigneActuelle)
                                sourceHei = sourceHei & " Z" & HelperToHEIDENHAIN(ValeurZ)
                            End If
                            sourceHei = sourceHei & " ;" & Sl
                            CompteurNumLigne = CompteurNumLigne + 1
                        End If

                    End If
                    If ModeG = "G2" Or ModeG = "G3" Then
                        Dim SensRotation As String = ""

                        If ModeG = "G2" Then SensRotation = " DR-"
                        If ModeG = "G3" Then SensRotation = " DR+"

                        Dim ValeurR As Single

                        ' ValeurX and ValeurY are declared outside the loop and keep their last
                        ' values. An arc line that omits X or Y reuses the coordinate last read,
                        ' even one from an L block.
                        If LigneActuelle.IndexOf("X") <> -1 Then
                            ValeurX = TrouvevalLigne("X", LigneActuelle)
                        End If

                        If LigneActuelle.IndexOf("Y") <> -1 Then
                            ValeurY = TrouvevalLigne("Y", LigneActuelle)
                        End If

                        If LigneActuelle.IndexOf(" R") <> -1 Then
                            ValeurR = TrouvevalLigne("R", LigneActuelle)
                            sourceHei = sourceHei & CompteurNumLigne & " CR X" & HelperToHEIDENHAIN(ValeurX) & " Y" & HelperToHEIDENHAIN(ValeurY) & " R" & HelperToHEIDENHAIN(ValeurR) & SensRotation & ";" & Sl
                            CompteurNumLigne = CompteurNumLigne + 1
                        End If
                    End If

                    GFindPos = GFindPos + 1
                End If

            End If

        Next GPosition
        sourceHei = sourceHei & CompteurNumLigne & " END PGM CONVERT MM;" & Sl
    End Sub

    'Find an tool call and rewrite the good syntaxe
    Public Function TrouveM6(ByVal strLigne As String) As String
        Dim ligneret As String = ""
        ' Works on a trimmed copy and returns only the tool number. It returns an empty string
        ' when the line is not a tool change.
        Dim LigneReussi As String = REMISEENFORMEsupprimparentheses(strLigne.Trim)
        Dim OkPourT As Boolean = False

        ' A line that still starts with "(" is taken as a comment.
        If Mid(LigneReussi, 1, 1) = "(" Then
            Return ""
        End If

        'check/m6 T1 on end of line replace/insert M6 T1
        If LigneReussi.IndexOf("/") <> -1 Then LigneReussi = Mid(LigneReussi, 1, LigneReussi.IndexOf("/"))
        ' By this point the text from the first slash onward has been dropped, since Mid keeps as
        ' many characters as the slash's zero-based index: "T0202/x" becomes "T0202". A line with
        ' no T returns an empty string.
        If LigneReussi.IndexOf("T") <> -1 Then
            'exception un seul tool 101 opur 1 tools then add M6 
            ' The four-digit forms of tools 10 to 12 go first, or "T101" would take "T1010" as tool 1.
            LigneReussi = Replace(LigneReussi, "T1010", " M6 T10 ")
            LigneReussi = Replace(LigneReussi, "T1111", " M6 T11 ")
            LigneReussi = Replace(LigneReussi, "T1212", " M6 T12 ")

            ' Paired forms such as T303 become " M6 T3 ". This inserts the M6 the later check
            ' needs and leaves a plain T word to read.
            LigneReussi = Replace(LigneReussi, "T101", " M6 T1 ")
            LigneReussi = Replace(LigneReussi, "T202", " M6 T2 ")
            LigneReussi = Replace(LigneReussi, "T303", " M6 T3 ")
            LigneReussi = Replace(LigneReussi, "T404", " M6 T4 ")
            LigneReussi = Replace(LigneReussi, "T505", " M6 T5 ")
            LigneReussi = Replace(LigneReussi, "T606", " M6 T6 ")
            LigneReussi = Replace(LigneReussi, "T707", " M6 T7 ")
            LigneReussi = Replace(LigneReussi, "T808", " M6 T8 ")
            LigneReussi = Replace(LigneReussi, "T909", " M6 T9 ")

            ' None of these zero-padded patterns contains a three-digit one: "T0303" holds no
            ' "T303".
            LigneReussi = Replace(LigneReussi, "T0101", " M6 T1 ")
            LigneReussi = Replace(LigneReussi, "T0202", " M6 T2 ")
            LigneReussi = Replace(LigneReussi, "T0303", " M6 T3 ")
            LigneReussi = Replace(LigneReussi, "T0404", " M6 T4 ")
            LigneReussi = Replace(LigneReussi, "T0505", " M6 T5 ")
            LigneReussi = Replace(LigneReussi, "T0606", " M6 T6 ")
            LigneReussi = Replace(LigneReussi, "T0707", " M6 T7 ")
            LigneReussi = Replace(LigneReussi, "T0808", " M6 T8 ")
            LigneReussi = Replace(LigneReussi, "T0909", " M6 T9 ")

            LigneReussi = Replace(LigneReussi, "T010010", " M6 T10 ")
            LigneReussi = Replace(LigneReussi, "T011011", " M6 T11 ")
            LigneReussi = Replace(LigneReussi, "T012012", " M6 T12 ")

            LigneReussi = Replace(LigneReussi, "T1313", " M6 T13 ")
            LigneReussi = Replace(LigneReussi, "T1414", " M6 T14 ")
            LigneReussi = Replace(LigneReussi, "T1515", " M6 T15 ")


            ' A T word left unchanged gets " M6" only if the line contains T1, T2, T3 or T4. So
            ' "T2" and "T12" qualify, while a lone "T5" gets no M6 and returns no tool.
            If LigneReussi.IndexOf("M6") = -1 Then
                If LigneReussi.IndexOf("T1") <> -1 Or LigneReussi.IndexOf("T2") <> -1 Or LigneReussi.IndexOf("T3") <> -1 Or LigneReussi.IndexOf("T4") <> -1 Then
                    'alors on ajoute un M6
                    LigneReussi = LigneReussi & " M6"
                End If
            End If
            ' on recherche le numéro de tool 
            If LigneReussi.IndexOf("M6") <> -1 And LigneReussi.IndexOf("T") <> -1 Then
                OkPourT = True
            End If

            ' The tool is read from the rewritten line, so "T0303" yields what TrouvevalLigne
            ' reads from " M6 T3 ".
            If OkPourT = True Then
                ' on recherche le numéro de tool 
                ligneret = TrouvevalLigne("T", LigneReussi)
            End If
        End If

        Return ligneret
    End Function

End Class
