' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' A point in the XY plane.
''' </summary>
Public Class Pnt
    Public X As Double
    Public Y As Double

    Public Sub New()
    End Sub

    Public Sub New(ByVal x As Double, ByVal y As Double)
        Me.X = x
        Me.Y = y
    End Sub

End Class
