' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' A circle by centre and radius.
''' </summary>
Public Class Circle
    Public X As Double
    Public Y As Double
    Public R As Double

    Public Sub New(ByVal x As Double, ByVal y As Double, ByVal r As Double)
        Me.X = x
        Me.Y = y
        Me.R = r
    End Sub

End Class
