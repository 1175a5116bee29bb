' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' A point in the XY plane with a Z height.
''' </summary>
Public Class Pnt3D
    Public Pt As New Pnt
    Public Z As Double

    Public Sub New()
    End Sub

End Class
