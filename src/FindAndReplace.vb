''' <summary>
''' Replaces every occurrence of the find text in the active file's progaffich text, then recolors
''' and closes. The constructor stores the given main form in GlobalVars.FMain, which the replace
''' step reads.
''' </summary>
Public Class FindAndReplace
    Sub New(f As Main)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        GlobalVars.FMain = f
    End Sub

    Private Sub BtnOk_Click(sender As Object, e As EventArgs) Handles BtnOk.Click


        ' Returning early here matters because String.Replace throws on an empty search string.
        If TextFind.Text = "" Then
            Return
        End If
        If GlobalVars.FMain.activeFile Is Nothing = False Then
            GlobalVars.FMain.activeFile.progaffich.Text = GlobalVars.FMain.activeFile.progaffich.Text.Replace(TextFind.Text, TextReplace.Text)
            GlobalVars.FMain.activeFile.PrepareColor(True)
            Me.Close()
        End If

    End Sub

    Private Sub FindAndReplace_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Traduction.traducAll(Me)
    End Sub
End Class
