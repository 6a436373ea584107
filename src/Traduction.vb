' Translates the visible texts of controls with a dictionary loaded from a per-language text file
' of "key;translation" lines. ChargeDico must fill ParamTraduction first; until it does, every
' translation call returns without changing anything. traducAll visits a control, its direct
' children, menu items down to three levels, and the text controls directly inside a Panel,
' handing each one to tradControl. tradControl looks up the trimmed, lowercased text and keeps a
' trailing colon.
Imports System.IO

Module Traduction

    Public ParamTraduction As Hashtable

    Public Sub traducAll(ctl As Control)
        tradControl(ctl)  ' traduction du control lui-même

        If ParamTraduction Is Nothing Then Exit Sub

        ' traduction des sous-controls
        For Each ctlChild As Object In ctl.Controls
            Dim strType As String = ctlChild.GetType.ToString
            If strType = "System.Windows.Forms.MenuStrip" Then
                Dim mnu As MenuStrip = DirectCast(ctlChild, MenuStrip)
                ' parcourir tous les menus (même les sous-items)
                For Each it As ToolStripMenuItem In mnu.Items.OfType(Of ToolStripMenuItem)()
                    tradControl(it)

                    For Each it2 As ToolStripMenuItem In it.DropDownItems.OfType(Of ToolStripMenuItem)()
                        tradControl(it2)
                        For Each it3 As ToolStripMenuItem In it2.DropDownItems.OfType(Of ToolStripMenuItem)()
                            tradControl(it3)
                        Next
                    Next
                Next
            End If
            ' Only Panels are opened, and only one level deep, so text controls inside a GroupBox
            ' or a nested Panel stay untranslated.
            If isTextContainer(ctlChild) Then
                tradControl(ctlChild)
            ElseIf strType = "System.Windows.Forms.Panel" Then
                For Each xx As Object In ctlChild.Controls()
                    If isTextContainer(xx) Then tradControl(xx)
                Next
            End If
        Next

    End Sub

    Public Sub tradControl(obj As Object)
        If ParamTraduction Is Nothing Then Exit Sub

        Dim hasDeuxPoints As Boolean = False
        ' The call is late-bound, so any object passed here needs a Text property.
        Dim s As String = obj.text.Trim.ToLower
        ' For "Speed :", the key becomes "speed", and a translation "Vitesse" is written back as
        ' "Vitesse :".
        If s.IndexOf(":") <> -1 Then
            hasDeuxPoints = True
            s = s.Replace(":", "")
            s = s.Trim
        End If

        If ParamTraduction.ContainsKey(s) Then
            Dim valTrad As String = ParamTraduction(s).ToString
            ' A blank translation leaves the original text in place.
            If valTrad.Trim <> "" Then
                obj.text = valTrad
                If hasDeuxPoints = True Then obj.text = valTrad & " :"
            End If

        End If

    End Sub

    ''' <summary>
    ''' The type name is compared exactly, so classes derived from these controls are not treated as
    ''' text containers.
    ''' </summary>
    Public Function isTextContainer(ObjType As Object)
        Dim s1 As String = ObjType.GetType.ToString
        Dim result As Boolean = False

        If s1 = "System.Windows.Forms.Label" Then result = True
        If s1 = "System.Windows.Forms.RadioButton" Then result = True
        If s1 = "System.Windows.Forms.Button" Then result = True
        If s1 = "System.Windows.Forms.CheckBox" Then result = True
        Return result
    End Function

    Public Sub ChargeDico(lg As String)
        Dim Chaine As String
        Dim stags(), sline() As String
        Dim s1 As String
        Dim X As Integer

        ' "fr-FR" becomes "fr_FR", which is read from traductor\fr_FR.txt under the startup
        ' folder. If that file is missing, any dictionary already loaded stays in place.
        lg = lg.Replace("-", "_")
        If Not File.Exists(Application.StartupPath & "\traductor\" & lg & ".txt") Then Exit Sub
        ParamTraduction = New Hashtable

        If lg <> "" Then

            Chaine = WriteTxt.LireTexte(Application.StartupPath & "\traductor\" & lg & ".txt")

            ' Splitting on LF leaves a CR at the end of CRLF lines. That CR is removed from the
            ' value below, and trimming removes it from the key.
            stags = Chaine.Split(Chr(10))

            For X = 0 To stags.Length - 1

                If stags(X).IndexOf(";") = -1 Then Continue For

                ' Only the first two fields are used, so a translation that contains ";" is cut
                ' off at that point.
                sline = stags(X).Split(";")
                If sline(0) = "" Then Continue For

                s1 = sline(1)
                s1 = s1.Replace(vbLf, "")
                s1 = s1.Replace(vbCr, "")

                ' When a key appears more than once, the first line that has it is kept.
                If ParamTraduction.ContainsKey(sline(0).Trim.ToLower) Then
                Else
                    ParamTraduction.Add(sline(0).Trim.ToLower, s1)
                End If

            Next
        End If
    End Sub


End Module
