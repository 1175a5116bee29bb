' Main window that stops a second copy from running by means of a named mutex, loads language and
' parameter settings from ini files in the executable's folder, and saves the parameters back when
' it closes. Load must run first because it sets Curdr, English and the parameter globals that
' Hyoji and the closing handler use. Hyoji applies the English or Japanese captions after loading
' and after each language toggle. Buttons open other forms, and the main work form opens only when
' UserRightCheck.UserCheckRight is True.
Imports System.IO

Public Class FormMain
    ''' <summary>
    ''' Created in Load and closed in FormClosing, so it is held for the life of this window.
    ''' </summary>
    Private objMutex As System.Threading.Mutex

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click
        Me.Close()
        ' Me.Close raises FormClosing, which saves the parameters, before Application.Exit ends
        ' the message loop.
        Application.Exit()
    End Sub

    Private Sub btnKozai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKozai.Click

        Dim form As FormKozai = New FormKozai

        ' The form is created either way, but it is shown only when the rights check returns True.
        If UserRightCheck.UserCheckRight = True Then
            form.ShowDialog()
        End If

    End Sub

    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' The six lines are written in the same order Load reads them, so changing one order
        ' without the other shifts every later value. This constructor overwrites the file.
        Dim MyStream As StreamWriter = New StreamWriter(Curdr & "\Parameter.ini")

        MyStream.WriteLine(UseEditor)
        MyStream.WriteLine(FastX)
        MyStream.WriteLine(FastY)
        MyStream.WriteLine(FastZ)
        MyStream.WriteLine(G00Hosei)
        MyStream.WriteLine(G01Hosei)

        MyStream.Close()

        objMutex.Close()
    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The name "Kozai" is shared between processes. WaitOne(0) returns at once and gives False
        ' when another instance holds the mutex.
        Me.objMutex = New System.Threading.Mutex(False, "Kozai")

        If Me.objMutex.WaitOne(0, False) = False Then

            ' Language.ini has not been read yet, so this uses whatever value English holds before
            ' loading.
            If English = True Then
                MessageBox.Show("Already Program has started!")
            Else
                MessageBox.Show("すでにアプリケーションが起動しています。")
            End If

            Me.Close()
            Exit Sub
        End If

        Try

            '●カレントディレクトリを実行ファイルと同じフォルダに変更
            Curdr = Application.StartupPath

            ' A first line of "ENGLISH" selects English, and anything else, including a missing
            ' line, selects Japanese. A second line of "OFF" hides the toggle button. If the file
            ' is absent, neither the flag nor the button is touched.
            If File.Exists(Curdr & "\Language.ini") = True Then

                Dim stm As StreamReader
                stm = New StreamReader(Curdr & "\Language.ini")
                Dim Lang As String = ""
                Dim Flag As String = ""

                Lang = stm.ReadLine()
                Flag = stm.ReadLine()
                stm.Close()

                If Lang = "ENGLISH" Then
                    English = True
                Else
                    English = False
                End If

                If Flag = "OFF" Then
                    LangButton = False
                Else
                    LangButton = True
                End If

                ' The button text names the language it switches to, so in English mode it reads
                ' "Japanese".
                If LangButton = True Then
                    btnEnglish.Visible = True
                    If English = True Then
                        btnEnglish.Text = "Japanese"
                    Else
                        btnEnglish.Text = "English"
                    End If
                Else
                    btnEnglish.Visible = False
                End If

            End If

            If File.Exists(Curdr & "\Parameter.ini") = True Then
                Using stm2 As StreamReader = New StreamReader(Curdr & "\Parameter.ini")

                    UseEditor = stm2.ReadLine()

                    ' A line that is not a number throws. Every later value then stays unread, and
                    ' Hyoji is skipped; the file is closed all the same.
                    FastX = CInt(stm2.ReadLine())
                    FastY = CInt(stm2.ReadLine())
                    FastZ = CInt(stm2.ReadLine())
                    G00Hosei = CDbl(stm2.ReadLine())
                    G01Hosei = CDbl(stm2.ReadLine())

                End Using

            End If

            Call Hyoji()

        Catch ex As Exception
            ' Errors from either file end up here, and the message is always in Japanese.
            MsgBox(Curdr & "\Language.iniまたは、Parameter.iniファイルが読めません。" & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub btnMainta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainta.Click
        Dim form As UserFormMente = New UserFormMente
        form.ShowDialog()

    End Sub

    Private Sub btnEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnglish.Click

        ' The toggle changes only the value in memory and is not written to Language.ini, so the
        ' next start follows the file again.
        If English = True Then
            English = False
            btnEnglish.Text = "English"
        Else
            English = True
            btnEnglish.Text = "Japanese"
        End If

        Call Hyoji()

    End Sub

    ''' <summary>
    ''' Panel2 and Panel4 are swapped so that exactly one of them is visible for each language.
    ''' </summary>
    Private Sub Hyoji()

        If English = True Then
            ' 初期表示
            Me.Text = "Steel Block cutting by Diagonal line"
            Panel2.Visible = False
            Panel4.Visible = True
            Label1.Text = "Steel Block cutting"
            Label2.Text = "  by Diagonal line"

            Label3.Text = "New Information"
            btnMainta.Text = "Maintenance"
            btnSet.Text = "Parameter"
            btnKozai.Text = "START"
            btnEnd.Text = "END"

        Else
            Me.Text = "鋼材合わせ面　ＮＣデータ作成"
            Panel2.Visible = True
            Panel4.Visible = False
            Label1.Text = "鋼材合わせ面加工"
            Label2.Text = "（斜め面）"

            Label3.Text = " 　　　最新情報"
            btnMainta.Text = "メンテナンス"
            btnSet.Text = "設定"
            btnKozai.Text = "実行"
            btnEnd.Text = "終了"
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim Form As FormWeb = New FormWeb
        ' This form is shown modeless, unlike the others, so the main window stays usable. Each
        ' click opens a new instance.
        Form.Show()

    End Sub

    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click
        Dim Form As FormSet = New FormSet
        Form.ShowDialog()
    End Sub
End Class
