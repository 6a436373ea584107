' Stand-in for SIMUL CNC, the simulator that Launch on SIMUL CNC starts with the saved program:
' it writes down the argument it was given, and the line count of that file when it can read
' it, in simul.log beside itself.
Module SimulCnc

    Sub Main(ByVal args() As String)
        Dim chemin As String = String.Join(" ", args)
        Dim ligne As String = Date.Now & " " & chemin
        Try
            ligne &= " : " & IO.File.ReadAllLines(chemin).Length & " lines"
        Catch ex As Exception
            ligne &= " : not readable"
        End Try
        ' CNC PAD starts it as "...\SIMUL CNC\SIMUL CNC.exe": its own folder is read with '/'
        Dim dossier As String = IO.Path.GetDirectoryName(Reflection.Assembly.GetExecutingAssembly().Location.Replace("\", "/"))
        IO.File.AppendAllText(IO.Path.Combine(dossier, "simul.log"), ligne & vbCrLf)
    End Sub

End Module
