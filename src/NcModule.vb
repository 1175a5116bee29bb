Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
''' <summary>
''' Reads the NC programs for the preview (ncplot1) and for the machining time (GetNcTime).
''' </summary>
Module NcModule
    ''' <summary>
    ''' The tool's position while a file is read: Pmd(1) X, Pmd(2) Y, Pmd(3) Z. Reading starts at X 0,
    ''' Y 0 and the Z the caller puts in Pmd(3).
    ''' </summary>
    Public Pmd(3) As Double
    ''' <summary>
    ''' The times of the last GetNcTime, in minutes: rapid moves, cutting moves, and both.
    ''' </summary>
    Public TimeG00, TimeG01, TimeAll As Double

    ''' <summary>
    ''' One move: G 0 (rapid), 1 (cutting), 2 or 3 (arc, clockwise or anticlockwise, round CX, CY),
    ''' from (X1, Y1, Z1) to (X2, Y2, Z2), at the feed F in effect (0 before any F).
    ''' </summary>
    Friend Class NcMove
        Public G As Integer
        Public X1, Y1, Z1, X2, Y2, Z2, CX, CY, F As Double

        ''' <summary>
        ''' An arc's radius: from its centre to its start.
        ''' </summary>
        Public Function R() As Double
            Return Math.Sqrt((X1 - CX) ^ 2 + (Y1 - CY) ^ 2)
        End Function
    End Class

    ''' <summary>
    ''' Reads the NC file at path into moves. Moves are modal (G00 G01 G02 G03, G00 until one is
    ''' given) and absolute; G92 sets the position without a move; I and J give an arc's centre from
    ''' its start. Comments in brackets and the other words (%, M, S, D, G40, G41, G90, ...) make no
    ''' move. Returns 0, or 1 where the file can't be read or a word's number can't be parsed.
    ''' </summary>
    Friend Function ReadNc(ByVal path As String, ByVal moves As List(Of NcMove)) As Integer
        Dim lines() As String
        Try
            lines = File.ReadAllLines(path)
        Catch ex As Exception
            Return 1
        End Try
        Dim g As Integer = 0
        Dim f As Double = 0
        Pmd(1) = 0
        Pmd(2) = 0
        For Each ln As String In lines
            Dim s As String = Regex.Replace(ln, "\(.*?\)", "").Replace(" ", "").Replace("%", "").ToUpper()
            Dim x As Double = Pmd(1), y As Double = Pmd(2), z As Double = Pmd(3)
            Dim i As Double = 0, j As Double = 0
            Dim moved As Boolean = False, setPos As Boolean = False
            ' A word is a letter and the characters up to the next letter.
            For Each w As Match In Regex.Matches(s, "([A-Z])([^A-Z]*)")
                Dim v As Double
                If Not Double.TryParse(w.Groups(2).Value, NumberStyles.Float, CultureInfo.InvariantCulture, v) Then Return 1
                Select Case w.Groups(1).Value
                    Case "G"
                        If v = 92 Then setPos = True
                        If v = 0 Or v = 1 Or v = 2 Or v = 3 Then g = CInt(v)
                    Case "X" : x = v : moved = True
                    Case "Y" : y = v : moved = True
                    Case "Z" : z = v : moved = True
                    Case "I" : i = v
                    Case "J" : j = v
                    Case "F" : f = v
                End Select
            Next
            If moved And Not setPos Then
                moves.Add(New NcMove With {.G = g, .X1 = Pmd(1), .Y1 = Pmd(2), .Z1 = Pmd(3), .X2 = x, .Y2 = y, .Z2 = z, .CX = Pmd(1) + i, .CY = Pmd(2) + j, .F = f})
            End If
            Pmd(1) = x
            Pmd(2) = y
            Pmd(3) = z
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The angle an arc turns through round (cx, cy) from (x1, y1) to (x2, y2), in radians:
    ''' negative for G02 (g 2), positive for G03; the same point at both ends is a full circle.
    ''' </summary>
    Friend Function ArcSweep(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double, ByVal cx As Double, ByVal cy As Double, ByVal g As Integer) As Double
        Dim a As Double = Math.Atan2(y2 - cy, x2 - cx) - Math.Atan2(y1 - cy, x1 - cx)
        If g = 3 And a <= 0 Then a += 2 * Math.PI
        If g = 2 And a >= 0 Then a -= 2 * Math.PI
        Return a
    End Function

    ''' <summary>
    ''' Reads the NC file n (1 FilePath, 2 FilePath2, 3 FilePath3, 4 FilePath4) from X 0 Y 0 at the
    ''' rapid height, puts every point of its moves in Area1 and writes them to Curdr\File10 for
    ''' FormGraphKozai, a code line and a line of numbers split by single spaces for each:
    '''   1011 a cutting move (G01), 1012 a rapid move (G00): x1 y1 z1 x2 y2 z2
    '''   -9988 an arc (G02/G03): x1 y1 z1 x2 y2 z2 cx cy g  (g 2 or 3)
    '''   -9999 the end.
    ''' (DispModule also draws 1013, a point: x y z, and 1014, a circle: x y z r.)
    ''' Returns 0, or 1 where the file can't be read or a word's number can't be parsed.
    ''' </summary>
    Public Function ncplot1(ByVal n As Integer) As Integer
        Dim path As String = FilePath
        If n = 2 Then path = FilePath2
        If n = 3 Then path = FilePath3
        If n = 4 Then path = FilePath4
        Dim moves As New List(Of NcMove)
        Pmd(3) = RapidZ
        If ReadNc(path, moves) = 1 Then Return 1

        Area1.clear()
        Dim sw As New StreamWriter(Curdr & "\File10")
        For Each m As NcMove In moves
            Area1.Pnt(m.X1, m.Y1, m.Z1)
            Area1.Pnt(m.X2, m.Y2, m.Z2)
            If m.G >= 2 Then
                ' The square round the arc's circle keeps the whole arc in the window.
                Dim r As Double = m.R()
                Area1.Pnt(m.CX - r, m.CY - r, m.Z2) : Area1.Pnt(m.CX + r, m.CY - r, m.Z2)
                Area1.Pnt(m.CX - r, m.CY + r, m.Z2) : Area1.Pnt(m.CX + r, m.CY + r, m.Z2)
                sw.WriteLine("-9988")
                sw.WriteLine(Nums(m.X1, m.Y1, m.Z1, m.X2, m.Y2, m.Z2, m.CX, m.CY, m.G))
            Else
                sw.WriteLine(If(m.G = 1, "1011", "1012"))
                sw.WriteLine(Nums(m.X1, m.Y1, m.Z1, m.X2, m.Y2, m.Z2))
            End If
        Next
        sw.WriteLine("-9999")
        sw.Close()
        Return 0
    End Function

    ''' <summary>
    ''' The numbers split by single spaces, with a decimal point.
    ''' </summary>
    Private Function Nums(ByVal ParamArray v() As Double) As String
        Return String.Join(" ", Array.ConvertAll(v, Function(d) d.ToString(CultureInfo.InvariantCulture)))
    End Function

    ''' <summary>
    ''' Machining time of the NC file at path, read as ncplot1 reads it from X 0 Y 0 Z Pmd(3), into
    ''' TimeG00, TimeG01 and TimeAll. A rapid move takes the longest of |dx| / FastX, |dy| / FastY
    ''' and |dz| / FastZ, times G00Hosei; a cutting move its length (along the arc for G02/G03) / F,
    ''' times G01Hosei. Returns 0, or 1 where the file can't be read, a number can't be parsed, or
    ''' a cutting move comes before any F.
    ''' </summary>
    Public Function GetNcTime(ByVal path As String) As Integer
        Dim moves As New List(Of NcMove)
        If ReadNc(path, moves) = 1 Then Return 1
        Dim t0, t1 As Double
        For Each m As NcMove In moves
            Dim dx As Double = m.X2 - m.X1, dy As Double = m.Y2 - m.Y1, dz As Double = m.Z2 - m.Z1
            If m.G = 0 Then
                t0 += Math.Max(Math.Max(Math.Abs(dx) / FastX, Math.Abs(dy) / FastY), Math.Abs(dz) / FastZ) * G00Hosei
            Else
                If m.F = 0 Then Return 1
                Dim len As Double
                If m.G = 1 Then
                    len = Math.Sqrt(dx * dx + dy * dy + dz * dz)
                Else
                    Dim arc As Double = m.R() * ArcSweep(m.X1, m.Y1, m.X2, m.Y2, m.CX, m.CY, m.G)
                    len = Math.Sqrt(arc * arc + dz * dz)
                End If
                t1 += len / m.F * G01Hosei
            End If
        Next
        TimeG00 = t0
        TimeG01 = t1
        TimeAll = t0 + t1
        Return 0
    End Function

End Module
