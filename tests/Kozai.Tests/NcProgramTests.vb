''' <summary>
''' FormKozai's START: the four NC programs of the worked case, Analysis's refusals, and Kozai.ini.
''' </summary>
Public Class NcProgramTests

    ''' <summary>
    ''' Clicks START and returns the texts of the messages that Ui.Answering collects while the
    ''' click runs.
    ''' </summary>
    Private Shared Function Start(f As FormKozai) As List(Of String)
        Return Ui.Answering(Sub() f.btnExe.PerformClick())
    End Function

    <Fact>
    Public Sub StartWritesTheFourProgramsOfTheWorkedCase()
        Dim dir As String = Ui.NewDir()
        Ui.Run(Sub()
                   English = False
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   ' The single completion message is the only text, so START went through without
                   ' a refusal.
                   Assert.Equal({"完了！"}, Start(f))
                   f.Close()
               End Sub)
        ' F.NC finishes at Z-35; FC.NC has the same XY moves but cuts at Z0 and never at -35.
        Dim finish As String() = File.ReadAllLines(Path.Combine(dir, "F.NC"))
        Assert.Contains("( LEFT BOTTOM  HORIZONTAL 20.000  RIGHT ANGLE 30.000 DEGREE )", finish)
        Assert.Contains("G00X60.415Y50.000", finish)
        Assert.Contains("G41G01X51.754Y55.000D01F200", finish)
        Assert.Contains("G01X17.113Y-5.000", finish)
        Assert.Contains("G40G01X25.774Y-10.000", finish)
        Assert.Contains("G01Z-35.000", finish)
        Dim check As String() = File.ReadAllLines(Path.Combine(dir, "FC.NC"))
        Assert.Contains("G41G01X51.754Y55.000D01F200", check)
        Assert.Contains("G01Z0.000", check)
        Assert.DoesNotContain("G01Z-35.000", check)

        ' Roughing: the corner (100, 0) lies 80 cos 30 from Line1; less the remainder 0.5 that is
        ' 6 passes (standard width 10) of 68.782 / 6 each, the last one 0.5 + 10 (tool radius) off.
        Dim rough As String() = File.ReadAllLines(Path.Combine(dir, "R.NC"))
        ' 80 cos 30 = 69.282; less 0.5 that is 68.782, and 68.782 / 6 = 11.464 for each pass.
        Dim pitch As Double = (80 * Math.Cos(Math.PI / 6) - 0.5) / 6
        Dim passes As New List(Of Double)
        For i As Integer = 0 To rough.Length - 1
            If rough(i).StartsWith("(---------- NEW LINE") Then
                Dim m = Text.RegularExpressions.Regex.Match(rough(i + 1), "^G00X(.+)Y(.+)$")
                Dim x As Double = Double.Parse(m.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
                Dim y As Double = Double.Parse(m.Groups(2).Value, Globalization.CultureInfo.InvariantCulture)
                ' Projects each pass's start onto the normal of Line1, which runs through (20, 0)
                ' at 30 degrees, to give its offset. Passes come farthest first, so pass 0 expects
                ' 5 × 11.464 + 10.5 = 67.82 and pass 5 expects 10.5.
                passes.Add((x - 20) * Math.Cos(Math.PI / 6) - y * Math.Sin(Math.PI / 6))
            End If
        Next
        Assert.Equal(6, passes.Count)
        For i As Integer = 0 To 5
            Assert.Equal(pitch * (5 - i) + 10.5, passes(i), 2)
        Next
        ' One-way roughing steps down 10, 20 and 30 on each of the 6 passes. RC.NC goes to -30
        ' just once.
        Assert.Equal(6, Array.FindAll(rough, Function(l) l = "G01Z-10.000").Length)
        Assert.Equal(6, Array.FindAll(rough, Function(l) l = "G01Z-20.000").Length)
        Assert.Equal(6, Array.FindAll(rough, Function(l) l = "G01Z-30.000").Length)
        Dim roughCheck As String() = File.ReadAllLines(Path.Combine(dir, "RC.NC"))
        Assert.Equal(1, Array.FindAll(roughCheck, Function(l) l = "G01Z-30.000").Length)
    End Sub

    <Fact>
    Public Sub TwoWayRoughingWithAStepDownPastTheDepthCutsAtTheDepth()
        Dim dir As String = Ui.NewDir()
        Ui.Run(Sub()
                   English = False
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   ' Two-way roughing with a step of 40 against a depth of 30: the step is cut
                   ' back to the depth, so -40 never appears.
                   f.Rdobtn2way.Checked = True
                   f.txtZkirikomi.Text = "40"
                   Assert.Equal({"完了！"}, Start(f))
                   f.Close()
               End Sub)
        ' Each of the 6 passes goes down to the depth 30 once, there and back.
        Dim rough As String() = File.ReadAllLines(Path.Combine(dir, "R.NC"))
        ' 6 passes, each going there and back at -30, give 12 lines.
        Assert.Equal(12, Array.FindAll(rough, Function(l) l = "G01Z-30.000").Length)
        Assert.DoesNotContain("G01Z-40.000", rough)
    End Sub

    <Fact>
    Public Sub RefusedFieldsWriteNothing()
        Dim dir As String = Ui.NewDir()
        Ui.Run(Sub()
                   English = False
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   ' The refusals are tried one at a time: an empty field, then a word with letter
                   ' O's, then a standard width of 15 that breaks 0 < standard < maximum. Each
                   ' field is restored before the next refusal.
                   f.txtFeed.Text = ""
                   Assert.Equal({"空白の項目があります。空白を埋めてください。"}, Start(f))
                   f.txtFeed.Text = "2OO"
                   Assert.Equal({"数値でない項目があります。数値を入力してください。"}, Start(f))
                   f.txtFeed.Text = "200"
                   f.txtMiniHaba.Text = "15"
                   Assert.Equal({"０＜標準切削幅＜最大切削幅　で入力してください。"}, Start(f))
                   f.txtMiniHaba.Text = "10"
                   ' A start point at the far end leaves Line1 a point: it misses the material.
                   f.txtNagasa.Text = "100"
                   Assert.Equal({"鋼材寸法との交点が求まりません。"}, Start(f))
                   f.Close()
               End Sub)
        ' No refused START leaves any file behind.
        Assert.Empty(Directory.GetFiles(dir))
    End Sub

    <Fact>
    Public Sub ClosingWritesKozaiIniAndOpeningReadsItBack()
        Dim dir As String = Ui.NewDir()
        Ui.Run(Sub()
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   ' START's messages are ignored here; what matters is that closing writes
                   ' Kozai.ini into Curdr.
                   Start(f)
                   f.Close()
                   Dim ini As String() = File.ReadAllLines(Path.Combine(Curdr, "Kozai.ini"))
                   ' Only the first 3 and the last 12 of the 30 lines are checked. The last 12
                   ' include the folder and the four file names.
                   Assert.Equal(30, ini.Length)
                   Assert.Equal({"50", "5", "10"}, ini.Take(3))
                   Assert.Equal({"2", "1", "1", "20", "30", dir, "F.NC", "R.NC", "FC.NC", "RC.NC", "0", "1"}, ini.Skip(18))
                   ' A fresh FormKozai reads the file when shown: a length, the fourth file name
                   ' and both radio choices come back.
                   Dim g As New FormKozai
                   g.Show()
                   Assert.Equal("100", g.txtLenX.Text)
                   Assert.Equal("RC.NC", g.txtFile4.Text)
                   Assert.True(g.RadioButton2.Checked)
                   Assert.True(g.Rdobtn1way.Checked)
                   g.Close()
               End Sub)
    End Sub

End Class
