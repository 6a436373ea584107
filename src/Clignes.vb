Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' Program statistics shown in the Info section, read from the file CncFile writes each second.
''' </summary>
Public Class Clignes
    Public tailleFile As Long
    Public numberOfLigne As Integer
    ''' <summary>
    ''' Index 0 holds the G0 rapid length, index 1 the G1 feed length.
    ''' </summary>
    Public longueurG(1) As Double
    Public longueurPercage As Double
    Public nbChgTool As Integer
    Private heidenhain As Boolean
    Private bougeX, bougeY, bougeZ As Boolean

    Public Sub LoadFile(ByVal path As String)
        tailleFile = FileLen(path)
        Dim lignes() As String = File.ReadAllLines(path)
        heidenhain = lignes.Any(Function(l) l.Contains("BEGIN PGM"))
        numberOfLigne = lignes.Length

        ' G words, X Y Z and the cycle's R and Z are modal, as on the control
        Dim modeG As Integer = -1
        Dim cycle As Boolean = False
        Dim x, y, z, r, zPerce As Double
        For Each brut As String In lignes
            If TrouveM6(brut) <> "" Then nbChgTool += 1
            Dim ligne As String = NettoyeLigne(brut)
            Dim perce As Boolean = False
            For Each g As Match In Regex.Matches(ligne, "G(\d+)")
                Dim n As Integer = CInt(g.Groups(1).Value)
                If n <= 3 Then modeG = n
                If n >= 81 And n <= 89 Then cycle = True : perce = True
                If n = 80 Then cycle = False
            Next
            Dim hasX As Boolean = aMot("X", ligne)
            Dim hasY As Boolean = aMot("Y", ligne)
            Dim hasZ As Boolean = aMot("Z", ligne)
            Dim nx As Double = If(hasX, TrouvevalLigne("X", ligne), x)
            Dim ny As Double = If(hasY, TrouvevalLigne("Y", ligne), y)
            bougeX = bougeX Or hasX
            bougeY = bougeY Or hasY
            If cycle Then
                ' Z and R are the depth and the plane of the cycle, each hole goes from R to Z
                If hasZ Then zPerce = TrouvevalLigne("Z", ligne)
                If aMot("R", ligne) Then r = TrouvevalLigne("R", ligne)
                If hasX Or hasY Or perce Then longueurPercage += Math.Abs(r - zPerce)
                x = nx : y = ny
            Else
                bougeZ = bougeZ Or hasZ
                Dim nz As Double = If(hasZ, TrouvevalLigne("Z", ligne), z)
                If modeG = 0 Or modeG = 1 Then
                    longueurG(modeG) += Math.Sqrt((nx - x) ^ 2 + (ny - y) ^ 2 + (nz - z) ^ 2)
                End If
                x = nx : y = ny : z = nz
            End If
        Next
        longueurG(0) = Math.Round(longueurG(0), 2)
        longueurG(1) = Math.Round(longueurG(1), 2)
        longueurPercage = Math.Round(longueurPercage, 2)
    End Sub

    Private Function aMot(ByVal lettre As String, ByVal ligne As String) As Boolean
        Return Regex.IsMatch(ligne, lettre & "[+-]?[.,]?\d")
    End Function

    Public Function TrouveType() As String
        If bougeY Then Return "MILLING"
        If bougeX Or bougeZ Then Return "TURNING"
        Return ""
    End Function

    Public Function TrouveLang() As String
        If heidenhain Then Return "HEIDENHAIN CODE"
        Return "G-CODE ISO"
    End Function
End Class
