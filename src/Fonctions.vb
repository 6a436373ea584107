Imports System.Globalization
Imports System.Text.RegularExpressions

Module Fonctions

    ''' <summary>
    ''' A number as G-code text: 3 decimals at most, no trailing zeros, '.' whatever the culture.
    ''' </summary>
    Public Function HelperToGCode(ByVal valeur As Double) As String
        valeur = Math.Round(valeur, 3)
        ' -0 is written 0
        If valeur = 0 Then valeur = 0
        Return valeur.ToString("0.###", CultureInfo.InvariantCulture)
    End Function
    Public Function HelperToGCode(ByVal valeur As NumericUpDown) As String
        Return HelperToGCode(valeur.Value)
    End Function

    ''' <summary>
    ''' The same for Heidenhain blocks, with a decimal comma: X44 Y-42,3
    ''' </summary>
    Public Function HelperToHEIDENHAIN(ByVal valeur As Double) As String
        Return HelperToGCode(valeur).Replace(".", ",")
    End Function

    ''' <summary>
    ''' The number written right after the first address letter that a number follows, read with
    ''' '.' or ',' as decimal point. 0 when there is none.
    ''' </summary>
    Public Function TrouvevalLigne(ByVal lettre As String, ByVal ligne As String) As Double
        Dim m As Match = Regex.Match(ligne, Regex.Escape(lettre) & "([+-]?(\d+([.,]\d*)?|[.,]\d+))")
        If Not m.Success Then Return 0
        Return Double.Parse(m.Groups(1).Value.Replace(",", "."), CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' The block without its bracketed comments, in capitals.
    ''' </summary>
    Public Function NettoyeLigne(ByVal ligne As String) As String
        Return REMISEENFORMEsupprimparentheses(ligne)
    End Function

End Module
