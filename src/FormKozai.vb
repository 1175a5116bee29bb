' Validates the machining parameters typed into the form, converts them into numeric settings, and
' derives the stock outline plus one guide line at a chosen angle. Analysis checks in a fixed
' order: blanks first, then non-numbers, then range rules field by field. On the first failure it
' shows a message in English or Japanese, chosen by English, and returns False. Only after every
' check passes does it read the corner and strip direction from the radio buttons and compute the
' line's start and end with the fields below. It then builds Kozai, Line1, Box2, Box3 and Box4, so
' a True result means all of these were assigned in that call.
Partial Public Class FormKozai
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' AngR is the angle in radians after the sign flip for MigiHidari, and TanG is its tangent;
    ''' TanG turns a distance along Y into the matching X offset of the line.
    ''' </summary>
    Dim AngR, TanG As Double
    ''' <summary>
    ''' Start and end of the guide line: Sx and Sy come from the corner and Nagasa, and Ex and Ey
    ''' are then held within the stock's X range by the branches below.
    ''' </summary>
    Dim Sx, Sy, Ex, Ey As Double
    ''' <summary>
    ''' Scratch values for the end-point calculation, meaningful only during one Analysis call.
    ''' </summary>
    Dim AddX, tmpX, tmpY, tmpZ As Double
    ''' <summary>
    ''' Case code for the end point: it starts at 1 and becomes 2, 3 or 4 depending on the corner,
    ''' the strip direction and which edge the line is cut off at.
    ''' </summary>
    Dim [type] As Integer
    ''' <summary>
    ''' Stock corners: p1 is a default Pnt and p2 is the opposite corner, whose X and Y signs follow
    ''' Kijun.
    ''' </summary>
    Dim p1, p2 As Pnt

    Friend WithEvents txtMaxHaba As System.Windows.Forms.TextBox
    Friend WithEvents txtMiniHaba As System.Windows.Forms.TextBox
    Friend WithEvents txtZkirikomi As System.Windows.Forms.TextBox
    Friend WithEvents txtFeedR As System.Windows.Forms.TextBox
    Friend WithEvents txtDia2 As System.Windows.Forms.TextBox
    Friend WithEvents txtDir As System.Windows.Forms.TextBox
    Friend WithEvents txtZrapid As System.Windows.Forms.TextBox
    Friend WithEvents txtDia As System.Windows.Forms.TextBox
    Friend WithEvents txtNige As System.Windows.Forms.TextBox
    Friend WithEvents txtNokosi As System.Windows.Forms.TextBox
    Friend WithEvents txtLenZ As System.Windows.Forms.TextBox
    Friend WithEvents txtLenY As System.Windows.Forms.TextBox
    Friend WithEvents txtLenX As System.Windows.Forms.TextBox
    Friend WithEvents txtAngle As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton5 As System.Windows.Forms.RadioButton
    Friend WithEvents txtNagasa As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton7 As System.Windows.Forms.RadioButton
    Friend WithEvents txtFeed As System.Windows.Forms.TextBox

    Private Function Analysis() As Boolean

        ' Empty text is caught first, then text that is not a number, before CDbl or CInt below.
        If txtZrapid.Text = "" Or txtDia2.Text = "" Or txtFeedR.Text = "" Or txtSpeedR.Text = "" Or txtZkirikomi.Text = "" Or _
            txtMiniHaba.Text = "" Or txtMaxHaba.Text = "" Or txtNokosi.Text = "" Or _
            txtDia.Text = "" Or txtFeed.Text = "" Or txtSpeed.Text = "" Or txtKaisu.Text = "" Or txtFukasa.Text = "" Or _
            txtFile2.Text = "" Or txtFile.Text = "" Or txtDir.Text = "" Or _
            txtLenX.Text = "" Or txtLenY.Text = "" Or txtLenZ.Text = "" Or txtFile3.Text = "" Or txtFile4.Text = "" Or _
            txtNagasa.Text = "" Or txtAngle.Text = "" Or _
            txtNige.Text = "" Or _
            txtFeed3.Text = "" Then

            If English = True Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        ' Passing IsNumeric does not limit size, so CInt below raises OverflowException for values
        ' outside the Integer range.
        If Not IsNumeric(txtZrapid.Text) Or Not IsNumeric(txtDia2.Text) Or Not IsNumeric(txtFeedR.Text) Or Not IsNumeric(txtSpeedR.Text) Or _
            Not IsNumeric(txtZkirikomi.Text) Or Not IsNumeric(txtMiniHaba.Text) Or Not IsNumeric(txtMaxHaba.Text) Or Not IsNumeric(txtNokosi.Text) Or _
            Not IsNumeric(txtDia.Text) Or Not IsNumeric(txtFeed.Text) Or Not IsNumeric(txtSpeed.Text) Or Not IsNumeric(txtKaisu.Text) Or _
            Not IsNumeric(txtFukasa.Text) Or Not IsNumeric(txtLenX.Text) Or Not IsNumeric(txtLenY.Text) Or Not IsNumeric(txtLenZ.Text) Or _
            Not IsNumeric(txtNagasa.Text) Or Not IsNumeric(txtAngle.Text) Or Not IsNumeric(txtNige.Text) Or Not IsNumeric(txtFeed3.Text) Then

            If English = True Then
                MsgBox("There is a Value that is not a Number. Input a Number.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("数値でない項目があります。数値を入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If


        ' Directory and file names are only checked for being non-blank; the paths are joined with
        ' a backslash and nothing is opened here.
        FilePath = txtDir.Text & "\" & txtFile.Text                         '作成するファイルのパス - FilePath
        FilePath2 = txtDir.Text & "\" & txtFile2.Text                       '作成するファイルのパス - FilePath2
        FilePath3 = txtDir.Text & "\" & txtFile3.Text                       'ファイルをインポートするパス - Filepath3
        FilePath4 = txtDir.Text & "\" & txtFile4.Text                       'ファイルをインポートするパス - Filepath4

        RapidZ = CDbl(txtZrapid.Text)                                       '早送り高さ
        ' Each range check comes right after its own conversion, so the first failing group
        ' decides the message and later fields are not read.
        If RapidZ <= 0.0 Then

            If English = True Then
                MsgBox("Hight of Rapid Movement is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さが、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        CutterD = CDbl(txtDia.Text)                                         '仕上げ工具径
        ' CInt rounds half to even, so "2.5" becomes 2 and "3.5" becomes 4 before the positivity
        ' check.
        Feed = CInt(txtFeed.Text)                                           '仕上げ送り速度
        Speed = CInt(txtSpeed.Text)                                         '仕上げ回転数
        Kaisu = CInt(txtKaisu.Text)                                         '仕上げ回数
        Feed3 = CInt(txtFeed3.Text)                                         '荒取りをする時の送りを、ファナック表示させるための値

        ' Zero is rejected for these five values, while the depth and remainder checks below
        ' accept zero and reject only negatives.
        If CutterD <= 0.0 Or Feed <= 0 Or Speed <= 0 Or Kaisu <= 0 Or Feed3 <= 0 Then

            If English = True Then
                MsgBox("Finish Diameter or Feed Rate or Spindle Speed or Cutting Times is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("仕上げ工具径、送り速度、回転数、仕上げ回数のどれかが０か、マイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        Fukasa = CDbl(txtFukasa.Text)                                       '深さ
        If Fukasa < 0.0 Then

            If English = True Then
                MsgBox("Depth is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("深さが、マイナスです。　深さはプラスで入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        NokosiRyo = CDbl(txtNokosi.Text)                                    '荒取り残し量
        If NokosiRyo < 0.0 Then

            If English = True Then
                MsgBox("Remainder is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("荒取り残し量が、マイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        CutD2 = CDbl(txtDia2.Text)                                          '荒取り工具径
        FeedR = CInt(txtFeedR.Text)                                         '荒取り送り速度
        SpeedR = CInt(txtSpeedR.Text)                                       '荒取り回転数

        If CutD2 <= 0.0 Or FeedR <= 0 Or SpeedR <= 0 Then

            If English = True Then
                MsgBox("Roughing Diameter or Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("荒取り工具径、送り速度、回転数のどれかが、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        Xkirikomi = CDbl(txtMiniHaba.Text)                                  '標準切削幅
        XMaxkiri = CDbl(txtMaxHaba.Text)                                    '最大切削幅
        ' The standard width must be strictly below the maximum: 3 with 3 is rejected, 2 with 3 is
        ' accepted.
        If Xkirikomi <= 0.0 Or Xkirikomi >= XMaxkiri Then

            If English = True Then
                MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        Zkirikomi = CDbl(txtZkirikomi.Text)                                 '標準切り込み量
        If Zkirikomi <= 0.0 Then

            If English = True Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If
        LenX = CDbl(txtLenX.Text)                                           '材料寸法
        LenY = CDbl(txtLenY.Text)                                           '材料寸法
        LenZ = CDbl(txtLenZ.Text)                                           '材料寸法
        If LenX <= 0.0 Or LenY <= 0.0 Or LenZ <= 0.0 Then

            If English = True Then
                MsgBox("There is 0 or Minus Value in Material Size.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("材料寸法に０かマイナスがあります。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If

        ' When none of the first three buttons is checked the corner falls through to 4, so Kijun
        ' is always between 1 and 4.
        If RadioButton1.Checked Then                                        '基準点、左上
            Kijun = 1
        ElseIf RadioButton2.Checked Then                                    '基準点、左下
            Kijun = 2
        ElseIf RadioButton3.Checked Then                                    '基準点、右下
            Kijun = 3
        Else                                                                '基準点、右上
            Kijun = 4
        End If

        If RadioButton5.Checked Then                                        '基準点から帯状に削る方向、横方向
            TateYoko = 1
        Else                                                                '基準点から帯状に削る方向、縦方向
            TateYoko = 2
        End If
        Nagasa = CDbl(txtNagasa.Text)                                       '基準点からの寸法
        ' A Nagasa of 0 passes; only negative values are rejected.
        If Nagasa < 0.0 Then

            If English = True Then
                MsgBox("Size from Start Point is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("基準点からの寸法が、マイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If

        If RadioButton7.Checked Then                                        '基準点から帯状に削る開始点
            MigiHidari = 1
        Else
            MigiHidari = 2
        End If
        AngD = CDbl(txtAngle.Text)                                          '帯状に削る開始点からの角度
        ' AngD2 keeps the angle as entered, before the sign flip below.
        AngD2 = AngD
        RapidXplus = CDbl(txtNige.Text)                                     '周囲の安全領域
        If AngD < 0.0 Or RapidXplus < 0.0 Then

            If English = True Then
                MsgBox("Angle or Safety Area is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("角度か周囲の安全領域が、マイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Analysis = False
            Exit Function

        End If

        If RdobtnYes.Checked Then
            G92 = 1
        Else
            G92 = 0
        End If

        If Rdobtn1way.Checked Then
            Ofuku = 1
        Else
            Ofuku = 2
        End If

        ' Choosing the other start side mirrors the line by negating the angle, so 30 becomes -30
        ' and TanG changes sign.
        If MigiHidari = 2 Then
            AngD = -AngD
        End If

        AngR = AngD * Math.PI / 180.0
        TanG = Math.Tan(AngR)

        [type] = 1

        ' Kijun 1 and 2 put the stock on positive X and Kijun 3 and 4 on negative X; Kijun 1 and 3
        ' put it on negative Y and Kijun 2 and 4 on positive Y.
        p1 = New Pnt()
        If Kijun = 1 Then
            p2 = New Pnt(LenX, -LenY)
            ' Horizontal strips start Nagasa along X on the Y = 0 edge, while vertical strips
            ' start on the far X edge, Nagasa along Y, and end at the far Y edge.
            If TateYoko = 1 Then
                Sx = Nagasa
                Sy = 0
            Else
                Sx = LenX
                Sy = -Nagasa
                Ey = -LenY
                [type] = 3
            End If
        ElseIf Kijun = 2 Then
            p2 = New Pnt(LenX, LenY)
            If TateYoko = 1 Then
                Sx = Nagasa
                Sy = 0
            Else
                Sx = LenX
                Sy = Nagasa
                Ey = LenY
                [type] = 2
            End If
        ElseIf Kijun = 3 Then
            p2 = New Pnt(-LenX, -LenY)
            If TateYoko = 1 Then
                Sx = -Nagasa
                Sy = 0
            Else
                Sx = -LenX
                Sy = -Nagasa
                Ey = -LenY
                [type] = 2
            End If
        Else
            p2 = New Pnt(-LenX, LenY)
            If TateYoko = 1 Then
                Sx = -Nagasa
                Sy = 0
            Else
                Sx = -LenX
                Sy = Nagasa
                Ey = LenY
                [type] = 3
            End If
        End If

        ' The line crosses the full height, so its X shift is LenY times TanG: with Kijun 2,
        ' Nagasa 10, LenX 100, LenY 50 and 30 degrees, AddX ≈ 28.87 and Ex ≈ 38.87, which is
        ' inside 0..100, so Ey = 50 and the type stays 1.
        If TateYoko = 1 Then
            AddX = LenY * TanG
            Ex = Sx + AddX
            If Kijun = 1 Or Kijun = 3 Then
                Ey = -LenY
            Else
                Ey = LenY
            End If

            If Kijun < 3 Then
                ' If the end passes the right edge, X is held at LenX and Y is shortened to the
                ' height where the line meets that edge: with Kijun 1, Nagasa 90 and 30 degrees,
                ' Ex = 118.87 becomes 100, Ey = 10 / 0.577 ≈ 17.32, negated to -17.32, and the
                ' type is 2.
                If Ex > LenX Then
                    Ex = LenX
                    tmpX = LenX - Sx
                    Ey = tmpX / Math.Abs(TanG)
                    [type] = 3
                    If Kijun = 1 Then
                        Ey = -Ey
                        [type] = 2
                    End If
                ElseIf Ex < 0.0 Then
                    Ex = 0.0
                    Ey = Sx / Math.Abs(TanG)
                    [type] = 3
                    If Kijun = 1 Then
                        Ey = -Ey
                        [type] = 2
                    End If
                End If
            Else
                ' Mirror of the case above for negative X: the end is held within -LenX..0 using
                ' the distance |Sx|, and type codes 2 and 3 swap roles.
                If Ex < -LenX Then
                    Ex = -LenX
                    tmpX = LenX - Math.Abs(Sx)
                    Ey = tmpX / Math.Abs(TanG)
                    [type] = 2
                    If Kijun = 3 Then
                        Ey = -Ey
                        [type] = 3
                    End If
                ElseIf Ex > 0.0 Then
                    Ex = 0.0
                    Ey = Math.Abs(Sx) / Math.Abs(TanG)
                    [type] = 2
                    If Kijun = 3 Then
                        Ey = -Ey
                        [type] = 3
                    End If
                End If
            End If
        Else
            ' A 90 degree line has no finite tangent, so it is handled apart: the end Y equals the
            ' start Y, and X goes to 0 or to twice the width by the sign of AngD.
            If Math.Abs(AngD) = 90.0 Then
                Ey = Sy
                [type] = 4
                If Kijun < 3 Then
                    If AngD < 0.0 Then
                        Ex = 0.0
                    Else
                        Ex = LenX * 2.0
                    End If
                Else
                    If AngD > 0.0 Then
                        Ex = 0.0
                    Else
                        Ex = -LenX * 2.0
                    End If
                End If
            Else
                ' tmpZ is the remaining Y length from the start and tmpY the matching X shift:
                ' with Kijun 2, LenX 20, LenY 50, Nagasa 10 and -30 degrees, tmpY ≈ -23.09 and Ex
                ' ≈ -3.09 < 0, so Ey = 50 - 40 × (-3.09) / (-23.09) ≈ 44.64, Ex = 0, and the type
                ' is 4.
                tmpZ = LenY - Nagasa
                tmpY = tmpZ * TanG
                Ex = Sx + tmpY
                If Kijun < 3 Then
                    If Ex < 0 Then
                        Ey = LenY - tmpZ * Ex / tmpY
                        Ex = 0.0
                        [type] = 4
                        If Kijun = 1 Then
                            Ey = -Ey
                        End If
                    End If
                Else
                    If Ex > 0 Then
                        Ey = LenY - tmpZ * Ex / tmpY
                        Ex = 0.0
                        [type] = 4
                        If Kijun = 3 Then
                            Ey = -Ey
                        End If
                    End If
                End If
            End If
        End If


        ' Kozai spans from the default Pnt to the signed corner p2 chosen above.
        Kozai = New Box(p1, p2)                                                     'Boxを作る
        Line1 = New Line(Sx, Sy, Ex, Ey)
        ' For Kijun 2 or 3 the line is negated with the Line type's unary minus operator.
        If Kijun = 2 Or Kijun = 3 Then
            Line1 = -Line1
        End If
        ' AddLen is called three times on Kozai: with the safety margin alone, then with the
        ' margin plus the roughing radius, then with the margin plus the finishing radius.
        Box2 = Kozai.AddLen(RapidXplus)
        CutR2 = CutD2 / 2.0
        Box3 = Kozai.AddLen(CutR2 + RapidXplus)                                 '工具半径と周囲の安全領域を足した幅で作る
        CutterR = CutterD / 2.0
        Box4 = Kozai.AddLen(CutterR + RapidXplus)                               '仕上げ工具半径と周囲の安全領域を足した幅で作る
        ' Reached only when every check has passed and all the values above have been assigned.
        Analysis = True
    End Function

End Class
