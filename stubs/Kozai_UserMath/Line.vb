' Stands in for the maker's Kozai_UserMath.dll, which is licence-protected and cannot be had.
''' <summary>
''' A line from SP to EP. Where it is taken as unbounded (Para, Perpen, Box.Intsec), SP to EP
''' only gives its position and direction.
''' </summary>
Public Class Line
    Public SP As Pnt
    Public EP As Pnt

    Public Sub New()
        SP = New Pnt
        EP = New Pnt
    End Sub

    Public Sub New(ByVal sx As Double, ByVal sy As Double, ByVal ex As Double, ByVal ey As Double)
        SP = New Pnt(sx, sy)
        EP = New Pnt(ex, ey)
    End Sub

    ''' <summary>
    ''' The points are copied, so changing this line later leaves sp and ep alone.
    ''' </summary>
    Public Sub New(ByVal sp As Pnt, ByVal ep As Pnt)
        Me.SP = New Pnt(sp.X, sp.Y)
        Me.EP = New Pnt(ep.X, ep.Y)
    End Sub

    ''' <summary>
    ''' Copies other's points into this line as new Pnt objects.
    ''' </summary>
    Public Sub Copy(ByVal other As Line)
        SP = New Pnt(other.SP.X, other.SP.Y)
        EP = New Pnt(other.EP.X, other.EP.Y)
    End Sub

    ''' <summary>
    ''' The same line reversed: a new Line from a.EP to a.SP.
    ''' </summary>
    Public Shared Operator -(ByVal a As Line) As Line
        Return New Line(a.EP, a.SP)
    End Operator

    ''' <summary>
    ''' Cross product of the directions, (a.EP - a.SP) x (b.EP - b.SP). Positive when b turns to
    ''' the left of a.
    ''' </summary>
    Public Shared Operator /(ByVal a As Line, ByVal b As Line) As Double
        Dim dax As Double = a.EP.X - a.SP.X
        Dim day As Double = a.EP.Y - a.SP.Y
        Dim dbx As Double = b.EP.X - b.SP.X
        Dim dby As Double = b.EP.Y - b.SP.Y
        Return dax * dby - day * dbx
    End Operator

    ''' <summary>
    ''' The parallel line at distance d: side 1 on the left of the direction SP to EP, side 2 on
    ''' the right. For example, (0,0)-(10,0) with side 1 and d 5 gives (0,5)-(10,5).
    ''' </summary>
    Public Function Para(ByVal side As Integer, ByVal d As Double) As Line
        Dim dx As Double = EP.X - SP.X
        Dim dy As Double = EP.Y - SP.Y
        Dim len As Double = Math.Sqrt(dx * dx + dy * dy)
        If side <> 1 Then d = -d
        ' Unit normal to the left is (-dy, dx) / len.
        Dim ox As Double = -dy / len * d
        Dim oy As Double = dx / len * d
        Return New Line(SP.X + ox, SP.Y + oy, EP.X + ox, EP.Y + oy)
    End Function

    ''' <summary>
    ''' The foot of the perpendicular from p to the unbounded line, and its length. foot is
    ''' replaced by a new Pnt.
    ''' </summary>
    Public Sub Perpen(ByVal p As Pnt, ByRef foot As Pnt, ByRef dist As Double)
        Dim dx As Double = EP.X - SP.X
        Dim dy As Double = EP.Y - SP.Y
        Dim t As Double = ((p.X - SP.X) * dx + (p.Y - SP.Y) * dy) / (dx * dx + dy * dy)
        foot = New Pnt(SP.X + t * dx, SP.Y + t * dy)
        dist = Math.Sqrt((p.X - foot.X) ^ 2 + (p.Y - foot.Y) ^ 2)
    End Sub

End Class
