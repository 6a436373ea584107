''' <summary>
''' A dialog that turns a hole count, circle diameter, centre and first-hole angle into one G-code
''' move line per hole. Each input's ValueChanged handler rebuilds the text, but nothing is built
''' until the form's Load event has run. The result can be previewed in a PartView or written into
''' the CncFile's editor, after which the form closes.
''' </summary>
Public Class BoltHolePattern
    ''' <summary>
    ''' The file whose end-of-block string ends each generated line and whose editor receives the
    ''' result; only the constructor taking a CncFile sets it.
    ''' </summary>
    Friend CNCFILE As CncFile
    Friend PartV As PartView
    ''' <summary>
    ''' Stays False while InitializeComponent sets the inputs' starting values, so their
    ''' ValueChanged handlers return at once instead of generating early.
    ''' </summary>
    Friend IsLoad As Boolean
    Public Sub New()
        IsLoad = False
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub
    Public Sub New(ByVal fi As CncFile)
        IsLoad = False
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        CNCFILE = fi

    End Sub
    ''' <summary>
    ''' One line per hole, the holes evenly spaced on the circle from AngleFirst. Centre (0,0),
    ''' diameter 100 and 4 holes from 0 give X50 Y0, X0 Y50, X-50 Y0, X0 Y-50.
    ''' </summary>
    Private Sub generePatternChange()

        ' Nothing is generated until Load sets IsLoad.
        If Not IsLoad Then Exit Sub

        Dim centre As New PointF(posX.Value, posY.Value)
        Dim Gtxt As String = ""
        For i As Integer = 0 To HoleNumber.Value - 1
            ' Holes are spaced 360 / HoleNumber degrees apart: 6 holes from 15 sit at 15, 75, 135,
            ' 195, 255 and 315. With 0 holes the loop runs 0 To -1, so this division is never
            ' reached.
            Dim trou As PointF = rotationpoint(centre, Diameter.Value / 2, AngleFirst.Value + i * 360 / HoleNumber.Value)
            Gtxt &= "X" & Fonctions.HelperToGCode(trou.X) & " Y" & Fonctions.HelperToGCode(trou.Y) & CNCFILE.EOB & WriteToolCall.Sl
        Next
        TextBody.Text = Gtxt
        LbNbLines.Text = HoleNumber.Value & " lines"

    End Sub

    Private Sub AngleFirst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngleFirst.ValueChanged
        generePatternChange()
    End Sub

    Private Sub Diameter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diameter.ValueChanged
        generePatternChange()
    End Sub

    Private Sub posX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posX.ValueChanged
        generePatternChange()
    End Sub

    Private Sub posY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posY.ValueChanged
        generePatternChange()
    End Sub

    Private Sub HoleNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HoleNumber.ValueChanged
        generePatternChange()
    End Sub

    Private Sub BoltHolePattern_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        IsLoad = True
        Me.generePatternChange()
        traducAll(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Closes any earlier preview first, so this form keeps only one PartView open.
        If PartV IsNot Nothing Then
            PartV.Close()
            PartV = Nothing
        End If
        PartV = New PartView(CNCFILE, Me)
        PartV.toolmode = 0
        PartV.TextProg.Text = Me.TextBody.Text
        PartV.Show()
    End Sub

    Private Sub BtnAddGcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddGcode.Click
        ' The pattern replaces whatever is selected in the editor.
        CNCFILE.progaffich.SelectedText = Me.TextBody.Text
        CNCFILE.PrepareColor(True)
        Me.Close()
    End Sub

End Class
