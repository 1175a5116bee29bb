''' <summary>
''' FormMain: Language.ini and Parameter.ini at start, Parameter.ini at close, the language
''' button, START behind the licence check, and the program's own start.
''' </summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' These are the files beside the program. Shipped keeps Parameter.ini's text as it was when
    ''' the instance was built, so Dispose can restore it and remove Language.ini after each test.
    ''' </summary>
    Private ReadOnly Dir As String = Application.StartupPath
    Private ReadOnly Shipped As String = File.ReadAllText(Path.Combine(Dir, "Parameter.ini"))

    Public Sub Dispose() Implements IDisposable.Dispose
        File.WriteAllText(Path.Combine(Dir, "Parameter.ini"), Shipped)
        File.Delete(Path.Combine(Dir, "Language.ini"))
    End Sub

    Private Sub Settings(language As String, parameters As String)
        File.WriteAllText(Path.Combine(Dir, "Language.ini"), language)
        File.WriteAllText(Path.Combine(Dir, "Parameter.ini"), parameters)
    End Sub

    <Fact>
    Public Sub LoadReadsLanguageAndParametersAndClosingWritesThemBack()
        ' ENGLISH selects the English captions, and OFF hides the language button.
        Settings("ENGLISH" & vbCrLf & "OFF" & vbCrLf, "ed" & vbCrLf & "1200" & vbCrLf & "1300" & vbCrLf & "1400" & vbCrLf & "1.5" & vbCrLf & "2.5" & vbCrLf)
        Ui.Run(Sub()
                   Dim f As New FormMain
                   f.Show()
                   Assert.Equal("START", f.btnKozai.Text)
                   Assert.Equal("Steel Block cutting by Diagonal line", f.Text)
                   Assert.False(f.btnEnglish.Visible)
                   Assert.Equal(1300, FastY)
                   Assert.Equal(2.5, G01Hosei)
                   FastZ = 900
                   f.Close()
               End Sub)
        ' Closing writes all six values back, including FastZ as it was changed while the form was
        ' open (900, not 1400).
        Assert.Equal({"ed", "1200", "1300", "900", "1.5", "2.5"}, File.ReadAllLines(Path.Combine(Dir, "Parameter.ini")))

        ' A word where a number belongs is reported, and closing still writes the file.
        Settings("ENGLISH" & vbCrLf, "ed2" & vbCrLf & "fast" & vbCrLf)
        Dim texts As List(Of String) = Nothing
        Ui.Run(Sub()
                   Dim f As New FormMain
                   texts = Ui.Answering(Sub() f.Show())
                   f.Close()
               End Sub)
        ' "fast" is not a number, so one message is shown; closing still writes the file, and its
        ' first line keeps "ed2".
        Assert.Single(texts)
        Assert.Equal("ed2", File.ReadAllLines(Path.Combine(Dir, "Parameter.ini"))(0))
    End Sub

    <Fact>
    Public Sub LanguageButtonSwitchesTheCaptions()
        ' ON shows the language button. Each click switches the captions, and the button then
        ' names the other language.
        Settings("JAPANESE" & vbCrLf & "ON" & vbCrLf, Shipped)
        Ui.Run(Sub()
                   Dim f As New FormMain
                   f.Show()
                   Assert.True(f.btnEnglish.Visible)
                   Assert.Equal("実行", f.btnKozai.Text)
                   f.btnEnglish.PerformClick()
                   Assert.Equal("START", f.btnKozai.Text)
                   Assert.Equal("Japanese", f.btnEnglish.Text)
                   f.btnEnglish.PerformClick()
                   Assert.Equal("実行", f.btnKozai.Text)
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub StartIsRefusedByTheLicenceStandIn()
        Dim opened As Boolean = False
        Ui.Run(Sub()
                   English = False
                   Dim f As New FormMain
                   f.Show()
                   ' RightUser.Ask returns an empty string, so START shows the missing-DLL message
                   ' and no window opens.
                   Dim texts = Ui.Answering(Sub() f.btnKozai.PerformClick(), Sub(d) opened = True)
                   Assert.Equal({"正常な Kozai_UserMath.dllファイルがありません。"}, texts)
                   f.Close()
               End Sub)
        Assert.False(opened)
    End Sub

    <Fact>
    Public Sub ProgramStartsWithFormMain()
        ' Runs the built exe under mono. MONO_IOMAP=all lets mono match paths regardless of case
        ' and backslashes.
        Dim info As New ProcessStartInfo("mono", """" & Path.Combine(Dir, "Kozai.exe") & """") With {.UseShellExecute = False}
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Dim windows As String = ""
        Using p As Process = Process.Start(info)
            ' Lists the X windows with xwininfo every 250 ms, for up to 40 tries (10 s), until the
            ' main window's title appears. The process is killed in either case.
            For i As Integer = 1 To 40
                Threading.Thread.Sleep(250)
                Dim x As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True}
                windows = Process.Start(x).StandardOutput.ReadToEnd()
                If windows.Contains("鋼材合わせ面　ＮＣデータ作成") Then Exit For
            Next
            p.Kill()
        End Using
        Assert.Contains("鋼材合わせ面　ＮＣデータ作成", windows)
    End Sub

End Class
