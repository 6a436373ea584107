''' <summary>
''' Lets the user build a point or line program by clicking on a zoomable, pannable canvas, then
''' hands the text back to the caller. Mouse moves turn the cursor into whole part units. Each click
''' appends a coordinate line to TextProg in G-code or Heidenhain form. A timer re-parses TextProg
''' into selectedPoints and metas on every tick so the paint handler can redraw them. Origin and
''' zoom live on the shared CncFile, so panning and zooming here change that object. toolmode
''' chooses between marking isolated points (0) and drawing connected moves (1).
''' </summary>
Public Class PartView

    ''' <summary>
    ''' Shared file object that supplies originePart and zoomPart for every screen and part
    ''' conversion, and receives the program when toolmode is 1.
    ''' </summary>
    Friend CncF As CncFile
    ''' <summary>
    ''' Each constructor sets CncF and at most one of these operation fields; the others stay
    ''' Nothing, and BtnValid_Click writes only to the ones that are not Nothing.
    ''' </summary>
    Friend CncDrill As Drill_Operation
    Friend CncBolt As BoltHolePattern
    Friend CncSlotted As SlottedHole
    Friend CncSlottedCircle As SlottedHoleCircle
    Friend activePoint As Point
    ''' <summary>
    ''' Cursor position in part units, rounded to whole units; paint uses it for the green crosshair
    ''' and clicks use it for the coordinates they write.
    ''' </summary>
    Friend realPoint As Point
    ''' <summary>
    ''' Raw cursor pixel position; X is set to -1 whenever the cursor is off the canvas, which the
    ''' timer treats as no edge scrolling.
    ''' </summary>
    Friend ecranPoint As Point
    ''' <summary>
    ''' Cursor pixel position from the previous timer tick, used to tell that the cursor has stayed
    ''' still.
    ''' </summary>
    Friend lastPoint As Point
    ''' <summary>
    ''' Parsed program points in part units; the first entry whose X is -0.01 ends the list, so the
    ''' 1001 slots hold at most 1000 points plus that end mark.
    ''' </summary>
    Friend selectedPoints(1000) As PointF
    ''' <summary>
    ''' G code in force for the point at the same index; in line mode a value above 1 draws the
    ''' segment red, otherwise blue.
    ''' </summary>
    Friend metas(1000) As Integer
    Friend nbPoint
    ''' <summary>
    ''' 0 marks isolated points, 1 draws connected moves; it changes the text written on click, the
    ''' paint style and what validation does.
    ''' </summary>
    Friend toolmode As Integer = 0
    Public Sub New(ByVal fi As CncFile)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        CncF = fi
        CncDrill = Nothing
    End Sub
    Public Sub New(ByVal fi As CncFile, ByVal fd As Drill_Operation)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        CncF = fi
        CncDrill = fd
    End Sub
    Public Sub New(ByVal fi As CncFile, ByVal fd As BoltHolePattern)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        CncF = fi
        CncBolt = fd

    End Sub
    Public Sub New(ByVal fi As CncFile, ByVal fd As SlottedHole)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        CncF = fi
        CncSlotted = fd
    End Sub
    Public Sub New(ByVal fi As CncFile, ByVal fd As SlottedHoleCircle)

        ' Cet appel est requis par le concepteur.
        InitializeComponent()

        ' Ajoutez une initialisation quelconque après l'appel InitializeComponent().
        CncF = fi
        CncSlottedCircle = fd
    End Sub

    Private Sub ecran_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ecran.MouseMove
        ' Screen to part conversion: subtract the origin, divide by zoom, and flip Y because
        ' screen Y grows downward. With origin (100, 300), zoom 2 and the cursor at (150, 240),
        ' the part point is X25 Y30.
        realPoint.X = Math.Round((e.X - CncF.originePart.X) / CncF.zoomPart)
        realPoint.Y = Math.Round((CncF.originePart.Y - e.Y) / CncF.zoomPart)
        ecranPoint.X = e.X
        ecranPoint.Y = e.Y
        Me.LabelXY.Text = "X" & CStr(realPoint.X) + " " + "Y" & CStr(realPoint.Y)
        ' Keeps focus on the canvas so wheel events reach ecran_MouseWheel.
        Me.ecran.Focus()
        activePoint.X = e.X
        activePoint.Y = e.Y
        ecran.Refresh()

    End Sub

    Private Sub ecran_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles ecran.Paint
        drawAxes(e.Graphics, New Point(CncF.originePart.X, CncF.originePart.Y), Color.Gray)
        ' Green crosshair converted back from the rounded part point, so it snaps to whole units
        ' instead of following the raw cursor; in the example above it lands at pixel (150, 240).
        drawAxes(e.Graphics, New Point(CncF.originePart.X + realPoint.X * CncF.zoomPart, CncF.originePart.Y - realPoint.Y * CncF.zoomPart), Color.Green)

        ' Origin marker image centred on the origin, using integer halving of its size.
        e.Graphics.DrawImage(p_origine.Image,
                             CncF.originePart.X - p_origine.Width \ 2,
                             CncF.originePart.Y - p_origine.Height \ 2,
                             p_origine.Width,
                             p_origine.Height)
        'draws box
        Dim myPen As System.Drawing.Pen
        myPen = New System.Drawing.Pen(System.Drawing.Color.Black)
        myPen.DashStyle = Drawing2D.DashStyle.Dot
        ' Dotted stock outline of largX by largY part units; screen Y points down, so the top is
        ' moved up by the height to make the box extend up and right from the origin. For largX 50
        ' at zoom 2 the box is 100 pixels wide.
        Dim rectangle As Rectangle = New Rectangle(CncF.originePart.X, CncF.originePart.Y, 0, 0)
        rectangle.Width = CInt(largX.Value * CncF.zoomPart)
        rectangle.Height = CInt(largY.Value * CncF.zoomPart)
        rectangle.Y = rectangle.Y - rectangle.Height

        e.Graphics.DrawRectangle(myPen, rectangle)
        myPen.Dispose()
        ' An end mark in slot 0 means the list is empty and no points are drawn.
        If Not selectedPoints(0).X = -0.01F Then
            If toolmode = 0 Then
                Dim i As Integer

                ' Walks until the end mark; the i > 1000 guard stops at the array bound if no mark
                ' is found.
                While Not selectedPoints(i).X = -0.01F

                    drawPoint(e.Graphics, selectedPoints(i), Color.Red)
                    i += 1
                    If i > 1000 Then Exit While
                End While

            End If
            If toolmode = 1 Then
                'test si 1er point existe
                If Not selectedPoints(0).X = -0.01F Then
                    ' In line mode the first point gets a circle so a lone starting point is still
                    ' visible.
                    drawPoint(e.Graphics, selectedPoints(0), Color.Red)

                End If

                Dim i As Integer
                Dim lastp As PointF
                While Not selectedPoints(i).X = -0.01F
                    ' Each segment joins a point to its predecessor, so the first point draws no
                    ' line; the colour comes from the G code stored for the segment's end point.
                    If Not i = 0 Then
                        If metas(i) > 1 Then
                            drawLine(e.Graphics, selectedPoints(i), lastp, Color.Red)
                        Else
                            drawLine(e.Graphics, selectedPoints(i), lastp, Color.Blue)
                        End If
                    End If

                    lastp = selectedPoints(i)
                    i += 1
                    If i > 1000 Then Exit While

                End While
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a full-height vertical and a full-width horizontal line through p, in pixel
    ''' coordinates.
    ''' </summary>
    Private Sub drawAxes(ByVal g As Graphics, ByVal p As PointF, ByVal col As Color)
        Dim mypen As New Pen(col)
        g.DrawLine(mypen, p.X, 0, p.X, ecran.Height)
        g.DrawLine(mypen, 0, p.Y, ecran.Width, p.Y)
        mypen.Dispose()
    End Sub

    ''' <summary>
    ''' Converts a part point to pixels with the same origin, zoom and Y flip as the mouse handler,
    ''' then draws a circle of 10 pixel diameter centred on it.
    ''' </summary>
    Private Sub drawPoint(ByVal g As Graphics, ByVal p As PointF, ByVal col As Color)
        Dim mypen As New Pen(col)
        Dim rpoint As Point
        rpoint = New Point(CncF.originePart.X + p.X * CncF.zoomPart, CncF.originePart.Y - p.Y * CncF.zoomPart)

        g.DrawEllipse(mypen, rpoint.X - 5, rpoint.Y - 5, 10, 10)
        mypen.Dispose()


    End Sub
    ''' <summary>
    ''' Draws a 2 pixel, round-capped segment between two part points after converting both to
    ''' pixels.
    ''' </summary>
    Private Sub drawLine(ByVal g As Graphics, ByVal p As PointF, ByVal p1 As PointF, ByVal col As Color)
        Dim mypen As New Pen(col, 2)
        mypen.EndCap = Drawing2D.LineCap.Round
        mypen.StartCap = Drawing2D.LineCap.Round
        Dim rpoint, rpoint1 As Point
        rpoint = New Point(CncF.originePart.X + p.X * CncF.zoomPart, CncF.originePart.Y - p.Y * CncF.zoomPart)
        rpoint1 = New Point(CncF.originePart.X + p1.X * CncF.zoomPart, CncF.originePart.Y - p1.Y * CncF.zoomPart)

        g.DrawLine(mypen, rpoint.X, rpoint.Y, rpoint1.X, rpoint1.Y)
        mypen.Dispose()
    End Sub

    ''' <summary>
    ''' Re-parses TextProg on every tick so hand edits show up, then pans when the cursor rests near
    ''' a canvas edge.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        placePoints()

        ' Pans only if the cursor sat still since the last tick and is over the canvas (X > 0);
        ' any movement just records the new position for the next tick.
        If ecranPoint.X = lastPoint.X And ecranPoint.Y = lastPoint.Y And ecranPoint.X > 0 Then
            Const DELTA As Integer = 20
            'vertical axes
            If ecranPoint.Y > ecran.Height - DELTA Then
                ' Within 20 pixels of an edge the origin shifts 10 pixels per tick. On a 400 pixel
                ' tall canvas with the cursor resting at Y 390, the origin moves up 10 pixels each
                ' tick.
                CncF.originePart.Y -= 10

            End If
            If ecranPoint.Y < DELTA Then
                CncF.originePart.Y += 10
            End If

            'horizontal axes 

            If ecranPoint.X > ecran.Width - DELTA Then
                CncF.originePart.X -= 10
            End If
            If ecranPoint.X < DELTA Then
                CncF.originePart.X += 10
            End If

        Else
            lastPoint.X = ecranPoint.X
            lastPoint.Y = ecranPoint.Y
        End If

        ecran.Refresh()
    End Sub

    Private Sub placePoints()
        ' Rebuilds selectedPoints and metas from the text box, then repaints.
        RangeProg(TextProg.Text)

        ecran.Refresh()
    End Sub

    Private Sub largX_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles largX.ValueChanged
        ecran.Refresh()

    End Sub

    Private Sub largY_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles largY.ValueChanged
        ecran.Refresh()

    End Sub

    Private Sub ecran_MouseLeave(sender As Object, e As System.EventArgs) Handles ecran.MouseLeave
        activePoint.X = -2
        activePoint.Y = -2
        ' As over the form or the text box, X at -1 stops edge scrolling once the cursor is gone.
        ecranPoint.X = -1
        ecran.Refresh()
    End Sub

    Private Sub ecran_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ecran.MouseWheel
        Try
            If e.Delta > 0 Then

                ' Each wheel event changes zoom by 2 percent, so 2 becomes 2.04 or 1.96; this
                ' handler does not repaint, so the change appears on the next timer tick.
                CncF.zoomPart *= 1.02

            End If
            If e.Delta < 0 Then

                CncF.zoomPart *= 0.98
            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub PartView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        videPoints()
        ' Puts the end mark in slot 0 so the first paint draws no points before the timer parses
        ' the text.
        selectedPoints(0).X = -0.01
        selectedPoints(0).Y = -0.01
        ' Places TextBox1 above the visible area of the form.
        TextBox1.Top = -100
        traducAll(Me)
    End Sub

    Private Sub PartView_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ecranPoint.X = -1
    End Sub

    Private Sub PartView_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        Try
            If e.Delta > 0 Then

                CncF.zoomPart *= 1.02

            End If
            If e.Delta < 0 Then

                CncF.zoomPart *= 0.98
            End If

        Catch ex As Exception

        End Try
        ecran.Refresh()
    End Sub

    ''' <summary>
    ''' Marks slots 0 to 999 as empty; slot 1000 is written only by RangeProg's end mark.
    ''' </summary>
    Private Sub videPoints()
        For i As Integer = 0 To 999
            selectedPoints(i).X = -0.01
            selectedPoints(i).Y = -0.01
        Next
    End Sub
    Private Sub RangeProg(ByVal ProgText As String)
        Dim i As Integer
        Dim mt As Integer
        videPoints()
        ' An empty program leaves the cleared list, so nothing is drawn.
        If ProgText.Trim = "" Then
        Else
            Dim UneLigne() As String = ProgText.Split(vbLf)
            Dim Xvalue, Yvalue As Single
            Dim prog As String
            ' X, Y and the G code carry over between lines, so a line giving one axis or no G
            ' keeps the earlier values.
            Xvalue = 0
            Yvalue = 0
            Dim cod As Integer = 0
            For i = 0 To UneLigne.Length - 1
                ' Skips blank lines and stops storing after 1000 points so the end mark still
                ' fits.
                If Not UneLigne(i).Trim = "" And mt < 1000 Then

                    prog = UneLigne(i)
                    prog = prog.Replace(";", "")
                    prog = NettoyeLigne(prog)
                    prog = prog.ToUpper

                    If Not prog.Trim = "" Then

                        If Not prog.IndexOf("X") = -1 Then
                            Xvalue = TrouvevalLigne("X", prog)
                        End If
                        If Not prog.IndexOf("Y") = -1 Then
                            Yvalue = TrouvevalLigne("Y", prog)
                        End If
                        If Not prog.IndexOf("G") = -1 Then
                            cod = TrouvevalLigne("G", prog)
                        End If
                        ' Only lines with an X or Y become points; a line with just a G word
                        ' changes the code for later points. For example, G01 X10 Y5 followed by
                        ' Y8 gives (10, 5) and (10, 8), both carrying the code read from G01.
                        If Not prog.IndexOf("X") = -1 Or Not prog.IndexOf("Y") = -1 Then
                            selectedPoints(mt).X = Xvalue
                            selectedPoints(mt).Y = Yvalue
                            metas(mt) = cod
                            mt = mt + 1
                        End If

                    End If

                End If
            Next
            ' Ends the list right after the last stored point.
            selectedPoints(mt).X = -0.01
            selectedPoints(mt).Y = -0.01

        End If

    End Sub

    Private Sub ecran_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ecran.MouseDown
        If toolmode = 0 Then
            ' Heidenhain syntax is used when the language selector text contains HEIDENHAIN in any
            ' case; otherwise the G-code form is written.
            If CncF.ComboLangage.Text.ToUpper.IndexOf("HEIDENHAIN") <> -1 Then
                'X44 Y-42,3 M5
                TextProg.Text = TextProg.Text + "X" + HelperToHEIDENHAIN(realPoint.X) + " Y" + HelperToHEIDENHAIN(realPoint.Y) + CncF.EOB + WriteToolCall.Sl
            Else
                TextProg.Text = TextProg.Text + "X" + HelperToGCode(realPoint.X) + " Y" + HelperToGCode(realPoint.Y) + CncF.EOB + WriteToolCall.Sl
            End If
        End If
        If toolmode = 1 Then
            If CncF.ComboLangage.Text.ToUpper.IndexOf("HEIDENHAIN") <> -1 Then

                ' Line mode prefixes a linear move word. G-code lines get G01, but Heidenhain L
                ' lines carry no G, so their colour follows the last G code in the text.
                TextProg.Text = TextProg.Text + "L X" + HelperToHEIDENHAIN(realPoint.X) + " Y" + HelperToHEIDENHAIN(realPoint.Y) + CncF.EOB + WriteToolCall.Sl
            Else

                TextProg.Text = TextProg.Text + "G01 X" + HelperToGCode(realPoint.X) + " Y" + HelperToGCode(realPoint.Y) + CncF.EOB + WriteToolCall.Sl
            End If
        End If
        ' Re-parses at once so the new point appears without waiting for the timer.
        placePoints()
    End Sub

    Private Sub BtnValid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnValid.Click
        ' Point mode hands the text to whichever operation the constructor received.
        If toolmode = 0 Then
            If CncDrill IsNot Nothing Then
                CncDrill.TextBody.Text = TextProg.Text
            End If
            If CncBolt IsNot Nothing Then
                CncBolt.TextBody.Text = TextProg.Text
            End If
            If CncSlotted IsNot Nothing Then
                CncSlotted.TextBody.Text = TextProg.Text
            End If
            If CncSlottedCircle IsNot Nothing Then
                CncSlottedCircle.TextBody.Text = TextProg.Text
            End If

        End If
        If toolmode = 1 Then
            ' Line mode refuses an empty program and shows the message held in LabelNoCode.
            If TextProg.Text.Trim = "" Then
                MsgBox(LabelNoCode.Text)
                Exit Sub
            End If

            ' Replaces the current selection in the main program editor with the new text, then
            ' calls PrepareColor(True) on the file.
            CncF.progaffich.SelectedText = TextProg.Text
            CncF.PrepareColor(True)
            Me.Close()
        End If
        ' Closes the form in both modes.
        Me.Close()
    End Sub

    Private Sub TextProg_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextProg.MouseMove
        ecranPoint.X = -1
    End Sub

    Private Sub ecran_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ecran.Click

    End Sub
End Class
