' Builds the tool-change lines for the language chosen in FileSource.ComboLangage and writes them
' into FileSource.progaffich.SelectedText, ending each line with FileSource.EOB and Sl.
Option Explicit On


Module WriteToolCall
    ''' <summary>
    ''' Line ending shared by the converter classes.
    ''' </summary>
    Public Sl As String = vbCrLf
    Public Sub GlobalWriteToolsCall(ByVal FileSource As CncFile, ByVal t As String, ByVal CommentText As String)
        Dim g As String = ""

        If CommentText.Trim() <> "" Then
            CommentText = " (" & CommentText.Trim() & ")"
        End If
        Select Case FileSource.ComboLangage.Text
            Case "G-CODE ISO"
                g = g & "M6 T" & t & CommentText & FileSource.EOB & Sl
                g = g & "M3 S1000" & FileSource.EOB & Sl
                ' G43 H with the tool number is added only when machine type index 0 is selected.
                If FileSource.ComboTypeMachine.SelectedIndex = 0 Then
                    g = g & "G43 H" & t & FileSource.EOB & Sl
                End If
            Case "FANUC G-CODE"
                g = g & "M6 T" & t & CommentText & FileSource.EOB & Sl
                g = g & "M3 S1000" & FileSource.EOB & Sl
            Case "NUM G-CODE"
                g = g & "M6 T" & t & " D" & t & " " & CommentText & FileSource.EOB & Sl
                g = g & "M3 S1000" & FileSource.EOB & Sl
            Case "HEIDENHAIN CODE"
                g = g & "TOOL CALL " & t & FileSource.EOB & Sl
        End Select
        FileSource.progaffich.SelectedText = g

    End Sub
End Module
