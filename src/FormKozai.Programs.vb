' Generates four NC programs for one diagonal cut across stock, using values held by the form once
' Analysis returns True. The four programs are a finish program, a check run of that finish, a
' roughing program and a check run of the roughing. btnExe_Click builds one header comment, puts
' it in all four files, and writes the files one after another with a StreamWriter. The finish
' path is Line1 intersected with Box2, and the roughing lines are parallels to Line1 intersected
' with Box3. Closing the form, including through Cancel, saves the fields to Kozai.ini in a fixed
' line order.
Imports Kozai_UserMath
'--------------------------------------------------------------------------
' class FormKozai
'
'       Description : Form Class ( Kozai Setting )
'
'--------------------------------------------------------------------------
Imports System.IO
Partial Public Class FormKozai
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' btnSelect_Click reuses this dialog and seeds it with txtDir, so browsing opens at the folder
	''' already typed.
	''' </summary>
	Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog

' Initializing
#Region " Initializing "
	'-----------------------------------------------------------------------
	'   Procedure   : Private tmpY
	'   Description : Local temporary variables
	'-----------------------------------------------------------------------

#End Region

' Control events
#Region " Control events "

	'-----------------------------------------------------------------------
	'   Procedure   : Private btnExe_Click
	'   Description : Click Event ( Execute Button )
	'-----------------------------------------------------------------------
	Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click

		' Each Intsec call sets this; zero means the line did not meet the box, and the run ends
		' with an error message.
		Dim InterSecFlg As Integer
		' Holds 1 or 2 and is passed to Para, so all roughing parallels are taken on the same side
		' of Line1.
		Dim ParaSide As Integer
		' Header comment built once and written into all four programs.
		Dim wStr As String

		' Any exception raised below ends in the Catch, which shows only its message.
		Try
			'  parameter analysis
			If Analysis() = False Then Exit Sub
			'  FILE  already exist ?
			If (File.Exists(FilePath) = True) Or (File.Exists(FilePath2) = True) Or (File.Exists(FilePath3) = True) Or (File.Exists(FilePath4) = True) Then
				' One prompt covers all four files: if any exists, OK lets all four be rewritten
				' and Cancel stops before any is opened.
				If English Then
					If MessageBox.Show("File is already exist.  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
						Exit Sub
					End If
				Else
					If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
						Exit Sub
					End If
				End If
			End If
			'  Header
			If Kijun = 1 Then
				' Only 1 to 3 are tested, so any other Kijun is written as right bottom.
				wStr = "( LEFT TOP "
			ElseIf Kijun = 2 Then
				wStr = "( LEFT BOTTOM "
			ElseIf Kijun = 3 Then
				wStr = "( RIGHT TOP "
			Else
				wStr = "( RIGHT BOTTOM "
			End If
			If TateYoko = 1 Then
				wStr = wStr & " HORIZONTAL "
			Else
				wStr = wStr & " VERTICAL "
			End If
			wStr = wStr & Format(Nagasa, "0.000")
			If MigiHidari = 1 Then
				wStr = wStr & "  RIGHT ANGLE "
			Else
				wStr = wStr & "  LEFT ANGLE "
			End If
			' For example, Kijun 1, TateYoko 1, Nagasa 50, MigiHidari 1 and AngD2 30 give "( LEFT
			' TOP  HORIZONTAL 50.000  RIGHT ANGLE 30.000 DEGREE )".
			wStr = wStr & Format(AngD2, "0.000") & " DEGREE )"
			'-----------------------------------------------------------------------      
			' final process
			'-----------------------------------------------------------------------      
			Dim Dist, Pitch As Double
			' Holds the finish path first, then each roughing parallel in turn.
			Dim Line2 As New Line
			Dim tmpLine As Line
			Dim P1, P2 As New Pnt
			Dim sw As StreamWriter


			' Line2 receives the part of Line1 that lies inside Box2, and the finish cut runs
			' along it.
			Box2.Intsec(Line1, InterSecFlg, Line2)
			If InterSecFlg = 0 Then
				If English Then
					MsgBox("There is no intersecdtion into Material.", MsgBoxStyle.OkOnly, "Error!")
				Else
					MsgBox("鋼材寸法との交点が求まりません。", MsgBoxStyle.OkOnly, "エラー！")
				End If
				Exit Sub
			End If
			' The parallel at CutterD on side 1 supplies the approach and exit points, so the G41
			' and G40 moves that switch compensation on and off start and end away from Line2.
			tmpLine = Line2.Para(1, CutterD)
			'
			'  finish
			'
			sw = New StreamWriter(FilePath)
			sw.WriteLine("%")
			sw.WriteLine("(DIAGONAL CUT FINISH)")
			sw.WriteLine(wStr)
			sw.WriteLine("(DIAGONAL CUT " & Format(CutterD, "0.00") & " PAI  OFFSET D01)")
			sw.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  DEPTH " & Format(Fukasa, "0.00") & "  FINISH " & Format(Kaisu, "0") & " TIMES)")
			' With G92 the current position becomes X0 Y0 Z RapidZ; otherwise the program raises
			' to RapidZ and then rapids to the origin.
			If G92 = 1 Then
				sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
			Else
				sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
				sw.WriteLine("G00X0Y0")
			End If
			sw.WriteLine("S" & Format(Speed, "0"))
			sw.WriteLine("F" & Format(Feed, "0"))
			sw.WriteLine("M03")
			' A Kaisu of zero or less skips the loop, and the file then holds no cutting moves.
			For i As Integer = 1 To Kaisu
				If i = 1 Then
					sw.WriteLine("G00X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
					' Rapid to 10 above the cut depth, then feed the rest of the way down.
					sw.WriteLine("G00Z" & Format(-Fukasa + 10, "0.000"))
					sw.WriteLine("G01Z" & Format(-Fukasa, "0.000"))
				Else
					' Later passes stay at depth and feed from the exit point back to the approach
					' point at Feed3 before retracing the same cut.
					sw.WriteLine("G01X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000") & "F" & Format(Feed3, "0"))
				End If
				sw.WriteLine("G41G01X" & Format(Line2.SP.X, "0.000") & "Y" & Format(Line2.SP.Y, "0.000") & "D01F" & Format(Feed, "0"))
				sw.WriteLine("G01X" & Format(Line2.EP.X, "0.000") & "Y" & Format(Line2.EP.Y, "0.000"))
				sw.WriteLine("G40G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
			Next
			sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
			sw.WriteLine("G00X0Y0")
			sw.WriteLine("M05")
			sw.WriteLine("M02")
			sw.WriteLine("%")
			sw.Close()
			'
			'  check
			'
			sw = New StreamWriter(FilePath3)
			sw.WriteLine("%")
			sw.WriteLine("(CHECK DIAGONAL CUT FINISH)")
			sw.WriteLine(wStr)
			sw.WriteLine("(DIAGONAL CUT " & Format(CutterD, "0.00") & " PAI  OFFSET D01)")
			sw.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  DEPTH " & Format(Fukasa, "0.00") & "  FINISH " & Format(Kaisu, "0") & " TIMES)")
			If G92 = 1 Then
				sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
			Else
				sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
				sw.WriteLine("G00X0Y0")
			End If
			sw.WriteLine("S" & Format(Speed, "0"))
			sw.WriteLine("F" & Format(Feed, "0"))
			sw.WriteLine("M03")
			sw.WriteLine("G00X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
			sw.WriteLine("G00Z10.000")
			sw.WriteLine("G01Z0.000")
			sw.WriteLine("G41G01X" & Format(Line2.SP.X, "0.000") & "Y" & Format(Line2.SP.Y, "0.000") & "D01F" & Format(Feed, "0"))
			sw.WriteLine("G01X" & Format(Line2.EP.X, "0.000") & "Y" & Format(Line2.EP.Y, "0.000"))
			sw.WriteLine("G40G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
			sw.WriteLine("G01Z10.000")
			'
			'  Check Line
			'
			sw.WriteLine("M01")
			sw.WriteLine("M03")
			sw.WriteLine("( CHANGE FEED  F" & Format(Feed3, "0") & " )")
			sw.WriteLine("G01X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000") & "F" & Format(Feed3, "0"))
			sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
			sw.WriteLine("G00X0Y0")
			sw.WriteLine("M05")
			sw.WriteLine("M02")
			sw.WriteLine("%")
			sw.Close()
			'
			'  rough
			'
			'  Start point
			If Kijun = 1 Then
				P1.X = LenX
				If MigiHidari = 1 Then
					P1.Y = 0
				Else
					P1.Y = -LenY
				End If
			ElseIf Kijun = 2 Then
				P1.X = LenX
				If MigiHidari = 1 Then
					P1.Y = 0
				Else
					P1.Y = LenY
				End If
			ElseIf Kijun = 3 Then
				P1.X = -LenX
				If MigiHidari = 1 Then
					P1.Y = -LenY
				Else
					P1.Y = 0
				End If
			ElseIf Kijun = 4 Then
				P1.X = -LenX
				If MigiHidari = 1 Then
					P1.Y = LenY
				Else
					P1.Y = 0
				End If
			End If
			' Dist comes back as the length that, less NokosiRyo, is split into roughing passes
			' below.
			Line1.Perpen(P1, P2, Dist)
			tmpLine = New Line(Line1.SP, P1)
			' Only the sign of tmpY is used: a positive value picks side 1, and zero or a negative
			' value picks side 2.
			tmpY = Line1 / tmpLine
			If tmpY > 0 Then
				ParaSide = 1
			Else
				ParaSide = 2
			End If
			' Roughing program: Xkiri lines parallel to Line1, each cut down to -LenZ in Zkirikomi
			' steps.
			sw = New StreamWriter(FilePath2)
			Dist = Dist - NokosiRyo
			' Fix truncates toward zero. For example, Dist = 23 and Xkirikomi = 5 give Xkiri = 4
			' and Pitch = 5.75. If XMaxkiri is 5, this adds one pass, giving Xkiri = 5 and Pitch =
			' 4.6. At most one pass is added here.
			Dim Xkiri As Integer = Fix(Dist / Xkirikomi)
			' Forcing at least one pass keeps the division below from being by zero, even when
			' Dist is smaller than Xkirikomi.
			If Xkiri = 0 Then Xkiri = 1
			Pitch = Dist / Xkiri
			If Pitch > XMaxkiri Then
				Xkiri = Xkiri + 1
				Pitch = Dist / Xkiri
			End If
			sw.WriteLine("%")
			sw.WriteLine("(DIAGONAL CUT ROUGHING)")
			sw.WriteLine(wStr)
			sw.WriteLine("(DIAGONAL CUT " & Format(CutD2, "0.00") & " PAI  REMAINDER " & Format(NokosiRyo, "0.00") & " )")
			sw.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  Z DOWN " & Format(Zkirikomi, "0.00") & "  DEPTH " & Format(LenZ, "0.00") & " )")
			If G92 = 1 Then
				sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
			Else
				sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
				sw.WriteLine("G00X0Y0")
			End If
			' Roughing uses its own spindle speed and feed, SpeedR and FeedR.
			sw.WriteLine("S" & Format(SpeedR, "0"))
			sw.WriteLine("F" & Format(FeedR, "0"))
			sw.WriteLine("M03")
			Dim Offset, ZKiri As Double
			' Passes run from the farthest offset inward. With Pitch = 4.6, NokosiRyo = 0.5 and
			' CutR2 = 5, Offset goes from 24.4 at i = 4 down to 5.5 at i = 0. The last pass leaves
			' NokosiRyo in place for the finish program.
			For i As Integer = Xkiri - 1 To 0 Step -1
				sw.WriteLine("(---------- NEW LINE ----------)")
				Offset = Pitch * i + NokosiRyo + CutR2
				Line2 = Line1.Para(ParaSide, Offset)
				' tmpLine receives the part of this parallel inside Box3, and every depth step
				' cuts along it.
				Box3.Intsec(Line2, InterSecFlg, tmpLine)

				' Stopping here leaves the roughing file partly written, while the finish and
				' finish-check files are already complete.
				If InterSecFlg = 0 Then
					If English Then
						MsgBox("There is no intersecdtion into Material.", MsgBoxStyle.OkOnly, "Error!")
					Else
						MsgBox("鋼材寸法との交点が求まりません。", MsgBoxStyle.OkOnly, "エラー！")
					End If
					sw.Close()
					Exit Sub
				End If
				' A step down past the depth cuts the first pass at the depth.
				ZKiri = Math.Max(-Zkirikomi, -LenZ)
				' One-way mode: each depth starts at SP, cuts to EP and retracts to RapidZ. With
				' Zkirikomi 3 and LenZ 10, the loop cuts at -3, -6 and -9, and the steps after it
				' cut at -10.
				If Ofuku = 1 Then
					While ZKiri > -LenZ
						sw.WriteLine("G00X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
						sw.WriteLine("G00Z" & Format(ZKiri + 10, "0.000"))
						sw.WriteLine("G01Z" & Format(ZKiri, "0.000"))
						sw.WriteLine("G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
						sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
						ZKiri = ZKiri - Zkirikomi
					End While
					sw.WriteLine("G00X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
					sw.WriteLine("G00Z" & Format(-LenZ + 10, "0.000"))
					sw.WriteLine("G01Z" & Format(-LenZ, "0.000"))
					sw.WriteLine("G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
					sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
				Else
					' Zigzag mode stays down between depths. With the same numbers, it cuts -3 to
					' EP, -6 to SP, -9 to EP, then -10 to SP.
					sw.WriteLine("G00X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
					sw.WriteLine("G00Z" & Format(ZKiri + 10, "0.000"))
					sw.WriteLine("G01Z" & Format(ZKiri, "0.000"))
					sw.WriteLine("G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
					' Direction = 1 means the tool is at EP. It flips at each new depth, and a
					' negative value sends the tool back toward SP.
					Dim Direction As Integer = 1
					ZKiri = ZKiri - Zkirikomi
					While ZKiri > -LenZ
						sw.WriteLine("G01Z" & Format(ZKiri, "0.000"))
						Direction = Direction * (-1)
						If Direction < 0 Then
							sw.WriteLine("G01X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
						Else
							sw.WriteLine("G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
						End If
						ZKiri = ZKiri - Zkirikomi
					End While
					' The final pass is written on its own so the bottom reaches exactly -LenZ,
					' even when LenZ is not a multiple of Zkirikomi.
					sw.WriteLine("G01Z" & Format(-LenZ, "0.000"))
					Direction = Direction * (-1)
					If Direction < 0 Then
						sw.WriteLine("G01X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
					Else
						sw.WriteLine("G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
					End If
					sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
				End If
			Next
			' Reached only after every roughing line has been written; the file then ends with the
			' spindle stopped.
			sw.WriteLine("G00X0Y0")
			sw.WriteLine("M05")
			sw.WriteLine("M02")
			sw.WriteLine("%")
			sw.Close()
			'
			'  check short
			'
			sw = New StreamWriter(FilePath4)
			sw.WriteLine("%")
			sw.WriteLine("(CHECK DIAGONAL CUT ROUGHING)")
			sw.WriteLine(wStr)
			sw.WriteLine("(DIAGONAL CUT " & Format(CutD2, "0.00") & " PAI  REMAINDER " & Format(NokosiRyo, "0.00") & " )")
			sw.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  Z DOWN " & Format(Zkirikomi, "0.00") & "  DEPTH " & Format(LenZ, "0.00") & " )")
			If G92 = 1 Then
				sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
			Else
				sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
				sw.WriteLine("G00X0Y0")
			End If
			sw.WriteLine("S" & Format(SpeedR, "0"))
			sw.WriteLine("F" & Format(FeedR, "0"))
			sw.WriteLine("M03")
			Dim Probed As Integer = 0
			' Recomputes the same offsets, side and Box3 intersections as the roughing loop, so
			' each traced line matches a roughing line.
			For i As Integer = Xkiri - 1 To 0 Step -1
				sw.WriteLine("(---------- NEW LINE ----------)")
				Offset = Pitch * i + NokosiRyo + CutR2
				Line2 = Line1.Para(ParaSide, Offset)
				Box3.Intsec(Line2, InterSecFlg, tmpLine)

				If InterSecFlg = 0 Then
					If English Then
						MsgBox("There is no intersecdtion into Material.", MsgBoxStyle.OkOnly, "Error!")
					Else
						MsgBox("鋼材寸法との交点が求まりません。", MsgBoxStyle.OkOnly, "エラー！")
					End If
					sw.Close()
					Exit Sub
				End If
				sw.WriteLine("G00X" & Format(tmpLine.SP.X, "0.000") & "Y" & Format(tmpLine.SP.Y, "0.000"))
				sw.WriteLine("G00Z10.000")
				sw.WriteLine("G01Z0.000")
				' Probed limits the full-depth probe and optional stop to the first, outermost
				' line. Every other line is traced at Z0 only.
				If Probed = 0 Then
					sw.WriteLine("G01Z" & Format(-LenZ, "0.000"))
					sw.WriteLine("M01")
					sw.WriteLine("M03")
					sw.WriteLine("G00Z0.000")
					Probed = 1
				End If
				sw.WriteLine("G01X" & Format(tmpLine.EP.X, "0.000") & "Y" & Format(tmpLine.EP.Y, "0.000"))
				sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
			Next
			sw.WriteLine("G00X0Y0")
			sw.WriteLine("M05")
			sw.WriteLine("M02")
			sw.WriteLine("%")
			sw.Close()
			' The completion message appears only when all four files have been written.
			If English Then
				MessageBox.Show("finished!", "Confirmation")
			Else
				MessageBox.Show("完了！", "確認")
			End If
		Catch ex As Exception
			MsgBox(ex.Message)
		End Try

	End Sub

	'-----------------------------------------------------------------------
	'   Procedure   : Private btnSelect_Click
	'   Description : Click Event ( Select Button )
	'-----------------------------------------------------------------------
	Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click

		' If the dialog is cancelled, txtDir keeps its old text.
		FolderBrowserDialog1.SelectedPath = txtDir.Text
		If (FolderBrowserDialog1.ShowDialog = DialogResult.OK) Then
			txtDir.Text = FolderBrowserDialog1.SelectedPath

		End If


	End Sub

	'-----------------------------------------------------------------------
	'   Procedure   : Private btnCancel_Click
	'   Description : Click Event ( Cancel Button )
	'-----------------------------------------------------------------------
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		' Closing raises FormClosing, so Cancel also saves the settings to Kozai.ini.
		Me.Close()
	End Sub

	'-----------------------------------------------------------------------
	'   Procedure   : Private FormKozai_FormClosing
	'   Description : Close Event ( This form )
	'-----------------------------------------------------------------------
	Private Sub FormKozai_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		'-----------------------------------------------------------------------      
		' write to condition file
		'-----------------------------------------------------------------------      
		Try
			' Overwrites Kozai.ini in Curdr on every close.
			Dim sw As New System.IO.StreamWriter(Curdr & "\Kozai.ini")

			' The line order is the file's layout: 18 text fields, Kijun, TateYoko and MigiHidari,
			' 2 more fields, the folder, 4 file names, then two radio-button flags. Reordering
			' these lines changes what each saved line means.
			sw.WriteLine(txtZrapid.Text)
			sw.WriteLine(txtNige.Text)
			sw.WriteLine(txtDia.Text)
			sw.WriteLine(txtFeed.Text)
			sw.WriteLine(txtSpeed.Text)
			sw.WriteLine(txtKaisu.Text)
			sw.WriteLine(txtFeed3.Text)
			sw.WriteLine(txtDia2.Text)
			sw.WriteLine(txtNokosi.Text)
			sw.WriteLine(txtFeedR.Text)
			sw.WriteLine(txtSpeedR.Text)
			sw.WriteLine(txtMiniHaba.Text)
			sw.WriteLine(txtMaxHaba.Text)
			sw.WriteLine(txtZkirikomi.Text)
			sw.WriteLine(txtFukasa.Text)
			sw.WriteLine(txtLenX.Text)
			sw.WriteLine(txtLenY.Text)
			sw.WriteLine(txtLenZ.Text)
			sw.WriteLine(Kijun)
			sw.WriteLine(TateYoko)
			sw.WriteLine(MigiHidari)
			sw.WriteLine(txtNagasa.Text)
			sw.WriteLine(txtAngle.Text)
			sw.WriteLine(txtDir.Text)
			sw.WriteLine(txtFile.Text)
			sw.WriteLine(txtFile2.Text)
			sw.WriteLine(txtFile3.Text)
			sw.WriteLine(txtFile4.Text)
			' Saved as 1 or 0.
			If RdobtnYes.Checked = True Then
				sw.WriteLine("1")
			Else
				sw.WriteLine("0")
			End If
			' Saved as 1 or 2.
			If Rdobtn1way.Checked = True Then
				sw.WriteLine("1")
			Else
				sw.WriteLine("2")
			End If

			sw.Close()

		Catch ex As Exception
			' A write failure is only reported; e.Cancel is not set, so the form still closes.
			If English Then
				MsgBox(Curdr & "Kozai.ini file is can't Write." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Error!")
			Else
				MsgBox(Curdr & "Kozai.iniファイルが書き込めません。" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "エラー！")
			End If
		End Try

	End Sub

#End Region

End Class
