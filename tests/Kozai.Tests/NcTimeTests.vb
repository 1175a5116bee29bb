''' <summary>
''' FormKozai's TIME buttons (GetNcTime and FormNcTime) and the rules of the time.
''' </summary>
Public Class NcTimeTests

    Private Shared Sub Rates(fx As Integer, fy As Integer, fz As Integer, h0 As Double, h1 As Double)
        ' Sets the globals the time calculation reads: rapid rates for X, Y and Z and the G00 and
        ' G01 correction factors.
        FastX = fx : FastY = fy : FastZ = fz : G00Hosei = h0 : G01Hosei = h1
    End Sub

    ''' <summary>The captions and the times of the dialog.</summary>
    Private Shared Function Shown(d As Form) As String()
        ' Reads the dialog's caption, the file name and the three times shown.
        Dim t As FormNcTime = DirectCast(d, FormNcTime)
        Return {t.Text, t.LblFile.Text, t.LblCut.Text, t.LblRapid.Text, t.LblTotal.Text}
    End Function

    <Fact>
    Public Sub TimeOfTheRoughingFile()
        Dim dir As String = Ui.NewDir()
        Rates(1000, 1000, 500, 1, 1)
        Dim seen As String() = Nothing
        Ui.Run(Sub()
                   English = False
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   ' Before R.NC exists, the button reports the missing roughing file.
                   Assert.Equal({"荒取りＮＣファイル名が存在しません。"}, Ui.Answering(Sub() f.BtnTimeA.PerformClick()))
                   ' From X0 Y0 Z50. Rapid: 60 / 1000, 50 / 500, 80 / 500, 120 / 1000 = 0.44 min.
                   ' Cutting: (100 + 30) / 2 = 65 min.
                   File.WriteAllLines(Path.Combine(dir, "R.NC"), {"%", "(ROUGHING)", "G90G00Z50.000", "G00X0Y0", "S800", "F2", "M03",
                                                                 "G00X60.Y30.", "Z0.", "G01X120.Y110.", "Z-30.", "G00Z50.", "X0Y0", "M05", "M02", "%"})
                   ' Times are shown as h:mm:ss. 65 min is 1:05:00, and 0.44 min is 26.4 s, shown
                   ' as 0:00:26.
                   Assert.Empty(Ui.Answering(Sub() f.BtnTimeA.PerformClick(), Sub(d) seen = Shown(d)))
                   f.Close()
               End Sub)
        Assert.Equal({"加工時間", "R.NC", "1:05:00", "0:00:26", "1:05:26"}, seen)
    End Sub

    <Fact>
    Public Sub TimeOfTheFinishFile()
        Dim dir As String = Ui.NewDir()
        ' F.NC is written before the form opens, so the TIME button finds it at once.
        Rates(1000, 1000, 1000, 1, 1)
        ' From X0 Y0 Z50. Rapid: 40, 60, 60, 240 mm at 1000 = 0.4 min. Cutting: 200 / 200 = 1 min.
        File.WriteAllLines(Path.Combine(dir, "F.NC"), {"%", "G90G92X0Y0Z50.", "S1000", "F200", "M03", "G00X30.Y40.", "Z-10.",
                                                      "G41G01X30.Y240.D01", "G40G00Z50.", "X0Y0", "M05", "M02", "%"})
        Dim seen As String() = Nothing
        Dim texts As List(Of String) = Nothing
        Ui.Run(Sub()
                   ' English switches the captions to "Machining Time". It is set back inside the
                   ' run so the following tests start in Japanese.
                   English = True
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   texts = Ui.Answering(Sub() f.BtnTimeS.PerformClick(), Sub(d) seen = Shown(d))
                   f.Close()
                   English = False
               End Sub)
        Assert.Empty(texts)
        ' 1 min of cutting plus 0.4 min (24 s) of rapids gives 84 s in total.
        Assert.Equal({"Machining Time", "F.NC", "0:01:00", "0:00:24", "0:01:24"}, seen)
    End Sub

    <Fact>
    Public Sub ABrokenFileReturnsOne()
        Dim dir As String = Ui.NewDir()
        Rates(1000, 1000, 1000, 1, 1)
        Pmd(3) = 50
        File.WriteAllLines(Path.Combine(dir, "F.NC"), {"F100", "G01X10.", "G01X1..5"})
        File.WriteAllLines(Path.Combine(dir, "NOF.NC"), {"G00X10.", "G01X20."})
        ' GetNcTime returns 1 on failure: a malformed number "1..5", a G01 with no F word before
        ' it, and a file that does not exist.
        Assert.Equal(1, GetNcTime(Path.Combine(dir, "F.NC")))
        Assert.Equal(1, GetNcTime(Path.Combine(dir, "NOF.NC")))
        Assert.Equal(1, GetNcTime(Path.Combine(dir, "NONE.NC")))
        Dim opened As Boolean = False
        Ui.Run(Sub()
                   English = False
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   ' The error message is the only text, and no dialog opens.
                   Assert.Equal({"エラーがあるので実行できません。"}, Ui.Answering(Sub() f.BtnTimeS.PerformClick(), Sub(d) opened = True))
                   f.Close()
               End Sub)
        Assert.False(opened)
    End Sub

    <Fact>
    Public Sub TheLongestAxisRulesARapidAndTheCorrectionsMultiply()
        Dim dir As String = Ui.NewDir()
        Rates(1000, 500, 100, 1.5, 2)
        Pmd(3) = 50
        ' Rapids from X0 Y0 Z50: X rules (100 / 1000), then Y (60 / 500), then Z (30 / 100).
        ' Cutting at F100: 10 down, then a quarter circle of radius 20 clockwise (10 pi).
        File.WriteAllLines(Path.Combine(dir, "T.NC"), {"G00X100.Y40.Z45.", "X110.Y100.", "Z15.",
                                                      "G01Z5.F100", "G02X130.Y80.J-20."})
        ' 0 means success. Lines without a G code stay G00. X 100/1000 = 0.1 beats Y 40/500 = 0.08
        ' and Z 5/100 = 0.05; Y 60/500 = 0.12 beats X 10/1000; Z 30/100 = 0.3. Their sum 0.52 ×
        ' 1.5 gives 0.78. The arc's centre is (110, 80) from J-20, and (10 + 31.42) / 100 × 2
        ' gives 0.828.
        Assert.Equal(0, GetNcTime(Path.Combine(dir, "T.NC")))
        Assert.Equal((0.1 + 0.12 + 0.3) * 1.5, TimeG00, 9)
        Assert.Equal((10 + 10 * Math.PI) / 100 * 2, TimeG01, 9)
        Assert.Equal(TimeG00 + TimeG01, TimeAll, 9)
    End Sub

End Class
