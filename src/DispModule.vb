Imports System.Drawing.Drawing2D
''' <summary>
''' Drawing for FormGraphKozai. A model point (X, Y, Z) is turned by the view rotation; the X and Y
''' of the turned point are the view's, drawn at pixel (xp + X * Scal, yp - Y * Scal) on grp.
''' </summary>
Module DispModule
    Public xp, yp As Double                 ' 原点（ピクセル）
    Public Scal As Double                   ' 1mm あたりのピクセル
    Public grp As Graphics
    Public myPen As New Pen(Color.White, 1)
    Public myPenD As New Pen(Color.White, 1) With {.DashStyle = DashStyle.Dash}
    Public Ssr As System.IO.StreamReader

    ' Rot(i, 1..3) turns a model point into the view's axis i: 1 across, 2 up, 3 towards the viewer.
    Private Rot(,) As Double = {{0, 0, 0, 0}, {0, 1, 0, 0}, {0, 0, 1, 0}, {0, 0, 0, 1}}
    ' The area's extents: Vmin/Vmax in the view (1 X, 2 Y), Mmin/Mmax in the model (1 X, 2 Y, 3 Z).
    Private Vmin(2), Vmax(2), Mmin(3), Mmax(3) As Double

    ''' <summary>
    ''' Sets the view: starting from the plan view, turns about axis ia(i) by angL(i) degrees for i
    ''' = 1, 2, ... until ia(i) = 0. The axes are the screen's: 1 the one towards the viewer (the
    ''' model's Z in the plan view), 2 the vertical, 3 the horizontal. So (3, -90) gives the front
    ''' view (X across, Z up), and (1, -90), (3, -90) the side view (Y across, Z up).
    ''' </summary>
    Public Sub rot3dp(ByVal ia() As Integer, ByVal angL() As Double)
        Dim m(3, 3) As Double
        For r = 1 To 3
            For c = 1 To 3
                m(r, c) = If(r = c, 1, 0)
            Next
        Next
        Dim i As Integer = 1
        While i < ia.Length AndAlso ia(i) <> 0
            Dim cs As Double = Math.Cos(angL(i) * Math.PI / 180.0)
            Dim sn As Double = Math.Sin(angL(i) * Math.PI / 180.0)
            ' The two screen axes that the turn moves, a towards b for a positive angle.
            Dim a As Integer = 1, b As Integer = 2
            If ia(i) = 2 Then a = 3 : b = 1
            If ia(i) = 3 Then a = 2 : b = 3
            For c = 1 To 3
                Dim va As Double = m(a, c), vb As Double = m(b, c)
                m(a, c) = cs * va - sn * vb
                m(b, c) = sn * va + cs * vb
            Next
            i += 1
        End While
        Rot = m
    End Sub

    ''' <summary>
    ''' Pixel of the model point (x, y, z) in the current view, scale and origin.
    ''' </summary>
    Friend Function Pix(ByVal x As Double, ByVal y As Double, ByVal z As Double) As PointF
        Return New PointF(CSng(xp + View(1, x, y, z) * Scal), CSng(yp - View(2, x, y, z) * Scal))
    End Function

    ''' <summary>
    ''' The model point (x, y, z) along the view's axis k.
    ''' </summary>
    Private Function View(ByVal k As Integer, ByVal x As Double, ByVal y As Double, ByVal z As Double) As Double
        Return Rot(k, 1) * x + Rot(k, 2) * y + Rot(k, 3) * z
    End Function

    Private Function Pix(ByVal a() As Double) As PointF
        Return Pix(a(1), a(2), a(3))
    End Function

    ''' <summary>
    ''' The extents of the area's points, in the current view for setscale and in the model for the
    ''' grid and the centre lines.
    ''' </summary>
    Public Sub MaxMinArea(ByVal ar As Area)
        For k = 1 To 2
            Vmin(k) = Double.MaxValue : Vmax(k) = Double.MinValue
        Next
        For k = 1 To 3
            Mmin(k) = Double.MaxValue : Mmax(k) = Double.MinValue
        Next
        For Each p As Double() In ar.Pts
            For k = 1 To 2
                Dim v As Double = View(k, p(1), p(2), p(3))
                Vmin(k) = Math.Min(Vmin(k), v) : Vmax(k) = Math.Max(Vmax(k), v)
            Next
            For k = 1 To 3
                Mmin(k) = Math.Min(Mmin(k), p(k)) : Mmax(k) = Math.Max(Mmax(k), p(k))
            Next
        Next
    End Sub

    ''' <summary>
    ''' Scal, xp and yp such that the extents of MaxMinArea fill ratio of a w x h picture, centred.
    ''' </summary>
    Public Sub setscale(ByVal w As Integer, ByVal h As Integer, ByVal ratio As Double)
        Scal = Math.Min(w * ratio / (Vmax(1) - Vmin(1)), h * ratio / (Vmax(2) - Vmin(2)))
        xp = w / 2 - (Vmin(1) + Vmax(1)) / 2 * Scal
        yp = h / 2 + (Vmin(2) + Vmax(2)) / 2 * Scal
    End Sub

    ''' <summary>
    ''' Grid lines every pitch mm over the area, in the plane type 1 XY (Z 0), 2 XZ (Y 0), 3 YZ (X 0).
    ''' </summary>
    Public Sub carln(ByVal type As Integer, ByVal pitch As Double, ByVal pen As Pen)
        Dim u As Integer = 1, v As Integer = 2
        If type = 2 Then v = 3
        If type = 3 Then u = 2 : v = 3
        Dim lo(3), hi(3) As Integer
        For k = 1 To 3
            lo(k) = CInt(Math.Floor(Mmin(k) / pitch))
            hi(k) = CInt(Math.Ceiling(Mmax(k) / pitch))
        Next
        GridLines(u, v, lo, hi, pitch, pen)
        GridLines(v, u, lo, hi, pitch, pen)
    End Sub

    ''' <summary>
    ''' Lines along axis b, one at each pitch of axis a; lo and hi are in pitches.
    ''' </summary>
    Private Sub GridLines(ByVal a As Integer, ByVal b As Integer, ByVal lo() As Integer, ByVal hi() As Integer, ByVal pitch As Double, ByVal pen As Pen)
        For n = lo(a) To hi(a)
            Dim p(3), q(3) As Double
            p(a) = n * pitch : q(a) = n * pitch
            p(b) = lo(b) * pitch : q(b) = hi(b) * pitch
            grp.DrawLine(pen, Pix(p), Pix(q))
        Next
    End Sub

    ''' <summary>
    ''' The centre lines X = 0 and Y = 0 at Z 0, across the area.
    ''' </summary>
    Public Sub cenln(ByVal pen As Pen)
        grp.DrawLine(pen, Pix(0, Mmin(2), 0), Pix(0, Mmax(2), 0))
        grp.DrawLine(pen, Pix(Mmin(1), 0, 0), Pix(Mmax(1), 0, 0))
    End Sub

    ''' <summary>
    ''' The X, Y and Z axes from the origin, 60 pixels long whatever the scale, labelled.
    ''' </summary>
    Public Sub zahyokei(ByVal pen As Pen)
        Dim l As Double = 60 / Scal
        Dim o As PointF = Pix(0, 0, 0)
        Dim ends() As PointF = {Pix(l, 0, 0), Pix(0, l, 0), Pix(0, 0, l)}
        Using br As New SolidBrush(pen.Color)
            For k = 0 To 2
                grp.DrawLine(pen, o, ends(k))
                grp.DrawString("XYZ".Substring(k, 1), SystemFonts.DefaultFont, br, ends(k))
            Next
        End Using
    End Sub

    ''' <summary>
    ''' The line with its SP at height z1 and its EP at z2, in myPen.
    ''' </summary>
    Public Sub GoLinL(ByVal li As Line, Optional ByVal z1 As Double = 0, Optional ByVal z2 As Double = 0)
        grp.DrawLine(myPen, Pix(li.SP.X, li.SP.Y, z1), Pix(li.EP.X, li.EP.Y, z2))
    End Sub

    ''' <summary>
    ''' The line at Z 0, dashed in myPenD.
    ''' </summary>
    Public Sub GoLinLD(ByVal li As Line)
        grp.DrawLine(myPenD, Pix(li.SP.X, li.SP.Y, 0), Pix(li.EP.X, li.EP.Y, 0))
    End Sub

    Public Sub GoLinP(ByVal p1 As Pnt, ByVal z1 As Double, ByVal p2 As Pnt, ByVal z2 As Double)
        grp.DrawLine(myPen, Pix(p1.X, p1.Y, z1), Pix(p2.X, p2.Y, z2))
    End Sub

    ''' <summary>
    ''' Fills the polygon through pts(1) to pts(4).
    ''' </summary>
    Public Sub FilPolygn(ByVal br As Brush, ByVal pts() As Pnt3D)
        Dim ps(3) As PointF
        For k = 1 To 4
            ps(k - 1) = Pix(pts(k).Pt.X, pts(k).Pt.Y, pts(k).Z)
        Next
        grp.FillPolygon(br, ps)
    End Sub

    ''' <summary>
    ''' Copies n values from src(i) on into dst(j) on.
    ''' </summary>
    Public Sub movf2(ByVal n As Integer, ByVal src() As Double, ByVal i As Integer, ByVal dst() As Double, ByVal j As Integer)
        Array.Copy(src, i, dst, j, n)
    End Sub

    ''' <summary>
    ''' From the point a(1..3) to b(1..3), in myPen.
    ''' </summary>
    Public Sub GoLine(ByVal a() As Double, ByVal b() As Double)
        grp.DrawLine(myPen, Pix(a), Pix(b))
    End Sub

    Public Sub GoLineD(ByVal a() As Double, ByVal b() As Double)
        grp.DrawLine(myPenD, Pix(a), Pix(b))
    End Sub

    ''' <summary>
    ''' A 1013 record, "x y z": a small circle round the point.
    ''' </summary>
    Public Sub pltArr(ByVal arr() As Double)
        Dim p As PointF = Pix(arr)
        grp.DrawEllipse(myPen, p.X - 2, p.Y - 2, 4, 4)
    End Sub

    ''' <summary>
    ''' A 1014 record, "x y z r": the circle of radius r round (x, y) at height z.
    ''' </summary>
    Public Sub dspCir(ByVal arr() As Double)
        ArcLine(arr(1), arr(2), arr(4), 0, 2 * Math.PI, arr(3), arr(3))
    End Sub

    ''' <summary>
    ''' A -9988 record, "x1 y1 z1 x2 y2 z2 cx cy g": the arc from (x1, y1, z1) to (x2, y2, z2) round
    ''' (cx, cy), g 2 clockwise (G02) or 3 anticlockwise (G03), Z changing evenly along it.
    ''' </summary>
    Public Sub dspArc(ByVal arr() As Double)
        Dim r As Double = Math.Sqrt((arr(1) - arr(7)) ^ 2 + (arr(2) - arr(8)) ^ 2)
        Dim a1 As Double = Math.Atan2(arr(2) - arr(8), arr(1) - arr(7))
        ArcLine(arr(7), arr(8), r, a1, ArcSweep(arr(1), arr(2), arr(4), arr(5), arr(7), arr(8), CInt(arr(9))), arr(3), arr(6))
    End Sub

    ''' <summary>
    ''' The arc round (cx, cy) of radius r from angle a1 through sweep (radians), as short lines in
    ''' myPen, its height going from z1 to z2.
    ''' </summary>
    Private Sub ArcLine(ByVal cx As Double, ByVal cy As Double, ByVal r As Double, ByVal a1 As Double, ByVal sweep As Double, ByVal z1 As Double, ByVal z2 As Double)
        Dim n As Integer = Math.Max(2, CInt(Math.Abs(sweep) / Math.PI * 36))
        Dim ps(n) As PointF
        For k = 0 To n
            Dim a As Double = a1 + sweep * k / n
            ps(k) = Pix(cx + r * Math.Cos(a), cy + r * Math.Sin(a), z1 + (z2 - z1) * k / n)
        Next
        grp.DrawLines(myPen, ps)
    End Sub

End Module

''' <summary>
''' The points that a view is fitted to (MaxMinArea).
''' </summary>
Public Class Area
    Friend Pts As New List(Of Double())

    Public Sub clear()
        Pts.Clear()
    End Sub

    ''' <summary>
    ''' Adds the point (x, y, z), kept as p(1..3).
    ''' </summary>
    Public Sub Pnt(ByVal x As Double, ByVal y As Double, ByVal z As Double)
        Pts.Add(New Double() {0, x, y, z})
    End Sub
End Class
