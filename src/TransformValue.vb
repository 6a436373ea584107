Option Explicit On 

Public Class TransformValue

    Public SourceText As String = ""
    Public BaseLigneCNC(300000) As String
    Public sourceNew As String = ""
    ''' <summary>
    ''' Multiplier for coordinates, radius and arc offsets; 1.0 changes only the formatting.
    ''' </summary>
    Public ratioVal As Single = 1.0

    Public Sub New(ByVal src As String, ByVal ratio As Single)
        SourceText = src
        ratioVal = ratio
    End Sub

    Public Sub traiteProg()

        Dim GtxtLigne As String

        Dim GtoutesLesLignes() As String = SourceText.Split(vbLf)

        Dim GPosition As Integer
        Dim GFindPos As Integer
        Dim LigneActuelle As String

        Dim ModeG As String

        ' Resetting sourceNew makes each call start a new output instead of appending.
        ModeG = "" : sourceNew = ""

        For GPosition = 0 To GtoutesLesLignes.Length - 1
            If GtoutesLesLignes(GPosition).Trim() <> "" And GFindPos < 300000 Then
                '  Une nouvelle ligne
                GtxtLigne = GtoutesLesLignes(GPosition)

                'traite la ligne
                If GtxtLigne.Trim() <> "" Then

                    ' Sauvegarde de la ligne totale
                    BaseLigneCNC(GFindPos) = GtxtLigne

                    LigneActuelle = GtxtLigne

                    ' G0 keeps its own mode here, so rapid moves stay rapid in the output. The
                    ' last check that matches sets the mode.
                    If LigneActuelle.IndexOf("G0 ") <> -1 Or LigneActuelle.IndexOf("G00 ") <> -1 Then
                        ModeG = "G0"
                    End If
                    If LigneActuelle.IndexOf("G1 ") <> -1 Or LigneActuelle.IndexOf("G01 ") <> -1 Then
                        ModeG = "G1"
                    End If
                    If LigneActuelle.IndexOf("G2 ") <> -1 Or LigneActuelle.IndexOf("G02 ") <> -1 Then
                        ModeG = "G2"
                    End If
                    If LigneActuelle.IndexOf("G3 ") <> -1 Or LigneActuelle.IndexOf("G03 ") <> -1 Then
                        ModeG = "G3"
                    End If
                    ' An X, Y or Z character anywhere in the line selects the rebuild path.
                    If (LigneActuelle.IndexOf("X") <> -1 Or LigneActuelle.IndexOf("Y") <> -1 Or LigneActuelle.IndexOf("Z") <> -1) Then
                        'on cherche un G0 ou G1 ou G2 ou G3
                        If ModeG = "G0" Or ModeG = "G1" Or ModeG = "G2" Or ModeG = "G3" Then
                            Dim ValeurN As String
                            Dim ValeurX As Single
                            Dim ValeurY As Single
                            Dim ValeurZ As Single
                            Dim ValeurR As String
                            Dim ValeurI As String
                            Dim ValeurJ As String

                            ' The rebuilt line is " N" and its value, then the mode with no space,
                            ' then the words found. For example, with ratio 2, "N10 G1 X5 Y3"
                            ' gives " N10G1  X… Y…" carrying 10 and 6. Other words such as F or M
                            ' are not carried over.
                            If LigneActuelle.IndexOf("N") <> -1 Then
                                ValeurN = TrouvevalLigne("N", LigneActuelle)
                                sourceNew = sourceNew & " N" & ValeurN
                            End If
                            ' The mode is written on every rebuilt line, even when the source
                            ' relied on the modal G word.
                            sourceNew = sourceNew & ModeG & " "

                            If LigneActuelle.IndexOf("X") <> -1 Then
                                ValeurX = TrouvevalLigne("X", LigneActuelle)
                                sourceNew = sourceNew & " X" & HelperToGCode(ValeurX * ratioVal)
                            End If

                            If LigneActuelle.IndexOf("Y") <> -1 Then
                                ValeurY = TrouvevalLigne("Y", LigneActuelle)
                                sourceNew = sourceNew & " Y" & HelperToGCode(ValeurY * ratioVal)
                            End If

                            If LigneActuelle.IndexOf("Z") <> -1 Then
                                ValeurZ = TrouvevalLigne("Z", LigneActuelle)
                                sourceNew = sourceNew & " Z" & HelperToGCode(ValeurZ * ratioVal)
                            End If

                            If LigneActuelle.IndexOf("R") <> -1 Then
                                ValeurR = TrouvevalLigne("R", LigneActuelle)
                                sourceNew = sourceNew & " R" & HelperToGCode(ValeurR * ratioVal)
                            End If

                            If LigneActuelle.IndexOf("I") <> -1 Then
                                ValeurI = TrouvevalLigne("I", LigneActuelle)
                                sourceNew = sourceNew & " I" & HelperToGCode(ValeurI * ratioVal)
                            End If

                            If LigneActuelle.IndexOf("J") <> -1 Then
                                ValeurJ = TrouvevalLigne("J", LigneActuelle)
                                sourceNew = sourceNew & " J" & HelperToGCode(ValeurJ * ratioVal)
                            End If

                            sourceNew = sourceNew & Sl
                        Else
                            ' A coordinate line seen before any G0 to G3 word is copied unchanged.
                            sourceNew = sourceNew & LigneActuelle & Sl
                        End If
                    Else
                        sourceNew = sourceNew & LigneActuelle & Sl
                    End If

                    GFindPos = GFindPos + 1
                End If

            End If

        Next GPosition
    End Sub

End Class
