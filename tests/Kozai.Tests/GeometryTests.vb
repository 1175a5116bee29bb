''' <summary>
''' The geometry rules that START rests on: Intsec's miss, Para's sides, Perpen.
''' </summary>
Public Class GeometryTests

    <Fact>
    Public Sub IntsecGivesTheChordInTheLinesDirectionOrMisses()
        Dim b As New Box(New Pnt(100, 50), New Pnt(0, 0))
        Dim chord As New Line
        Dim flag As Integer = 1
        b.Intsec(New Line(50, 20, 40, 20), flag, chord)
        Assert.Equal(1, flag)
        Assert.Equal({100.0, 20, 0, 20}, {chord.SP.X, chord.SP.Y, chord.EP.X, chord.EP.Y})
        b.Intsec(New Line(0, 60, 10, 70), flag, chord)
        Assert.Equal(0, flag)
    End Sub

    <Fact>
    Public Sub ParaSideOneIsLeftWhereTheCrossProductIsPositive()
        Dim li As New Line(0, 0, 10, 0)
        Dim left As Line = li.Para(1, 5)
        Dim right As Line = li.Para(2, 5)
        Assert.Equal({0.0, 5, 10, 5}, {left.SP.X, left.SP.Y, left.EP.X, left.EP.Y})
        Assert.Equal({0.0, -5, 10, -5}, {right.SP.X, right.SP.Y, right.EP.X, right.EP.Y})
        Assert.True(li / New Line(li.SP, left.EP) > 0)
        Assert.True(li / New Line(li.SP, right.EP) < 0)
    End Sub

    <Fact>
    Public Sub PerpenGivesTheFootAndTheDistance()
        Dim foot As New Pnt
        Dim dist As Double
        Call New Line(0, 0, 10, 10).Perpen(New Pnt(10, 0), foot, dist)
        Assert.Equal(5.0, foot.X, 9)
        Assert.Equal(5.0, foot.Y, 9)
        Assert.Equal(Math.Sqrt(50), dist, 9)
    End Sub

End Class
