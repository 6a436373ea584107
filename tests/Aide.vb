Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's parts as the program does, in a user folder of its own.
''' </summary>
Module Aide
    Private pret As Boolean

    ''' <summary>
    ''' The user folder, as a path this machine reads.
    ''' </summary>
    Function Dossier(ParamArray noms() As String) As String
        Return Path.Combine({Environment.GetEnvironmentVariable("ALLUSERSPROFILE"), "CNC_PAD"}.Concat(noms).ToArray())
    End Function

    Sub Demarre()
        If Not pret Then
            If Environment.GetEnvironmentVariable("ALLUSERSPROFILE") Is Nothing Then
                Environment.SetEnvironmentVariable("ALLUSERSPROFILE", Path.Combine(Path.GetTempPath(), "cncpad-tests"))
            End If
            WriteTxt.InitialisePathUser()
            pret = True
        End If
        File.WriteAllText(Dossier("loca.txt"), "en-US")
    End Sub

    Function NouveauMain() As Main
        Demarre()
        Dim m As New Main
        m.Show()
        Return m
    End Function

    ''' <summary>
    ''' A CncFile of a new Main window holding this text.
    ''' </summary>
    Function Editeur(ByVal texte As String) As CncFile
        Dim f As CncFile = NouveauMain().activeFile
        f.progaffich.Text = texte
        Return f
    End Function

    ''' <summary>
    ''' The mouse moved to (x, y) over the control, then pressed there.
    ''' </summary>
    Sub Clic(ByVal c As Control, ByVal x As Integer, ByVal y As Integer)
        Dim ev As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each nom As String In {"OnMouseMove", "OnMouseDown"}
            GetType(Control).GetMethod(nom, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {ev})
        Next
    End Sub

    Function Lignes(ByVal texte As String) As String()
        Return texte.Split({vbCrLf, vbLf}, StringSplitOptions.RemoveEmptyEntries)
    End Function
End Module
