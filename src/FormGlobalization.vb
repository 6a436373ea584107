''' <summary>
''' Lets the user pick the application language with radio buttons. On load, the button matching
''' WriteTxt.LangageApplication is checked. On OK, the chosen culture code is saved to loca.txt in
''' WriteTxt.UserFolder and the application restarts.
''' </summary>
Public Class FormGlobalization

    Public Sub New()
        MyBase.New
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub
    ''' <summary>
    ''' The fe argument is ignored, so this builds the form exactly like the parameterless
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal fe As Object)
        MyBase.New
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub

    Private Sub FormGlobalization_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only an exact match with one of the six codes checks a button; any other value leaves
        ' every button unchecked.
        If WriteTxt.LangageApplication = "en-US" Then
            R_en_US.Checked = True
        End If
        If WriteTxt.LangageApplication = "de-DE" Then
            R_de_DE.Checked = True
        End If
        If WriteTxt.LangageApplication = "fr-FR" Then
            R_fr_FR.Checked = True
        End If
        If WriteTxt.LangageApplication = "it-IT" Then
            R_it_IT.Checked = True
        End If
        If WriteTxt.LangageApplication = "pt-BR" Then
            R_pt_BR.Checked = True
        End If
        If WriteTxt.LangageApplication = "zh-CHS" Then
            R_zh_CHS.Checked = True
        End If
    End Sub

    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        'pt-BR 	Portuguese (Brazil)
        'zh-CHS 	Chinese (Simplified)
        'C'est ici qu'on choisi la langue
        Dim langue As String = "en-US"
        ' If no button is checked, the "en-US" default stays.
        If R_en_US.Checked = True Then langue = "en-US"
        If R_de_DE.Checked = True Then langue = "de-DE"
        If R_fr_FR.Checked = True Then langue = "fr-FR"
        If R_it_IT.Checked = True Then langue = "it-IT"
        If R_pt_BR.Checked = True Then langue = "pt-BR"
        If R_zh_CHS.Checked = True Then langue = "zh-CHS"
        WriteTxt.SauverTexte(WriteTxt.UserFolder + "\loca.txt", langue)
        Try
            ' The choice is saved before the restart; if the restart throws, the user is told to
            ' restart by hand.
            Application.Restart()
        Catch ex As System.Exception
            MsgBox("Restart program")
        End Try
    End Sub

End Class
