''' <summary>
''' Builds G-code for milling a slot with rounded ends, cut in depth steps, from a start point, an
''' end point and a diameter, and shows it in TextBody. Every value or checkbox change calls
''' generePatternChange, which waits on IsLoad until the Load event. It then builds a CLumiere from
''' the fields and passes it to GenereAllPasseForLum, which loops over depths and calls
''' GenereTrajectForLum for the contour of each pass. The end point is either typed in or, when both
''' checkboxes are set, derived from a length and an angle. The text can be previewed in a PartView
''' or inserted into the CncFile's program, and that CncFile's EOB ends every block.
''' </summary>
Public Class SlottedHole
    Friend CNCFILE As CncFile
    Friend PartV As PartView
    Friend IsLoad As Boolean
    Public Sub New()
        ' IsLoad stays False until the Load event, so change events raised while
        ' InitializeComponent sets up the controls generate nothing.
        IsLoad = False
        ' Cet appel est requis par le concepteur.
        InitializeComponent()

    End Sub
    Public Sub New(ByVal fi As CncFile)
        IsLoad = False
        ' Cet appel est requis par le concepteur.
        InitializeComponent()
        ' The CncFile supplies the end-of-block text for every generated line and receives the
        ' result in BtnAddGcode_Click.
        CNCFILE = fi

    End Sub
    Private Sub generePatternChange()

        If Not IsLoad Then Exit Sub

        ' Degrees-to-radians factor; GenereTrajectForLum multiplies its 90 by it.
        radians = 0.017453292516666667
        degrees = 57.29577952383886
        Dim mylum As New CLumiere

        mylum.X1() = posX.Value
        mylum.Y1() = posY.Value
        ' Only when both boxes are checked does the end point come from the start point, Lenght
        ' and AngleFirst through rotationpoint; otherwise the typed posX1/posY1 are used as they
        ' are.
        If CheckLenght.Checked And CheckAngle.Checked Then
            Dim LUM As PointF = New PointF(mylum.X1, mylum.Y1)
            Dim LUM2 As PointF = rotationpoint(LUM, Lenght.Value, AngleFirst.Value)
            ' Writing posX1 and posY1 re-enters this method through their ValueChanged handlers. A
            ' result outside -200..200 is held at the field's limit, as a typed value would be.
            posX1.Value = Math.Max(posX1.Minimum, Math.Min(posX1.Maximum, CDec(LUM2.X)))
            posY1.Value = Math.Max(posY1.Minimum, Math.Min(posY1.Maximum, CDec(LUM2.Y)))
        End If
        ' Read back after the clamp above, so the slot ends exactly where the fields show.
        mylum.X2() = posX1.Value
        mylum.Y2() = posY1.Value
        mylum.RAYON = Diameter.Value / 2

        TextBody.Text = GenereAllPasseForLum(mylum)

        Dim nb As Integer = 0
        Try
            ' Counts the pieces split on carriage return, so a text that ends with one counts an
            ' extra empty piece.
            nb = TextBody.Text.Split(Chr(13)).Length
            LbNbLines.Text = nb & " lines"
        Catch ex As Exception
            LbNbLines.Text = "0 lines"
        End Try


    End Sub


    Private Sub AngleFirst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngleFirst.ValueChanged

        generePatternChange()

    End Sub

    Private Sub Lenght_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lenght.ValueChanged

        generePatternChange()
    End Sub

    Private Sub posX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posX.ValueChanged


        generePatternChange()
    End Sub

    Private Sub posY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posY.ValueChanged


        generePatternChange()
    End Sub

    Private Sub posX1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posX1.ValueChanged


        generePatternChange()
    End Sub

    Private Sub Diameter_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Diameter.ValueChanged

        generePatternChange()
    End Sub

    Private Sub depprof_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles depprof.ValueChanged
        generePatternChange()
    End Sub

    Private Sub finprof_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles finprof.ValueChanged
        generePatternChange()
    End Sub

    Private Sub Profpasses_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Profpasses.ValueChanged
        generePatternChange()
    End Sub

    Private Sub posY1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posY1.ValueChanged
        generePatternChange()
    End Sub

    Private Sub HoleNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        generePatternChange()

    End Sub

    Private Sub SlottedHole_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        IsLoad = True
        Me.generePatternChange()
        traducAll(Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Only one preview is kept: a previous PartView is closed before a new one opens with the
        ' current text.
        If PartV IsNot Nothing Then
            PartV.Close()
            PartV = Nothing
        End If
        PartV = New PartView(CNCFILE, Me)
        PartV.toolmode = 1
        PartV.TextProg.Text = Me.TextBody.Text
        PartV.Show()
    End Sub
    ''' <summary>
    ''' Z (depprof) is both the rapid height and the starting depth. The first cut is at depprof
    ''' minus Profpasses, and each later pass goes one Profpasses lower. Depths are clamped so the
    ''' last pass lands exactly on finprof. Example: depprof 0, finprof -5, Profpasses 2 gives
    ''' passes at -2, -4 and -5. If depprof minus Profpasses is already below finprof, the clamp
    ''' gives a single pass at finprof.
    ''' </summary>
    Private Function GenereAllPasseForLum(ByVal lum As CLumiere) As String
        Dim Gtxt As String = ""
        Dim Z As Single = Me.depprof.Value
        Dim progress_Prof As Single = Me.depprof.Value
        Dim profind As Single = Me.finprof.Value
        progress_Prof -= Me.Profpasses.Value

        If progress_Prof < profind Then progress_Prof = profind
        Do While progress_Prof >= profind
            ' Each pass rapids to Z with compensation off, rapids to the start centre, feeds down,
            ' cuts the contour and retracts to Z.
            Gtxt &= "G0 G40 Z" & Fonctions.HelperToGCode(Math.Round(Z, 2)) & CNCFILE.EOB & WriteToolCall.Sl
            Gtxt &= "G0 X" & Fonctions.HelperToGCode(Math.Round(lum._X1, 2)) & " Y" & Fonctions.HelperToGCode(Math.Round(lum._Y1, 2)) & CNCFILE.EOB & WriteToolCall.Sl
            Gtxt &= "G1 Z" & Fonctions.HelperToGCode(Math.Round(progress_Prof, 2)) & CNCFILE.EOB & WriteToolCall.Sl
            Gtxt &= GenereTrajectForLum(lum)
            Gtxt &= "G0 Z" & Fonctions.HelperToGCode(Math.Round(Z, 2)) & CNCFILE.EOB & WriteToolCall.Sl
            ' This equality check is what ends the loop; it works because the clamp below sets the
            ' depth to exactly finprof.
            If progress_Prof = profind Then Exit Do
            progress_Prof -= Me.Profpasses.Value
            If progress_Prof < profind Then progress_Prof = profind
        Loop
        Return Gtxt
    End Function
    Private Function GenereTrajectForLum(ByVal lum As CLumiere) As String
        Dim P1 As PointF
        Dim P2 As PointF
        Dim P3 As PointF
        Dim coefmulti As Integer
        Dim ANGLEReliant As Single
        Dim Textprog As String

        ' Used as a direction in radians by Cos and Sin below; the offset points lie 90 degrees
        ' either side of it, at distance RAYON from each centre.
        Dim angle As Single = distancerayon(lum._X2, lum._Y2, lum._X1, lum._Y1, 0)   'angle lumiere

        ' Contour coordinates are rounded to 3 decimals and the depth moves to 2, which also
        ' removes the tiny residue of Cos at 90 degrees; the R words are not rounded.
        coefmulti = 3
        ANGLEReliant = 90
        ANGLEReliant = ANGLEReliant * radians
        Textprog = ""

        ' From the start centre, the contour turns on left compensation (G41) onto P1 and arcs
        ' counter-clockwise half round the start centre to its opposite side. It runs straight to
        ' the same side of the end centre, arcs round the end centre, returns to P1 and cancels
        ' compensation at the start centre. Example with angle 0, start (0,0), end (10,0), R 2:
        ' (0,2), arc to (0,-2), line to (10,-2), arc to (10,2), line to (0,2).
        Textprog = "G1 G40 X" & Fonctions.HelperToGCode(Math.Round(lum._X1, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(lum._Y1, coefmulti)) & CNCFILE.EOB & WriteToolCall.Sl

        P1.X = lum._X1 + (lum._RAYON * Math.Cos(angle + ANGLEReliant))
        P1.Y = lum._Y1 + (lum._RAYON * Math.Sin(angle + ANGLEReliant))
        Textprog &= "G1 G41 X" & Fonctions.HelperToGCode(Math.Round(P1.X, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(P1.Y, coefmulti)) & CNCFILE.EOB & WriteToolCall.Sl
        P2.X = lum._X1 + (lum._RAYON * Math.Cos(angle - ANGLEReliant))
        P2.Y = lum._Y1 + (lum._RAYON * Math.Sin(angle - ANGLEReliant))
        Textprog &= "G3 X" & Fonctions.HelperToGCode(Math.Round(P2.X, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(P2.Y, coefmulti)) & " R" & Fonctions.HelperToGCode(lum._RAYON) & CNCFILE.EOB & WriteToolCall.Sl

        ' P2 is reused for the end-side point once its start-side value has been written out.
        P2.X = lum._X2 + (lum._RAYON * Math.Cos(angle - ANGLEReliant))
        P2.Y = lum._Y2 + (lum._RAYON * Math.Sin(angle - ANGLEReliant))
        Textprog &= "G1 X" & Fonctions.HelperToGCode(Math.Round(P2.X, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(P2.Y, coefmulti)) & CNCFILE.EOB & WriteToolCall.Sl

        P3.X = lum._X2 + (lum._RAYON * Math.Cos(angle + ANGLEReliant))
        P3.Y = lum._Y2 + (lum._RAYON * Math.Sin(angle + ANGLEReliant))
        Textprog &= "G3 X" & Fonctions.HelperToGCode(Math.Round(P3.X, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(P3.Y, coefmulti)) & " R" & Fonctions.HelperToGCode(lum._RAYON) & CNCFILE.EOB & WriteToolCall.Sl

        Textprog &= "G1 X" & Fonctions.HelperToGCode(Math.Round(P1.X, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(P1.Y, coefmulti)) & CNCFILE.EOB & WriteToolCall.Sl
        Textprog &= "G1 G40 X" & Fonctions.HelperToGCode(Math.Round(lum._X1, coefmulti)) & " Y" & Fonctions.HelperToGCode(Math.Round(lum._Y1, coefmulti)) & CNCFILE.EOB & WriteToolCall.Sl

        Return Textprog

    End Function
    Private Sub BtnAddGcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddGcode.Click

        ' Hands the generated program to progaffich through SelectedText; PrepareColor(True) then
        ' runs and the dialog closes.
        CNCFILE.progaffich.SelectedText = Me.TextBody.Text
        CNCFILE.PrepareColor(True)
        Me.Close()

    End Sub

    ''' <summary>
    ''' The two checkboxes are kept in the same state. Changing one sets the other, whose handler
    ''' then finds them equal and changes nothing, so the mutual calls stop after one level. Checked
    ''' means the end point is computed, so posX1/posY1 are disabled, and generePatternChange runs
    ''' once per handler.
    ''' </summary>
    Private Sub CheckAngle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckAngle.CheckedChanged
        AngleFirst.Enabled = CheckAngle.Checked
        If CheckAngle.Checked And Not CheckLenght.Checked Then
            CheckLenght.Checked = True
        End If
        If Not CheckAngle.Checked And CheckLenght.Checked Then
            CheckLenght.Checked = False
        End If

        If Not CheckAngle.Checked Then
            posX1.Enabled = True
            posY1.Enabled = True
        Else
            posX1.Enabled = False
            posY1.Enabled = False
        End If
        generePatternChange()
    End Sub

    ''' <summary>
    ''' Mirror of CheckAngle_CheckedChanged, enabling Lenght instead of AngleFirst.
    ''' </summary>
    Private Sub CheckLenght_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckLenght.CheckedChanged
        Lenght.Enabled = CheckLenght.Checked
        If CheckLenght.Checked And Not CheckAngle.Checked Then
            CheckAngle.Checked = True
        End If
        If Not CheckLenght.Checked And CheckAngle.Checked Then
            CheckAngle.Checked = False
        End If

        If Not CheckLenght.Checked Then
            posX1.Enabled = True
            posY1.Enabled = True
        Else
            posX1.Enabled = False
            posY1.Enabled = False
        End If
        generePatternChange()
    End Sub


End Class
