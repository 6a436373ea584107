''' <summary>
''' Loads the page at URLFILE into the embedded browser when the form loads. A timer then copies the
''' decoded text of any non-blank textarea with id "code" from the fully loaded page into TextBody.
''' The add button inserts that text at the selection of CncFileF's progaffich, recolors it and
''' closes the form. URLFILE must be set before load and CncFileF before the add button is clicked.
''' </summary>
Public Class CustomScripts

    Friend CncFileF As CncFile
    Friend URLFILE As String


    Private Sub CustomScripts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowserConnexion.Navigate(New Uri(URLFILE))
    End Sub


    Private Sub TimerControl_Tick(sender As Object, e As EventArgs) Handles TimerControl.Tick
        Dim oInputElement As HtmlElement
        Dim doc As HtmlDocument

        ' Until loading completes the tick does nothing; afterwards each tick re-reads the page,
        ' so later edits there reach TextBody.
        If WebBrowserConnexion.ReadyState = WebBrowserReadyState.Complete Then
            doc = WebBrowserConnexion.Document
            Dim Code As String = ""
            For Each oInputElement In doc.GetElementsByTagName("textarea") ' je parcour chaque ligne de la collections
                Dim id As String = oInputElement.GetAttribute("id")

                If Not oInputElement.InnerText Is Nothing Then 'si l'element n'est pas null
                    If oInputElement.InnerText.Trim() <> "" Then
                        If id = "code" Then
                            ' InnerHtml keeps entities encoded, so they are decoded. The last
                            ' matching textarea wins.
                            Code = System.Net.WebUtility.HtmlDecode(oInputElement.InnerHtml)
                            ' Assigning only on change avoids rewriting TextBody on every tick
                            ' when the page text is unchanged.
                            If Code <> TextBody.Text Then
                                TextBody.Text = Code
                            End If
                        End If


                    End If
                End If

            Next
        End If


    End Sub

    Private Sub BtnAddGcode_Click(sender As Object, e As EventArgs) Handles BtnAddGcode.Click
        ' Whitespace-only text counts as empty: the LabelNoPoint text is shown and the form stays
        ' open.
        If TextBody.Text.Trim = "" Then
            MsgBox(LabelNoPoint.Text)
            Exit Sub
        End If

        CncFileF.progaffich.SelectedText = TextBody.Text
        CncFileF.PrepareColor(True)
        Me.Close()
    End Sub

    Private Sub LinkLabelExtensions_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabelExtensions.LinkClicked

        GlobalVars.FMain.extend()
    End Sub
End Class
