' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' An axis-aligned rectangle. P1 is the lower-left (min) corner and P2 the upper-right (max)
''' corner, whatever order the corners were given in.
''' </summary>
Public Class Box
    Public P1 As Pnt
    Public P2 As Pnt

    Public Sub New(ByVal p1 As Pnt, ByVal p2 As Pnt)
        Me.P1 = New Pnt(Math.Min(p1.X, p2.X), Math.Min(p1.Y, p2.Y))
        Me.P2 = New Pnt(Math.Max(p1.X, p2.X), Math.Max(p1.Y, p2.Y))
    End Sub

    ''' <summary>
    ''' A new box grown by d on every side.
    ''' </summary>
    Public Function AddLen(ByVal d As Double) As Box
        Return New Box(New Pnt(P1.X - d, P1.Y - d), New Pnt(P2.X + d, P2.Y + d))
    End Function

    ''' <summary>
    ''' The chord the unbounded line cuts across the box, running in the line's direction: chord.SP
    ''' is where the line enters, chord.EP where it leaves. flag is 1 on a hit; on a miss flag is 0
    ''' and chord is left alone. A line with SP = EP has no direction and counts as a miss.
    ''' </summary>
    Public Sub Intsec(ByVal li As Line, ByRef flag As Integer, ByRef chord As Line)
        Dim dx As Double = li.EP.X - li.SP.X
        Dim dy As Double = li.EP.Y - li.SP.Y
        flag = 0
        If dx = 0 And dy = 0 Then Exit Sub

        ' Points on the line are SP + t * (dx, dy); tIn and tOut bound the part inside the box.
        Dim tIn As Double = Double.NegativeInfinity
        Dim tOut As Double = Double.PositiveInfinity
        If dx = 0 Then
            If li.SP.X < P1.X Or li.SP.X > P2.X Then Exit Sub
        Else
            Dim t1 As Double = (P1.X - li.SP.X) / dx
            Dim t2 As Double = (P2.X - li.SP.X) / dx
            tIn = Math.Max(tIn, Math.Min(t1, t2))
            tOut = Math.Min(tOut, Math.Max(t1, t2))
        End If
        If dy = 0 Then
            If li.SP.Y < P1.Y Or li.SP.Y > P2.Y Then Exit Sub
        Else
            Dim t1 As Double = (P1.Y - li.SP.Y) / dy
            Dim t2 As Double = (P2.Y - li.SP.Y) / dy
            tIn = Math.Max(tIn, Math.Min(t1, t2))
            tOut = Math.Min(tOut, Math.Max(t1, t2))
        End If
        If tIn > tOut Then Exit Sub

        chord = New Line(li.SP.X + tIn * dx, li.SP.Y + tIn * dy, li.SP.X + tOut * dx, li.SP.Y + tOut * dy)
        flag = 1
    End Sub

    ''' <summary>
    ''' Fills lines(1) to lines(4) with the edges, going round anticlockwise from the lower-left
    ''' corner: 1 bottom, 2 right, 3 top, 4 left. The ends of lines(1) and lines(3) are the four
    ''' corners.
    ''' </summary>
    Public Sub Get4Line(ByVal lines() As Line)
        lines(1) = New Line(P1.X, P1.Y, P2.X, P1.Y)
        lines(2) = New Line(P2.X, P1.Y, P2.X, P2.Y)
        lines(3) = New Line(P2.X, P2.Y, P1.X, P2.Y)
        lines(4) = New Line(P1.X, P2.Y, P1.X, P1.Y)
    End Sub

End Class
