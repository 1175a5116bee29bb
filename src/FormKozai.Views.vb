' Loads saved cutting settings into the form when it opens and switches its captions to English
' when English is set. It then routes the material, roughing, finish and check buttons to a graph
' dialog, and the two time buttons to a cutting-time dialog. Each of these buttons first calls
' Analysis and stops if it returns False. All except the material button then require their NC
' file to exist and require ncplot1 or GetNcTime not to return 1 before a dialog opens. The edit
' buttons build the file paths from txtDir and the file-name boxes and open the file in UseEditor.
Imports System
Imports System.IO
Imports System.Math
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices

Partial Public Class FormKozai
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents so that Handles clauses in this class can attach event handlers
    ''' to them.
    ''' </summary>
    Friend WithEvents btnExe As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents RadioButton4 As System.Windows.Forms.RadioButton
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents RadioButton6 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton8 As System.Windows.Forms.RadioButton
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label


#Region "Setup       タイトル"

    Private Sub FormKozai_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The ini file is looked up next to the running executable, not in the current working
        ' directory.
        Curdr = Application.StartupPath()

        Try
            ' When Kozai.ini is absent, nothing is read and every control keeps its designer
            ' default.
            If System.IO.File.Exists(Curdr & "\Kozai.ini") Then
                Using inifile As New StreamReader(Curdr & "\Kozai.ini")

                    ' Text values are copied unvalidated, so a malformed number only surfaces
                    ' later when something parses these boxes.
                    txtZrapid.Text = inifile.ReadLine
                    txtNige.Text = inifile.ReadLine
                    txtDia.Text = inifile.ReadLine
                    txtFeed.Text = inifile.ReadLine
                    txtSpeed.Text = inifile.ReadLine
                    txtKaisu.Text = inifile.ReadLine
                    txtFeed3.Text = inifile.ReadLine
                    txtDia2.Text = inifile.ReadLine
                    txtNokosi.Text = inifile.ReadLine
                    txtFeedR.Text = inifile.ReadLine
                    txtSpeedR.Text = inifile.ReadLine
                    txtMiniHaba.Text = inifile.ReadLine
                    txtMaxHaba.Text = inifile.ReadLine
                    txtZkirikomi.Text = inifile.ReadLine
                    txtFukasa.Text = inifile.ReadLine
                    txtLenX.Text = inifile.ReadLine
                    txtLenY.Text = inifile.ReadLine
                    txtLenZ.Text = inifile.ReadLine
                    ' CInt throws on non-numeric text. Control then jumps to the Catch, so
                    ' controls filled before the failing line keep their new values and later ones
                    ' keep their defaults.
                    Kijun = CInt(inifile.ReadLine)
                    TateYoko = CInt(inifile.ReadLine)
                    MigiHidari = CInt(inifile.ReadLine)

                    ' Only 1, 2 and 3 map to their own buttons, which the English captions call
                    ' Left Top, Left Bottom and Right Top. Any other value, for example 0 or 7,
                    ' selects RadioButton4 (Right Bottom).
                    If Kijun = 1 Then
                        RadioButton1.Checked = True
                    ElseIf Kijun = 2 Then
                        RadioButton2.Checked = True
                    ElseIf Kijun = 3 Then
                        RadioButton3.Checked = True
                    Else
                        RadioButton4.Checked = True
                    End If


                    ' Two-way choice: exactly 1 selects RadioButton5 and any other value,
                    ' including 0, selects RadioButton6.
                    If TateYoko = 1 Then
                        RadioButton5.Checked = True
                    Else
                        RadioButton6.Checked = True
                    End If

                    ' Same rule as TateYoko: 1 selects RadioButton7 and everything else selects
                    ' RadioButton8.
                    If MigiHidari = 1 Then
                        RadioButton7.Checked = True
                    Else
                        RadioButton8.Checked = True
                    End If

                    ' These reads depend on the three integer lines above having been consumed
                    ' first; the radio-button updates in between do not touch the reader.
                    txtNagasa.Text = inifile.ReadLine
                    txtAngle.Text = inifile.ReadLine
                    txtDir.Text = inifile.ReadLine
                    txtFile.Text = inifile.ReadLine
                    txtFile2.Text = inifile.ReadLine
                    txtFile3.Text = inifile.ReadLine
                    txtFile4.Text = inifile.ReadLine
                    G92 = CInt(inifile.ReadLine)
                    Ofuku = CInt(inifile.ReadLine)

                    ' G92 equal to 1 selects Yes; any other number selects No.
                    If G92 = 1 Then
                        RdobtnYes.Checked = True
                    Else
                        RdobtnNo.Checked = True
                    End If

                    ' Ofuku equal to 1 selects 1WAY; any other number selects 2WAY.
                    If Ofuku = 1 Then
                        Rdobtn1way.Checked = True
                    Else
                        Rdobtn2way.Checked = True
                    End If

                End Using
            End If
            ' Relabelling runs inside the same Try as the ini read. If reading the ini throws, the
            ' captions are left in their designer language even when English is set.
            If English Then
                Me.Text = "Steel Block cutting by Diagonal line"
                Label19.Text = "Rapid Move Height"
                Label1.Text = "Cutting by Diagonal line"
                Label9.Text = "Height of Rapid Move:"
                Label22.Text = "ROUGHING TOOL"
                Label2.Text = "Diameter:"
                Label7.Text = "Feed Rate:"
                Label23.Text = "Spindle Speed:"
                ' Label9 is assigned twice in this block, so this later text is the one that stays
                ' on screen.
                Label9.Text = "Z Down Value:"
                Label11.Text = "Standard Cutting Width:"
                Label13.Text = "Limit Cutting Width:"
                Label31.Text = "Remainder:"
                Label24.Text = "FINISH ENDMILL"
                Label25.Text = "Diameter:"
                Label32.Text = "Feed Rate:"
                Label27.Text = "Spindle Speed"
                Label15.Text = "Cutting Times"
                Label18.Text = "Times"
                Label35.Text = "Depth"
                Label78.Text = "Depth = Material Height + Extended length"
                Label46.Text = "Back Feed Rate:"
                Label45.Text = "MATERIAL"
                Label43.Text = "Width"
                Label42.Text = "Length"
                Label41.Text = "Height"
                Label52.Text = "Start Point"
                RadioButton1.Text = "Left Top"
                RadioButton2.Text = "Left Bottom"
                RadioButton3.Text = "Right Top"
                RadioButton4.Text = "Right Bottom"
                Label53.Text = "Distance from"
                Label44.Text = "   Start Point"
                RadioButton5.Text = "Width"
                RadioButton6.Text = "Vertical"
                Label54.Text = "Angle (Degree)"
                Label47.Text = "Degrees"
                RadioButton7.Text = "Right Angle"
                RadioButton8.Text = "Left Angle"
                Label4.Text = "Safety Area"
                Label20.Text = "(Tool goes down out of this area.)"
                RdobtnYes.Text = "Yes"
                RdobtnNo.Text = "No"
                Rdobtn1way.Text = "1WAY"
                Rdobtn2way.Text = "2WAY"
                Label16.Text = "Roughing File:"
                Label30.Text = "Finish File:"
                Label55.Text = "Rough Check:"
                Label51.Text = "Finish Check:"
                Label17.Text = "Write Folder:"
                btnEditRC.Text = "EDIT"
                btnEditR.Text = "EDIT"
                btnEditFC.Text = "EDIT"
                btnEditF.Text = "EDIT"
                BtnTimeA.Text = "TIME"
                BtnTimeS.Text = "TIME"
                btnSelect.Text = "SELECT"
                btnKozai.Text = "MATERIAL"
                BtnAra.Text = "ROUGHING"
                BtnAraCheck.Text = "R CHECK"
                BtnSiage.Text = "FINISH"
                BtnSiageCheck.Text = "F CHECK"
                btnExe.Text = "START"
                btnCancel.Text = "CANCEL"
            End If


        Catch ex As Exception

            ' The message names the full ini path and the exception text so the user can tell a
            ' missing folder from a bad line.
            If English Then
                MsgBox(Curdr & "\Kozai.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr & "\Kozai.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If
            Exit Sub

        End Try


    End Sub
#End Region

#Region     "Disp        描画関連"
    ''' <summary>
    ''' Opens the material view. It skips the file checks the other view buttons make, because it
    ''' only plots the block outline.
    ''' </summary>
    Private Sub btnKozai_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKozai.Click
        Dim FG As FormGraphKozai = New FormGraphKozai
        ' Analysis runs before Area1 is touched, so a False return leaves the previous plot area
        ' untouched and no dialog is shown.
        If Analysis() = False Then Exit Sub
        ' Area1 is cleared and then given four points: Kozai's P1 at Z = -LenZ, and Kozai's P2
        ' plus both Box2 corners at Z = 0. Only the first point carries the material depth.
        Area1.clear()
        Area1.Pnt(Kozai.P1.X, Kozai.P1.Y, -LenZ)
        Area1.Pnt(Kozai.P2.X, Kozai.P2.Y, 0)
        Area1.Pnt(Box2.P1.X, Box2.P1.Y, 0)
        Area1.Pnt(Box2.P2.X, Box2.P2.Y, 0)
        ' incp is set to 0 here, to 1 by the roughing buttons and to 2 by the finish buttons,
        ' always just before the dialog is shown.
        incp = 0
        FG.ShowDialog()
    End Sub

    ''' <summary>
    ''' Roughing view. Requires FilePath2 to name an existing file and ncplot1(2) not to return 1,
    ''' in that order.
    ''' </summary>
    Private Sub BtnAra_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAra.Click
        Dim FG As FormGraphKozai = New FormGraphKozai
        If Analysis() = False Then Exit Sub
        ' FilePath2 is tested only after Analysis has run; btnEditR_Click also assigns it from
        ' txtDir and txtFile2.
        If System.IO.File.Exists(FilePath2) = False Then
            If English Then
                MessageBox.Show("There is no Roughing file.", "Confirmation")
            Else
                MessageBox.Show("荒取りファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' ncplot1 is called only once the file is known to exist. A result of 1 blocks the dialog,
        ' and any other value lets it open.
        If ncplot1(2) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        incp = 1
        FG.ShowDialog()
    End Sub

    ''' <summary>
    ''' Finish view. Same sequence as roughing, but it uses FilePath, passes 1 to ncplot1 and sets
    ''' incp to 2.
    ''' </summary>
    Private Sub BtnSiage_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSiage.Click
        Dim FG As FormGraphKozai = New FormGraphKozai
        If Analysis() = False Then Exit Sub
        If System.IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no Finish file.", "Confirmation")
            Else
                MessageBox.Show("仕上げファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot1(1) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        incp = 2
        FG.ShowDialog()
    End Sub

    ''' <summary>
    ''' Roughing check view. It uses FilePath4 and ncplot1(4) but shares incp = 1 with the roughing
    ''' view.
    ''' </summary>
    Private Sub BtnAraCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnAraCheck.Click
        Dim FG As FormGraphKozai = New FormGraphKozai
        If Analysis() = False Then Exit Sub
        If System.IO.File.Exists(FilePath4) = False Then
            If English Then
                MessageBox.Show("There is no Roughing Check file.", "Confirmation")
            Else
                MessageBox.Show("荒取りチェックファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot1(4) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        incp = 1
        FG.ShowDialog()
    End Sub

    ''' <summary>
    ''' Finish check view. It uses FilePath3 and ncplot1(3) and shares incp = 2 with the finish
    ''' view. Its English message is the same one the finish button shows.
    ''' </summary>
    Private Sub BtnSiageCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnSiageCheck.Click
        Dim FG As FormGraphKozai = New FormGraphKozai
        If Analysis() = False Then Exit Sub
        If System.IO.File.Exists(FilePath3) = False Then
            If English Then
                MessageBox.Show("There is no Finish file.", "Confirmation")
            Else
                MessageBox.Show("仕上げチェックファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot1(3) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        incp = 2
        FG.ShowDialog()
    End Sub
#End Region


    ''' <summary>
    ''' Opens the roughing file in the external editor. It also sets FilePath2 as a side effect,
    ''' which the roughing view and roughing time buttons read.
    ''' </summary>
    Private Sub btnEditR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditR.Click
        ' Or evaluates both tests, which is harmless here. An empty folder or an empty file name
        ' aborts before FilePath2 is changed.
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If

        ' The path is a plain join with one backslash, for example folder D:\nc and file ara.nc
        ' give D:\nc\ara.nc. A folder already ending in a backslash yields a doubled separator.
        FilePath2 = txtDir.Text & "\" & txtFile2.Text

        ' Chr(34) wraps the path in double quotes so a folder containing spaces reaches the editor
        ' as one argument. Shell returns without waiting for the editor to close.
        Shell(UseEditor & " " & Chr(34) & FilePath2 & Chr(34) & " ", vbNormalFocus)
    End Sub

    ''' <summary>
    ''' Same pattern for the roughing check file: txtFile4 goes into FilePath4, which
    ''' BtnAraCheck_Click tests.
    ''' </summary>
    Private Sub btnEditRC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditRC.Click
        If txtDir.Text = "" Or txtFile4.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If

        FilePath4 = txtDir.Text & "\" & txtFile4.Text

        Shell(UseEditor & " " & Chr(34) & FilePath4 & Chr(34) & " ", vbNormalFocus)
    End Sub

    ''' <summary>
    ''' Same pattern for the finish check file: txtFile3 goes into FilePath3, which
    ''' BtnSiageCheck_Click tests.
    ''' </summary>
    Private Sub btnEditFC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditFC.Click
        If txtDir.Text = "" Or txtFile3.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If

        FilePath3 = txtDir.Text & "\" & txtFile3.Text

        Shell(UseEditor & " " & Chr(34) & FilePath3 & Chr(34) & " ", vbNormalFocus)
    End Sub

    ''' <summary>
    ''' Same pattern for the finish file: txtFile goes into FilePath, which BtnSiage_Click and
    ''' BtnTimeS_Click test.
    ''' </summary>
    Private Sub btnEditF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditF.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If

        FilePath = txtDir.Text & "\" & txtFile.Text

        Shell(UseEditor & " " & Chr(34) & FilePath & Chr(34) & " ", vbNormalFocus)
    End Sub

#Region     "Time        時間"
    ''' <summary>
    ''' Shows the machining time for the roughing file. It follows the same checks as the view
    ''' buttons, but calls GetNcTime instead of ncplot1.
    ''' </summary>
    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim T As FormNcTime = New FormNcTime
        Dim Ret As Integer
        If Analysis() = False Then Exit Sub
        If System.IO.File.Exists(FilePath2) = False Then
            If English Then
                MessageBox.Show("There is no Roughing NC file.", "Confirmation")
            Else
                MessageBox.Show("荒取りＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' Pmd(3) is loaded with RapidZ before GetNcTime is called, so the value is already in
        ' place when the time is computed.
        Pmd(3) = RapidZ
        Ret = GetNcTime(FilePath2)
        ' A return of 1 aborts before the time dialog is shown; any other value continues.
        If Ret = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        ' The dialog's LblFile shows only the file name from txtFile2, not the full path that was
        ' timed.
        T.LblFile.Text = txtFile2.Text
        T.ShowDialog()

    End Sub
    ''' <summary>
    ''' Finish counterpart of BtnTimeA_Click. It times FilePath and labels the dialog with txtFile.
    ''' </summary>
    Private Sub BtnTimeS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeS.Click
        Dim T As FormNcTime = New FormNcTime
        Dim Ret As Integer
        If Analysis() = False Then Exit Sub
        If System.IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no Finish NC file.", "Confirmation")
            Else
                MessageBox.Show("仕上ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' Same ordering as the roughing case: Pmd(3) is set before GetNcTime is called.
        Pmd(3) = RapidZ
        Ret = GetNcTime(FilePath)
        If Ret = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        T.LblFile.Text = txtFile.Text
        T.ShowDialog()
    End Sub
#End Region

    ''' <summary>
    ''' This and the following handlers have empty bodies, so clicks and text changes on these
    ''' controls do nothing here. Their Handles clauses still require each named control to exist
    ''' with events.
    ''' </summary>
    Private Sub Label47_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label47.Click

    End Sub

    Private Sub txtAngle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAngle.TextChanged

    End Sub

    Private Sub Label4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub txtNige_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNige.TextChanged

    End Sub

    Private Sub Label53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label53.Click

    End Sub

    Private Sub Label48_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label48.Click

    End Sub

    Private Sub Label44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label44.Click

    End Sub

    Private Sub Label54_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label54.Click

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    ''' <summary>
    ''' Typing in txtNagasa triggers no recalculation; its value is only picked up when another
    ''' action reads the box.
    ''' </summary>
    Private Sub txtNagasa_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNagasa.TextChanged

    End Sub


End Class
