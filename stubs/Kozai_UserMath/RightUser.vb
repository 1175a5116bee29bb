' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' Licence stand-in that always refuses: Ask never gives the reply the caller expects, so the
''' licence check fails. The other members return empty strings or leave the codes alone.
''' </summary>
Public Class RightUser

    Public Sub New()
    End Sub

    Public Function Ask(ByVal request As String) As String
        Return ""
    End Function

    Public Function PrName(ByVal s As String) As String
        Return ""
    End Function

    Public Function CustomerName() As String
        Return ""
    End Function

    Public Function MachineName() As String
        Return ""
    End Function

    Public Sub User(ByVal s As String, ByRef code1 As String, ByRef code2 As String)
    End Sub

End Class
