Imports System.Globalization
Imports System.Threading

Public Class OperationsTests

    ''' <summary>
    ''' With the caret at the end, inserted code goes after the given text.
    ''' </summary>
    Private Function EditeurEnFin(ByVal texte As String) As CncFile
        Dim f As CncFile = Editeur(texte)
        f.progaffich.SelectionStart = f.progaffich.TextLength
        Return f
    End Function

    <Fact>
    Public Sub Drill_HeaderPointsAndFooterInsertedAtTheCaret()
        Dim f As CncFile = EditeurEnFin("G0 Z50" & vbLf)
        Dim d As New Drill_Operation(f)
        d.Show()
        ' Peck drilling from initial Z10 gives a G0 Z10 header and a G83 header with Q. The body
        ' follows, G80 closes the cycle, and all of it comes after the existing G0 Z50.
        d.InitialZ.Value = 10
        d.CheckPeck.Checked = True
        d.TextBody.Text = "X10 Y10;" & vbCrLf
        d.BtnAddGcode.PerformClick()
        Assert.Equal({"G0 Z50", "G0 Z10;", "G83 Z-1.5 R1 Q1;", "X10 Y10;", "G80;"}, Lignes(f.progaffich.Text))
    End Sub

    <Fact>
    Public Sub Drill_HeaderPerLanguageUnderFrench()
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Try
            Dim f As CncFile = Editeur("")
            Dim d As New Drill_Operation(f)
            d.Show()
            ' The culture changes after Show. Each assertion follows a new PlaneZ value, and a
            ' NumericUpDown raises ValueChanged only on a real change.
            Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
            d.PlaneZ.Value = 2.5D
            ' 2.5 is still written with a point under fr-FR.
            Assert.Equal({"G0 Z5;", "G81 Z-1.5 R2.5;"}, Lignes(d.TextHeader.Text))
            f.ComboLangage.SelectedIndex = 2
            d.PlaneZ.Value = 2
            ' Language index 2 writes the plane as ER, and index 3 leaves no header.
            Assert.Equal({"G0 Z5;", "G81 Z-1.5 ER2;"}, Lignes(d.TextHeader.Text))
            f.ComboLangage.SelectedIndex = 3
            d.PlaneZ.Value = 1
            Assert.Equal("", d.TextHeader.Text)
        Finally
            Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    <Fact>
    Public Sub BoltHolePattern_FourHolesAddedToTheEditor()
        Dim f As CncFile = EditeurEnFin("")
        Dim b As New BoltHolePattern(f)
        ' Values are set after Show because nothing is generated before Load; each changed value
        ' rebuilds the text.
        b.Show()
        b.posX.Value = 0
        b.posY.Value = 0
        b.Diameter.Value = 100
        b.HoleNumber.Value = 4
        b.AngleFirst.Value = 0
        Dim trous As String() = {"X50 Y0;", "X0 Y50;", "X-50 Y0;", "X0 Y-50;"}
        Assert.Equal(trous, Lignes(b.TextBody.Text))
        Assert.Equal("4 lines", b.LbNbLines.Text)
        ' The text goes in at the caret, and the dialog closes.
        b.BtnAddGcode.PerformClick()
        Assert.Equal(trous, Lignes(f.progaffich.Text))
    End Sub

    ''' <summary>
    ''' One pass around a slot with centres (10,10) and (100,10) and half-width 7.5: Y17.5 and Y2.5
    ''' are 10 ± 7.5.
    ''' </summary>
    Private ReadOnly contour As String() = {"G1 G40 X10 Y10;", "G1 G41 X10 Y17.5;", "G3 X10 Y2.5 R7.5;", "G1 X100 Y2.5;",
                                            "G3 X100 Y17.5 R7.5;", "G1 X10 Y17.5;", "G1 G40 X10 Y10;"}

    <Fact>
    Public Sub SlottedHole_ContourForEachDepthPass()
        Dim f As CncFile = EditeurEnFin("")
        Dim s As New SlottedHole(f)
        s.Show()
        s.finprof.Value = -1
        s.Profpasses.Value = 0.4D
        Dim l As String() = Lignes(s.TextBody.Text)
        ' Depth -1 in steps of 0.4 gives -0.4, -0.8 and then -1, so the last step is cut short at
        ' the final depth.
        Assert.Equal({"G1 Z-0.4;", "G1 Z-0.8;", "G1 Z-1;"}, l.Where(Function(x) x.StartsWith("G1 Z")))
        ' The first pass is two positioning blocks, the depth move, the seven contour blocks and
        ' the retract: eleven lines.
        Assert.Equal({"G0 G40 Z0;", "G0 X10 Y10;", "G1 Z-0.4;"}.Concat(contour).Concat({"G0 Z0;"}), l.Take(11))
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        s.Profpasses.Value = 0.5D
        Thread.CurrentThread.CurrentCulture = culture
        l = Lignes(s.TextBody.Text)
        ' Step 0.5 under fr-FR gives passes at -0.5 and -1, and the contour's R7.5 keeps its
        ' point.
        Assert.Equal({"G1 Z-0.5;", contour(2)}, {l(2), l(5)})
        s.Profpasses.Value = 0.4D
        s.BtnAddGcode.PerformClick()
        ' Thirty-three lines is three times the eleven of the first pass.
        Assert.Equal(33, Lignes(f.progaffich.Text).Length)
    End Sub

    <Fact>
    Public Sub SlottedHole_LengthAndAngleSetTheEnd()
        Dim s As New SlottedHole(Editeur(""))
        s.Show()
        s.CheckAngle.Checked = True
        ' Ticking the angle option also ticks the length option.
        Assert.True(s.CheckLenght.Checked)
        s.AngleFirst.Value = 90
        s.Lenght.Value = 40
        ' Angle 90 and length 40 from (10,10) end at (10,50); rounding absorbs the floating-point
        ' error of cos 90°.
        Assert.Equal(10D, Math.Round(s.posX1.Value, 2))
        Assert.Equal(50D, Math.Round(s.posY1.Value, 2))
        s.AngleFirst.Value = 0
        s.Lenght.Value = 200
        ' With angle 0 the end stays on Y10.
        Assert.Equal({200D, 10D}, {s.posX1.Value, Math.Round(s.posY1.Value, 2)})
    End Sub

    <Fact>
    Public Sub ArcSlottedHole_ContourForEachDepthPass()
        Dim f As CncFile = EditeurEnFin("")
        Dim s As New SlottedHoleCircle(f)
        s.Show()
        s.posX.Value = 0
        s.posY.Value = 0
        s.BigRayon.Value = 50
        s.AngleFirst.Value = 0
        s.AngleEcart.Value = 90
        s.DiameterWidth.Value = 10
        s.finprof.Value = -1
        s.Profpasses.Value = 0.5D
        Dim passe As Func(Of String, String()) = Function(z) {"G0 X50 Y0;", "G1 Z" & z & ";", "G3 X0 Y50 R50;", "G1 G41 X0 Y55;",
            "G3 X0 Y45 R5;", "G2 X45 Y0 R45;", "G3 X55 Y0 R5;", "G3 X0 Y55 R55;", "G1 G40 X0 Y50;", "G0 Z0;"}
        ' Radius 50 from 0° to 90° with width 10 gives an inner arc of R45, an outer arc of R55
        ' and end caps of R5, with one pass per depth, -0.5 and -1.
        Assert.Equal(passe("-0.5").Concat(passe("-1")), Lignes(s.TextBody.Text))
        Dim culture As CultureInfo = Thread.CurrentThread.CurrentCulture
        Thread.CurrentThread.CurrentCulture = New CultureInfo("fr-FR")
        s.BigRayon.Value = 50.5D
        Thread.CurrentThread.CurrentCulture = culture
        ' 50.5 set under fr-FR is written with a point.
        Assert.Equal("G3 X0 Y50.5 R50.5;", Lignes(s.TextBody.Text)(2))
        s.BtnAddGcode.PerformClick()
        ' Two passes of ten lines each.
        Assert.Equal(20, Lignes(f.progaffich.Text).Length)
    End Sub

    <Fact>
    Public Sub TargetXY_ClicksWriteG01BlocksAndValidInsertsThem()
        Dim m As Main = NouveauMain()
        m.activeFile.progaffich.Text = ""
        m.TargetXYToolStripMenuItem.PerformClick()
        Dim pv As PartView = m.PartV
        ' The clicks at (140,314) and (40,364) read as X100 Y50 and X0 Y0: one unit per pixel,
        ' with Y growing upwards from pixel row 364.
        Clic(pv.ecran, 140, 314)
        Clic(pv.ecran, 40, 364)
        Assert.Equal({"G01 X100 Y50;", "G01 X0 Y0;"}, Lignes(pv.TextProg.Text))
        ' the cursor rests near the right edge, then leaves the window: the view does not scroll
        Dim origine As Point = m.activeFile.originePart
        Dim privees As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        ' Reflection reaches the protected mouse handlers and the private Timer1_Tick; two ticks
        ' after the leave must leave originePart unchanged.
        GetType(Control).GetMethod("OnMouseMove", privees).Invoke(pv.ecran, {New MouseEventArgs(MouseButtons.None, 0, pv.ecran.Width - 5, 200, 0)})
        GetType(Control).GetMethod("OnMouseLeave", privees).Invoke(pv.ecran, {EventArgs.Empty})
        For tick As Integer = 1 To 2
            GetType(PartView).GetMethod("Timer1_Tick", privees).Invoke(pv, {Nothing, EventArgs.Empty})
        Next
        Assert.Equal(origine, m.activeFile.originePart)
        ' Valid copies the picked blocks into the editor.
        pv.BtnValid.PerformClick()
        Assert.Equal({"G01 X100 Y50;", "G01 X0 Y0;"}, Lignes(m.activeFile.progaffich.Text))
    End Sub

    <Fact>
    Public Sub PartView_ReadsModalPointsOutsideComments()
        Dim f As CncFile = Editeur("")
        ' Language index 3 writes picked points as L blocks.
        f.ComboLangage.SelectedIndex = 3
        Dim pv As New PartView(f)
        pv.toolmode = 1
        pv.Show()
        pv.TextProg.Text = "G0 X10 Y20" & vbCrLf & "G1 X30 (Y99)" & vbCrLf & "G2 Y5;" & vbCrLf & "M5" & vbCrLf & "L X12,5" & vbCrLf
        ' On the same scale, (50,354) is X10 Y10.
        Clic(pv.ecran, 50, 354)
        Assert.EndsWith("L X10 Y10;" & vbCrLf, pv.TextProg.Text)
        ' The bracketed Y99 and the M5 block add no point, and the comma in X12,5 is read as a
        ' decimal point.
        Assert.Equal({New PointF(10, 20), New PointF(30, 20), New PointF(30, 5), New PointF(12.5, 5), New PointF(10, 10)}, pv.selectedPoints.Take(5))
        ' The L block and the clicked point carry mode 2, the last G word seen.
        Assert.Equal({0, 1, 2, 2, 2}, pv.metas.Take(5))
        Assert.Equal(-0.01F, pv.selectedPoints(5).X)
    End Sub

    <Fact>
    Public Sub PartView_PicksDrillPoints()
        Dim f As CncFile = Editeur("")
        Dim d As New Drill_Operation(f)
        d.Show()
        d.Button2.PerformClick()
        Assert.Equal(0, d.PartV.toolmode)
        ' (65,339) is X25 Y25, 25 pixels right of and above (40,364).
        Clic(d.PartV.ecran, 65, 339)
        d.PartV.BtnValid.PerformClick()
        Assert.Equal({"X25 Y25;"}, Lignes(d.TextBody.Text))
    End Sub

End Class
