''' <summary>
''' Plane geometry helpers in radians and Single precision: vector angles, lines as y = a·x + b,
''' their intersection and parallelism, triangle angles and point rotation. agl2L is the shared
''' core, and distancerayon, rotationpoint and renvoieangle3point derive polar angles through it.
''' TROUVEAB supplies the slope and intercept that droitesparralèle compares. Many parameters are
''' ByRef and some routines overwrite them, so callers' variables can change.
''' </summary>
Module Modulefonction1
    ''' <summary>
    ''' radians holds the degree-to-radian factor from the start; agl2L assigns it again, with
    ''' degrées.
    ''' </summary>
    Public radians As Double = 0.017453292516666667
    Public degrees As Double
    Public degrées As Double


    Public Function distancepyta(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single) As Single
        Dim x3 As Single
        Dim y3 As Single
        x3 = (x1 - x2) * (x1 - x2)
        y3 = (y1 - y2) * (y1 - y2)
        Return Math.Sqrt(x3 + y3)
    End Function

    ''' <summary>
    ''' Returns the direction of (longX, longY) in [0, 2π) by adding an offset to Atan for each
    ''' quadrant. For example, (-1,1) gives -45°+180° = 135°, and (1,-1) gives -45°+360° = 315°. The
    ''' zero vector returns 0. With no As clause, the result is an Object that callers convert.
    ''' </summary>
    Public Function agl2L(ByRef longX As Single, ByRef longY As Single)

        radians = 0.017453292516666667
        degrées = 57.29577952383886

        If longX < 0 And longY > 0 Then
            Return 90 * radians + Math.Atan(longY / longX) + 90 * radians

        ElseIf longX > 0 And longY > 0 Then
            Return Math.Atan(longY / longX)

        ElseIf longX > 0 And longY < 0 Then
            Return Math.Atan(longY / longX) + 360 * radians

        ElseIf longX < 0 And longY < 0 Then
            Return Math.Atan(longY / longX) + 180 * radians

        ElseIf longX = 0 And longY > 0 Then
            Return 90 * radians

        ElseIf longX = 0 And longY < 0 Then
            Return 270 * radians

        ElseIf longX > 0 And longY = 0 Then
            Return (0)
        ElseIf longX < 0 And longY = 0 Then
            Return (180 * radians)
        End If

        Return (0)
    End Function
    ''' <summary>
    ''' Fits y = a·x + b through two points. AB = 2 returns b = (y1·x2 − y2·x1)/(x2 − x1); any other
    ''' AB returns a = (y1 − b)/x1. Zero coordinates first become 0.001, in the caller's variables
    ''' too, because they are ByRef. Example: (1,3) and (2,5) give b = 1 and a = 2.
    ''' </summary>
    Public Function TROUVEAB(ByRef DX1 As Single, ByRef DY1 As Single, ByRef DX2 As Single, ByRef DY2 As Single, ByRef AB As Byte)

        Dim C As Double

        If DX1 = 0 Then DX1 = 0.001
        If DY1 = 0 Then DY1 = 0.001
        If DX2 = 0 Then DX2 = 0.001
        If DY2 = 0 Then DY2 = 0.001

        If AB = 2 Then
            Return (DY1 * DX2 + DY2 * DX1 * -1) / (DX2 - DX1)
        Else

            C = (DY1 * DX2 + DY2 * DX1 * -1) / (DX2 - DX1)
            Return (DY1 - C) / DX1
        End If


    End Function
    ''' <summary>
    ''' Intersects y = a1·x + b1 with y = a2·x + b2. XY = 2 returns x = −(b1 − b2)/(a1 − a2);
    ''' otherwise it returns y = a2·x + b2. Example: 2x+1 and −x+4 give x = 1, y = 3.
    ''' </summary>
    Public Function TROUVECOORXYINTER(ByRef a1 As Single, ByRef b1 As Single, ByRef a2 As Single, ByRef b2 As Single, ByRef XY As Byte)
        On Error Resume Next
        Dim A As Single
        If XY = 2 Then

            TROUVECOORXYINTER = (b1 + b2 * -1) / (a1 + a2 * -1) * -1
        Else
            A = (b1 + b2 * -1) / (a1 + a2 * -1) * -1
            TROUVECOORXYINTER = a2 * A + b2

        End If

    End Function
    ''' <summary>
    ''' Returns the angle of the vector from (x2,y2) to (x1,y1), not a length, with 0 reported as
    ''' 2π. When g = 1 and the points match to two decimals, it returns −9, the marker that
    ''' anglecompris skips.
    ''' </summary>
    Public Function distancerayon(ByRef x1 As Single, ByRef y1 As Single, ByRef x2 As Single, ByRef y2 As Single, ByRef g As Short) As Single
        Dim longx, longy As Single
        Dim l As Single

        If Math.Round(x1, 2) = Math.Round(x2, 2) And Math.Round(y1, 2) = Math.Round(y2, 2) And g = 1 Then Return -9
        longx = x1 - x2
        longy = y1 - y2

        l = agl2L(longx, longy)
        If l = 0 Then l = 360 * radians
        Return l

    End Function
    ''' <summary>
    ''' Subtracts one full turn only once.
    ''' </summary>
    Public Function NoAn(ByRef anglecourant As Single) As Single
        If anglecourant > 360 * radians Then
            Return (anglecourant - 360 * radians)
        Else
            Return (anglecourant)
        End If

    End Function
    ''' <summary>
    ''' Returns whichever of A1 and A2 lies nearer anglecourant around the circle, folding any gap
    ''' above π into 2π minus that gap. Ties return A1. Example: current 10°, A1 350° and A2 40°
    ''' give gaps of 20° and 30°, so A1 wins.
    ''' </summary>
    Public Function anglecompris(ByRef anglecourant As Single, ByRef A1 As Single, ByRef A2 As Single) As Single
        Dim angdif As Single
        Dim angdif2 As Single
        If A1 = -9 Then Return A2
        If A2 = -9 Then Return A1
        angdif = anglecourant - A1
        If angdif < 0 Then angdif = angdif * -1
        If angdif > 180 * radians Then angdif = (360 * radians) - angdif
        angdif2 = anglecourant - A2
        If angdif2 < 0 Then angdif2 = angdif2 * -1
        If angdif2 > 180 * radians Then angdif2 = (360 * radians) - angdif2
        If angdif2 < angdif Then Return (A2) Else Return (A1)
    End Function
    ''' <summary>
    ''' The first digit is "1" if A1 exceeds anglecourant, else "2", and the second is "3" or "4"
    ''' for A2 in the same way. l and k follow. Example: A1 above, A2 not, l = 2 and k = 0 give
    ''' "1420".
    ''' </summary>
    Public Function codeangle(ByRef anglecourant As Single, ByRef A1 As Single, ByRef A2 As Single, ByRef l As Short, ByRef k As Short) As String
        Dim ch, ch2, ch4 As String
        ch = CStr(l)
        If A1 > anglecourant Then ch2 = "1" Else ch2 = "2"
        If A2 > anglecourant Then ch2 = ch2 & "3" Else ch2 = ch2 & "4"


        ch4 = ch2 & ch
        ch = CStr(k)

        ch4 = ch4 & ch

        Return (ch4)
    End Function
    ''' <summary>
    ''' Returns 1 for parallel lines and 0 otherwise. Coordinates are rounded to 3 decimals in
    ''' place, and TROUVEAB may turn zeros into 0.001, so the caller's values change. Vertical and
    ''' horizontal pairs are settled first; other pairs compare slopes rounded to 2 decimals.
    ''' </summary>
    Public Function droitesparralèle(ByRef cX1 As Single, ByRef cy1 As Single, ByRef CX2 As Single, ByRef CY2 As Single, ByRef CX3 As Single, ByRef CY3 As Single, ByRef CX4 As Single, ByRef CY4 As Single) As Short
        Dim droit1, droit2 As Double
        Dim droit3, droit4 As Double
        Dim erreur As Short = 0

        cX1 = Math.Round(cX1, 3)
        CX2 = Math.Round(CX2, 3)
        cy1 = Math.Round(cy1, 3)
        CY2 = Math.Round(CY2, 3)
        CX3 = Math.Round(CX3, 3)
        CX4 = Math.Round(CX4, 3)
        CY3 = Math.Round(CY3, 3)
        CY4 = Math.Round(CY4, 3)

        If cX1 = CX2 Then If CY3 = CY4 Then Return (0)
        If CX3 = CX4 Then If cy1 = CY2 Then Return (0)
        If cX1 = CX2 Then If CX3 = CX4 Then Return (1)
        If cy1 = CY2 Then If CY3 = CY4 Then Return (1)

        If erreur = 0 Then
            droit1 = TROUVEAB(cX1, cy1, CX2, CY2, 1)
            droit2 = TROUVEAB(cX1, cy1, CX2, CY2, 2)
            droit3 = TROUVEAB(CX3, CY3, CX4, CY4, 1)
            droit4 = TROUVEAB(CX3, CY3, CX4, CY4, 2)

            If Math.Round(droit1, 2) = Math.Round(droit3, 2) Then Return (1) Else Return (0)

        Else
            Return (0)
        End If

    End Function

    ''' <summary>
    ''' Returns the angle between sides l1 and l3, opposite l2, in [0, π]. The law of cosines gives
    ''' cos; cost·l1 is l1 projected onto l3, and the square root is the height.
    ''' Atan(height/projection) gives the angle, plus π when negative. Example: 3, 4, 5 gives a
    ''' projection of 1.8 and a height of 2.4, about 53.13°.
    ''' </summary>
    Public Function cercle2angle(ByRef l1 As Single, ByRef l2 As Single, ByRef l3 As Single) As Single
        Dim angle1 As Double
        Dim cost As Double
        Dim l1x2 As Double
        cost = (l1 * l1 + l3 * l3 - l2 * l2) / (2 * l1 * l3)
        l1x2 = (l1 * l1)
        cost = cost * l1

        l1x2 = l1x2 - (cost * cost)
        l1x2 = Math.Sqrt(l1x2)

        angle1 = Math.Atan(l1x2 / cost)
        If angle1 < 0 Then angle1 = 180 * radians + angle1
        Return (angle1)
    End Function

    ''' <summary>
    ''' This Integer overload takes degrees and subtracts them, so centre (0,0), p2 (1,0) and 90
    ''' give (0,−1). The Single overload adds radians instead, and the argument's declared type
    ''' decides which overload runs.
    ''' </summary>
    Public Function rotationpoint(ByRef pcentre As PointF, ByRef p2 As PointF, ByRef angle As Integer) As PointF

        Dim pdeb As New PointF
        Dim anglerotation As Single
        Dim dx As Single
        Dim dy As Single
        Dim longueur As Single

        dx = p2.X - pcentre.X
        dy = p2.Y - pcentre.Y
        anglerotation = CSng(agl2L(dx, dy))
        anglerotation = CSng(anglerotation + (angle * -1) * radians)
        dx = dx * dx
        dy = dy * dy

        longueur = Math.Sqrt(dx + dy)
        pdeb.X = CSng(pcentre.X + longueur * Math.Cos(anglerotation))
        pdeb.Y = CSng(pcentre.Y + longueur * Math.Sin(anglerotation))

        Return (pdeb)
    End Function
    ''' <summary>
    ''' Returns the polar angle toward (x1,y1) from (x3,y3) minus the one from (x2,y2), each 0 read
    ''' as 2π. The result is not normalized and can be negative.
    ''' </summary>
    Public Function renvoieangle3point(ByVal x1 As Single, ByVal y1 As Single, ByVal x2 As Single, ByVal y2 As Single, ByVal x3 As Single, ByVal y3 As Single) As Single
        Dim dx As Single
        Dim dy As Single
        Dim angle1 As Single
        Dim angle2 As Single

        dx = x1 - x2
        dy = y1 - y2
        angle2 = CSng(agl2L(dx, dy))
        If angle2 = 0 Then angle2 = CSng(360 * radians)
        angle1 = angle2

        dx = x1 - x3
        dy = y1 - y3
        angle2 = CSng(agl2L(dx, dy))
        If angle2 = 0 Then angle2 = CSng(360 * radians)

        Return angle2 - angle1

    End Function
    Public Function rotationpoint(ByRef pcentre As PointF, ByRef p2 As PointF, ByRef angle As Single) As PointF

        Dim pdeb As New PointF
        Dim anglerotation As Single
        Dim dx As Single
        Dim dy As Single
        Dim longueur As Single

        dx = p2.X - pcentre.X
        dy = p2.Y - pcentre.Y
        anglerotation = CSng(agl2L(dx, dy))
        anglerotation = anglerotation + angle
        dx = dx * dx
        dy = dy * dy

        longueur = Math.Sqrt(dx + dy)
        pdeb.X = CSng(pcentre.X + longueur * Math.Cos(anglerotation))
        pdeb.Y = CSng(pcentre.Y + longueur * Math.Sin(anglerotation))


        Return (pdeb)
    End Function
    ''' <summary>
    ''' Takes degrees and returns the point that lies longu away from pstart in that direction.
    ''' </summary>
    Public Function rotationpoint(ByVal pstart As PointF, ByVal longu As Single, ByVal angle As Single) As PointF
        Dim p2 As New PointF
        angle = angle * radians
        p2.X = pstart.X + longu * Math.Cos(CDbl(angle))
        p2.Y = pstart.Y + longu * Math.Sin(CDbl(angle))

        Return p2
    End Function
End Module
