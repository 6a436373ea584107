''' <summary>
''' Builds a drilling canned cycle from numeric inputs and inserts it into a CNC program. Every
''' input change calls generepercagechange, which chooses G81, or G83 when pecking is checked,
''' formats the values for the file's dialect and writes the result to the header box. The preview
''' button opens a PartView on the body text. The add button inserts header, body and footer into
''' the file's program. CNCFILE comes from the constructor or falls back to the main window's active
''' file.
''' </summary>
Public Class Drill_Operation
    Inherits System.Windows.Forms.Form
    Friend CNCFILE As CncFile
    Friend PartV As PartView

    Sub New()
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
    End Sub

    Sub New(fi As CncFile)
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        CNCFILE = fi

    End Sub

    Private Sub InitialZ_ValueChanged(sender As Object, e As EventArgs) Handles InitialZ.ValueChanged
        generepercagechange()
    End Sub

    Private Sub CheckPeck_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPeck.CheckedChanged
        ' Peck depth only feeds the Q word of G83, so its input is enabled just when pecking is
        ' on; the header is rebuilt either way.
        If CheckPeck.Checked Then
            PeckZ.Enabled = True
        Else
            PeckZ.Enabled = False
        End If
        generepercagechange()
    End Sub

    Private Sub PlaneZ_ValueChanged(sender As Object, e As EventArgs) Handles PlaneZ.ValueChanged
        generepercagechange()
    End Sub

    Private Sub PeckZ_ValueChanged(sender As Object, e As EventArgs) Handles PeckZ.ValueChanged
        generepercagechange()
    End Sub

    Private Sub depthZ_ValueChanged(sender As Object, e As EventArgs) Handles depthZ.ValueChanged
        generepercagechange()
    End Sub
    Private Sub generepercagechange()
        If CNCFILE Is Nothing Then
            CNCFILE = GlobalVars.FMain.activeFile
            If CNCFILE Is Nothing Then
                Exit Sub
            End If
        End If
        Dim retour As String = ""
        Dim EOL As String = vbCrLf
        Dim dial As String = CNCFILE.ComboLangage.Text.ToLower()
        Dim G As String = "G81"
        If CheckPeck.Checked Then G = "G83"


        ' The dialect is found by substring in the lowercased language name: "fanuc" or "iso" puts
        ' the plane after R, and "num" puts it after ER. If both match, the num block runs second
        ' and overwrites. If none match, the header becomes empty.
        If (Not dial.IndexOf("fanuc") = -1) Or (Not dial.IndexOf("iso") = -1) Then
            retour = "G0 Z" & Fonctions.HelperToGCode(InitialZ) & CNCFILE.EOB & EOL
            retour &= G & " Z" & Fonctions.HelperToGCode(depthZ) & " R" & Fonctions.HelperToGCode(PlaneZ)
            If CheckPeck.Checked Then
                retour &= " Q" & Fonctions.HelperToGCode(PeckZ)
            End If
            retour &= CNCFILE.EOB & EOL
        End If
        If Not dial.IndexOf("num") = -1 Then
            retour = "G0 Z" & Fonctions.HelperToGCode(InitialZ) & CNCFILE.EOB & EOL
            retour &= G & " Z" & Fonctions.HelperToGCode(depthZ) & " ER" & Fonctions.HelperToGCode(PlaneZ)
            If CheckPeck.Checked Then
                retour &= " Q" & Fonctions.HelperToGCode(PeckZ)
            End If
            retour &= CNCFILE.EOB & EOL
        End If

        TextHeader.Text = retour

    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Only one preview is kept open; the old one is closed before a fresh one is built from
        ' the current body.
        If PartV IsNot Nothing Then
            PartV.Close()
            PartV = Nothing
        End If

        PartV = New PartView(CNCFILE, Me)

        PartV.toolmode = 0
        PartV.TextProg.Text = Me.TextBody.Text

        PartV.Show()
    End Sub

    Private Sub Drill_Operation_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Replaces the designer's "G80;" footer with this file's own end-of-block. Without a file,
        ' the main window's active file is taken, as in generepercagechange; with none, the
        ' designer's footer stays.
        If CNCFILE Is Nothing Then CNCFILE = GlobalVars.FMain.activeFile
        If CNCFILE IsNot Nothing Then Me.TextFooter.Text = "G80" & CNCFILE.EOB

        Traduction.traducAll(Me)

    End Sub

    Private Sub BtnAddGcode_Click(sender As Object, e As EventArgs) Handles BtnAddGcode.Click
        ' Whitespace-only body shows the label's message and inserts nothing.
        If Me.TextBody.Text.Trim = "" Then
            MsgBox(Me.LabelNoPoint.Text)
            Exit Sub
        End If

        ' Overwrites the current selection in the program text, or inserts at the caret, in
        ' header, body, footer order, then recolors the program.
        CNCFILE.progaffich.SelectedText = Me.TextHeader.Text & Me.TextBody.Text & Me.TextFooter.Text
        CNCFILE.PrepareColor(True)
        Me.Close()
    End Sub
End Class
