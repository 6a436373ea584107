' Generates G-code for a slot that follows a circular arc, and lets the user preview it or insert
' it into a CNC program. Each wired ValueChanged handler calls generePatternChange, which builds
' one closed contour as a template with [zprogress] and [zdep] placeholders. GenereAllPasseForLum
' then repeats that template once per depth pass, and the result lands in TextBody. IsLoad stays
' False until Load, so no code is generated while the designer is still setting control values.
' Button2 hands TextBody to a PartView preview, and BtnAddGcode inserts it into CNCFILE's program
' text and closes the form.
Imports System.Drawing.Drawing2D


Public Class SlottedHoleCircle

    Sub New()

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
    End Sub
    ''' <summary>
    ''' Keeps the file whose EOB ends each generated block and whose progaffich later receives the
    ''' code.
    ''' </summary>
    Sub New(ByVal fi As CncFile)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        Me.CNCFILE = fi
    End Sub

    Friend CNCFILE As CncFile
    ''' <summary>
    ''' Only one preview window is kept, because Button2 closes the previous one before opening
    ''' another.
    ''' </summary>
    Friend PartV As PartView
    Friend IsLoad As Boolean = False

    ''' <summary>
    ''' Builds one pass of the slot. Centre (posX, posY), centreline radius BigRayon, start angle
    ''' AngleFirst and sweep AngleEcart place the slot. Half of DiameterWidth is both the offset of
    ''' each side wall and the radius of the rounded ends.
    ''' </summary>
    Private Sub generePatternChange()
        If Not IsLoad Then
            Exit Sub
        End If
       
        radians = 3.141592653 / 180
        degrees = 180 / 3.141592653


        Dim lum As New CLumiere
        lum.AngleDep = AngleFirst.Value


        Dim posplotvIN As New PointF(posX.Value, posY.Value)
        ' point1 and point2 lie on the centreline circle at the start and end angles. The tool
        ' plunges at point1 and cuts along the centreline counter-clockwise to point2.
        Dim point1 As PointF = rotationpoint(posplotvIN, BigRayon.Value, AngleFirst.Value)
        lum.X1 = point1.X
        lum.Y1 = point1.Y


        lum.AngleEcart = AngleEcart.Value
        Dim nivlumfin As Single = lum.AngleDep + lum.AngleEcart

        posplotvIN = New PointF(posX.Value, posY.Value)
        Dim point2 As PointF = rotationpoint(posplotvIN, BigRayon.Value, nivlumfin)
        lum.X2 = point2.X
        lum.Y2 = point2.Y


        lum.RAYON = DiameterWidth.Value / 2

        Dim tx As String = ""
        Dim taille_reel As Single = DiameterWidth.Value / 2
        tx = "G0 X" & Fonctions.HelperToGCode(lum.X1) & " Y" & _
             Fonctions.HelperToGCode(lum.Y1) & CNCFILE.EOB & _
             WriteToolCall.Sl

        tx = tx & "G1 Z[zprogress]" & CNCFILE.EOB & WriteToolCall.Sl
        tx = tx & "G3 X" & Fonctions.HelperToGCode(lum.X2) & _
                  " Y" & Fonctions.HelperToGCode(lum.Y2) & _
                  " R" & Fonctions.HelperToGCode(Me.BigRayon.Value) & CNCFILE.EOB & WriteToolCall.Sl

        ' Offsetting point2 by half the width along the end angle gives point21 on the outer wall.
        ' It is reached with G41, so cutter compensation stays active for the whole contour.
        posplotvIN = New PointF(lum.X2, lum.Y2)
        Dim point21 As PointF = rotationpoint(posplotvIN, taille_reel, nivlumfin)
        tx = tx & "G1 G41 X" & Fonctions.HelperToGCode(point21.X) & _
                  " Y" & Fonctions.HelperToGCode(point21.Y) & _
                  CNCFILE.EOB & WriteToolCall.Sl

        posplotvIN = New PointF(lum.X2, lum.Y2)
        ' Adding 180 degrees flips the offset to the inner wall, so the G3 with a half-width
        ' radius cuts the rounded end cap. For example, BigRayon 20 and width 6 put the walls at
        ' radii 17 and 23.
        Dim point22 As PointF = rotationpoint(posplotvIN, taille_reel, nivlumfin + 180)
        tx = tx & "G3 X" & Fonctions.HelperToGCode(point22.X) & _
                  " Y" & Fonctions.HelperToGCode(point22.Y) & _
                  " R" & Fonctions.HelperToGCode(taille_reel) & _
                   CNCFILE.EOB & WriteToolCall.Sl

        posplotvIN = New PointF(lum.X1, lum.Y1)
        Dim point11 As PointF = rotationpoint(posplotvIN, taille_reel, AngleFirst.Value + 180)
        ' The inner wall runs clockwise back to the start angle with radius BigRayon minus half
        ' the width. Another half-width G3 then rounds the start end onto the outer wall.
        tx = tx & "G2 X" & Fonctions.HelperToGCode(point11.X) & _
                  " Y" & Fonctions.HelperToGCode(point11.Y) & _
                  " R" & Fonctions.HelperToGCode(BigRayon.Value - taille_reel) & _
                  CNCFILE.EOB & WriteToolCall.Sl

        posplotvIN = New PointF(lum.X1, lum.Y1)
        Dim point12 As PointF = rotationpoint(posplotvIN, taille_reel, AngleFirst.Value)
        tx = tx & "G3 X" & Fonctions.HelperToGCode(point12.X) & _
                  " Y" & Fonctions.HelperToGCode(point12.Y) & _
                  " R" & Fonctions.HelperToGCode(taille_reel) & _
                  CNCFILE.EOB & WriteToolCall.Sl

        ' The outer wall, with radius BigRayon plus half the width, closes the contour at point21.
        ' G40 then cancels compensation on the way back to point2, before the rapid retract to
        ' [zdep].
        tx = tx & "G3 X" & Fonctions.HelperToGCode(point21.X) & _
                " Y" & Fonctions.HelperToGCode(point21.Y) & _
                " R" & Fonctions.HelperToGCode(BigRayon.Value + taille_reel) & _
                CNCFILE.EOB & WriteToolCall.Sl

        tx = tx & "G1 G40 X" & Fonctions.HelperToGCode(lum.X2) & _
                  " Y" & Fonctions.HelperToGCode(lum.Y2) & _
                  CNCFILE.EOB & WriteToolCall.Sl


        tx = tx & "G0 Z[zdep]" & CNCFILE.EOB & WriteToolCall.Sl


        TextBody.Text = GenereAllPasseForLum(tx)

        Dim nombredelignes As Integer = 0
        ' If counting the lines fails, the label shows "0 lines" instead of stopping the update.
        Try
            nombredelignes = TextBody.Text.Split(vbCrLf).Length
            LbNbLines.Text = nombredelignes & " lines"
        Catch ex As Exception
            LbNbLines.Text = "0 lines"
        End Try

    End Sub


#Region "Valeurs change event"

    Private Sub AngleFirst_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngleFirst.ValueChanged
        generePatternChange()
    End Sub

    Private Sub AngleEcart_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AngleEcart.ValueChanged
        generePatternChange()
    End Sub

    Private Sub BigRayon_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BigRayon.ValueChanged
        generePatternChange()
    End Sub

    Private Sub posX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posX.ValueChanged
        generePatternChange()
    End Sub

    Private Sub posY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles posY.ValueChanged
        generePatternChange()
    End Sub

    Private Sub posX1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        generePatternChange()
    End Sub

    Private Sub DiameterWidth_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DiameterWidth.ValueChanged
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


    Private Sub posY1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        generePatternChange()
    End Sub


    Private Sub HoleNumber_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        generePatternChange()
    End Sub

#End Region

    ''' <summary>
    ''' IsLoad must be set before this call; otherwise generePatternChange returns at once and
    ''' TextBody stays empty.
    ''' </summary>
    Private Sub SlottedHoleCircle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        IsLoad = True
        generePatternChange()
        Traduction.traducAll(Me)
    End Sub


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click


        If Not PartV Is Nothing Then
            PartV.Close()
            PartV = Nothing
        End If
        PartV = New PartView(Me.CNCFILE, Me)
        PartV.toolmode = 1
        PartV.TextProg.Text = TextBody.Text
        PartV.Show()
    End Sub


    ''' <summary>
    ''' Copies the template once per depth, stepping down from depprof by Profpasses and clamping
    ''' the last pass to finprof. For example, depprof 0, finprof -5 and Profpasses 2 give passes at
    ''' -2, -4 and -5. If the first step already lands below finprof, a single pass is made at
    ''' finprof.
    ''' </summary>
    Private Function GenereAllPasseForLum(ByVal txt As String) As String
        Dim newtx As String = ""
        Dim progress_Prof As Single = depprof.Value
        Dim zfin As Single = finprof.Value

        progress_Prof = progress_Prof - Profpasses.Value
        If progress_Prof < zfin Then progress_Prof = zfin

        While progress_Prof >= zfin
            Dim txnew As String = txt.Replace("[zprogress]", Fonctions.HelperToGCode(progress_Prof))
            ' Every pass retracts to the starting depth depprof, not to the depth of the previous
            ' pass.
            txnew = txnew.Replace("[zdep]", Fonctions.HelperToGCode(depprof.Value))

            newtx = newtx & txnew

            ' Once clamped to zfin the depth stays there, so this equality test is what ends the
            ' loop.
            If progress_Prof = zfin Then Exit While
            progress_Prof = progress_Prof - Profpasses.Value

            If progress_Prof < zfin Then progress_Prof = zfin

        End While

        Return newtx
    End Function

    Private Sub BtnAddGcode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAddGcode.Click
        ' Replaces the current selection in the program's text, or inserts at the caret if nothing
        ' is selected.
        CNCFILE.progaffich.SelectedText = TextBody.Text
        CNCFILE.PrepareColor(True)

        

        Me.Close()
    End Sub
End Class
