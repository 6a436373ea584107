' Holds one point as three Double coordinates that stay mutable after construction; each property
' just reads or overwrites its own backing field, with no range checks.
Option Strict Off
Public Class Point3D

    Dim _X As Double
    Dim _Y As Double
    Dim _Z As Double
    ''' <summary>
    ''' All three coordinates must be given, as no parameterless constructor exists.
    ''' </summary>
    Public Sub New(ByVal x1 As Double, _
                   ByVal y1 As Double, _
                   ByVal z1 As Double)
        _X = x1
        _Y = y1
        _Z = z1


    End Sub

    Public Property X() As Double
        Get
            Return _X
        End Get
        Set(ByVal value As Double)
            _X = value
        End Set
    End Property

    Public Property Y() As Double
        Get
            Return _Y
        End Get
        Set(ByVal value As Double)
            _Y = value
        End Set
    End Property

    Public Property Z() As Double
        Get
            Return _Z
        End Get
        Set(ByVal value As Double)
            _Z = value
        End Set
    End Property
End Class
