''' <summary>
''' Finds the tool number that a CNC program line selects. TrouveM6 sends the trimmed line through
''' REMISEENFORMEsupprimparentheses, which uppercases it and removes bracketed text. It then cuts
''' the line at the first "/" and rewrites doubled tool codes such as T0303 into " M6 T3 ". It asks
''' TrouvevalLigne for the "T" value only when both "M6" and "T" remain; otherwise it returns "".
''' </summary>
Module ModuleFindFunction


    Function TrouveM6(ByVal strLigne As String) As String
        Dim ch As String
        Dim boolok As Boolean
        Dim chretour As String = ""

        ch = REMISEENFORMEsupprimparentheses(strLigne.Trim)

        boolok = False
        ' A line that still opens with "(" after stripping, such as "()" or "(=5)", yields no
        ' tool.
        If Mid(ch, 1, 1) = "(" Then Return ""

        If ch.IndexOf("/") <> -1 Then
            ' Mid is 1-based and IndexOf is 0-based, so this keeps exactly the text before the
            ' first slash: "T0101/X" becomes "T0101".
            ch = Mid(ch, 1, ch.IndexOf("/"))
        End If

        If ch.IndexOf("T") <> -1 Then
            ' The four-digit forms of tools 10 to 12 go first, or "T101" would take "T1010" as tool 1.
            ch = Replace(ch, "T1010", " M6 T10 ")
            ch = Replace(ch, "T1111", " M6 T11 ")
            ch = Replace(ch, "T1212", " M6 T12 ")
            ch = Replace(ch, "T101", " M6 T1 ")
            ch = Replace(ch, "T202", " M6 T2 ")
            ch = Replace(ch, "T303", " M6 T3 ")
            ch = Replace(ch, "T404", " M6 T4 ")
            ch = Replace(ch, "T505", " M6 T5 ")
            ch = Replace(ch, "T606", " M6 T6 ")
            ch = Replace(ch, "T707", " M6 T7 ")
            ch = Replace(ch, "T808", " M6 T8 ")
            ch = Replace(ch, "T909", " M6 T9 ")
            ch = Replace(ch, "T0101", " M6 T1 ")
            ch = Replace(ch, "T0202", " M6 T2 ")
            ch = Replace(ch, "T0303", " M6 T3 ")
            ch = Replace(ch, "T0404", " M6 T4 ")
            ch = Replace(ch, "T0505", " M6 T5 ")
            ch = Replace(ch, "T0606", " M6 T6 ")
            ch = Replace(ch, "T0707", " M6 T7 ")
            ch = Replace(ch, "T0808", " M6 T8 ")
            ch = Replace(ch, "T0909", " M6 T9 ")
            ch = Replace(ch, "T010010", " M6 T10 ")
            ch = Replace(ch, "T011011", " M6 T11 ")
            ch = Replace(ch, "T012012", " M6 T12 ")
            ch = Replace(ch, "T1313", " M6 T13 ")
            ch = Replace(ch, "T1414", " M6 T14 ")
            ch = Replace(ch, "T1515", " M6 T15 ")

            ' Without an explicit M6, only a T followed by 1 to 4 counts, which includes T10 to
            ' T15. So "T5 G0" returns "".
            If ch.IndexOf("M6") = -1 Then
                If (ch.IndexOf("T1") <> -1) Or (ch.IndexOf("T2") <> -1) Or (ch.IndexOf("T3") <> -1) Or (ch.IndexOf("T4") <> -1) Then
                    ch = ch & " M6"
                End If

            End If

            If ch.IndexOf("M6") <> -1 And ch.IndexOf("T") <> -1 Then
                boolok = True
            End If

            If boolok = True Then
                chretour = TrouvevalLigne("T", ch)

            End If
        End If


        Return chretour
    End Function
    ''' <summary>
    ''' Masks each character between "(" and ")" with a lowercase "a", then deletes the masks and
    ''' their brackets. Because the line is uppercased first, every "a" in strtrav comes from
    ''' masking. strtrav and ch keep equal length in the loop, so index i points at the same
    ''' character in both.
    ''' </summary>
    Function REMISEENFORMEsupprimparentheses(ByVal str As String) As String
        str = UCase$(str)
        Dim donnee As Short
        Dim i As Long
        Dim j As Long
        Dim ch, ch1 As String
        Dim strtrav As String
        strtrav = vbCrLf & vbCrLf
        ' Supprimer les parenthéses et les textes contenus à l'intérieur:
        ' ---------------------------------------------------------------
        i = 1
        donnee = 0
        Dim boolfindortie As Boolean = False

        strtrav = str
        ch = strtrav

        j = ch.Length

        While i <= j
            ch1 = Mid(ch, i, 1)

            ' ----------------------------------------
            If ch1 = "=" Then
                boolfindortie = True
            End If

            If ch1 = vbLf Or ch1 = vbCr Or ch1 = vbCrLf Then
                boolfindortie = False

            End If

            ' ")" clears donnee before the mask test and "(" sets it after, so the brackets
            ' themselves are never masked. An unclosed "(" masks to the end of the string.
            If ch1 = ")" Then
                donnee = 0
                boolfindortie = False
            End If

            If donnee = 1 Then

                If boolfindortie <> True Then
                    strtrav = Mid(strtrav, 1, i - 1) & "a" & Mid(strtrav, i + 1)
                End If
            End If

            If ch1 = "(" Then
                donnee = 1
            End If

            i = i + 1
        End While

        ' Doubling "(a" keeps one mask in front of ")": "(X)" becomes "(a)", then "(aa)", then
        ' "a)", then "". Without the doubling, a stray ")" would remain. An empty "()" has no mask
        ' and passes through unchanged.
        If strtrav.IndexOf("(a") <> -1 Then
            strtrav = Replace(strtrav, "(a", "(aa")
            strtrav = Replace(strtrav, "(a", "")
            strtrav = Replace(strtrav, "a)", "")
            strtrav = Replace(strtrav, "a", "")
        End If
        Return strtrav


    End Function
End Module
