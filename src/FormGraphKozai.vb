' Draws a 3D view of a steel block, its diagonal cut face and optional overlays into PictureBox1.
' Every redraw goes through KozaiPlot, and the caller must set grp first: CreateGraphics in button
' handlers, e.Graphics in Paint. View buttons load a rotation sequence into ia/angL, pass it to
' rot3dp and redraw with reset 1, which refits the scale. Toggle buttons flip one overlay flag and
' redraw with reset 0, which keeps the scale and origin. A left drag rubber-bands a screen
' rectangle, and on release Scal, DispModule.xp and DispModule.yp are changed so the boxed area
' fills the picture box.
Imports System.Drawing.Drawing2D
Public Class FormGraphKozai
    ''' <summary>
    ''' Each flag shows one overlay while True: icl the grid, ictr the center line, ixyz the axes,
    ''' ianz the safety zone and itool the tool outline; each is copied from its toolbar button's
    ''' Checked state.
    ''' </summary>
    Dim icl As Boolean                  ' 0:非表示  1:表示
    Dim ictr As Boolean
    Dim ixyz As Boolean
    Dim ianz As Boolean
    Dim itool As Boolean
    ''' <summary>
    ''' Rotation sequence for rot3dp, read from index 1: ia holds rotation codes and angL the
    ''' matching angles, and every view writes 0 into ia right after its last rotation.
    ''' </summary>
    Dim ia(6) As Integer
    Dim angL(6) As Double
    ''' <summary>
    ''' Passed to carln with the grid: 1 for the plan and oblique views, 2 for XZ, 3 for YZ.
    ''' </summary>
    Dim type As Integer
    ''' <summary>
    ''' Shared by the grid, center line and axes, so each caller sets its color and width just
    ''' before use.
    ''' </summary>
    Dim nxtPen As New Pen(Color.Silver, 1)
    Private Pwidth As Integer
    Private Pheight As Integer
    ''' <summary>
    ''' True only between a left-button press and the release; it gates the rubber-band frame in
    ''' MouseMove.
    ''' </summary>
    Private isDrag As Boolean = False
    Private isPlotError As Boolean = False
    ''' <summary>
    ''' The frame currently on screen, in screen coordinates; DrawReversibleFrame erases by drawing
    ''' the same frame again, so this must match what was last drawn.
    ''' </summary>
    Private theRectangle As Rectangle = New Rectangle(New Point(0, 0), New Size(0, 0))
    ''' <summary>
    ''' Screen coordinates of the drag corners; (0,0) means not set.
    ''' </summary>
    Private startPoint As Point
    Private endPoint As Point
    ''' <summary>
    ''' The same drag corners in PictureBox1 client coordinates, used for the zoom arithmetic.
    ''' </summary>
    Private Pos1 As Point
    Private Pos2 As Point
    Private Sub FormGraphKozai_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        icl = True
        ictr = True
        ixyz = True
        ianz = True
        itool = True
        ToolBtnCarline.Checked = True
        ToolBtnCentLine.Checked = True
        ToolBtnAxis.Checked = True
        ToolBtnAnzen.Checked = True
        ToolBtnDown.Checked = True
        type = 1
        ia(1) = 0
        ' With ia(1) = 0 the sequence is empty, giving the plain XY view that ToolXY_Click also
        ' uses.
        rot3dp(ia, angL)
        MaxMinArea(Area1)
        Pwidth = PictureBox1.Width
        Pheight = PictureBox1.Height
        ' The 0.9 factor matches the one KozaiPlot passes when it refits the scale.
        setscale(Pwidth, Pheight, 0.9)
        If English Then
            Me.Text = "Steel Block cutting by Diagonal line ( Interval 10mm )"
            ToolDisplay.Text = "ReDraw"
            ToolBtnCarline.Text = " Grid "
            ToolBtnCentLine.Text = "Center Line"
            ToolBtnAxis.Text = "  Axis  "
            ToolBtnAnzen.Text = "Safety Zone"
            ToolBtnDown.Text = "Tool Up Down"
            ToolEnd.Text = "Close"
        End If
    End Sub
    Private Sub ToolDisplay_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolDisplay.Click
        ' grp must be set before KozaiPlot, which draws through it.
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(0)
    End Sub
    ''' <summary>
    ''' reset = 1 recomputes the extents and fits the scale. reset = 0 keeps the current scale and
    ''' origin, so a zoom survives redraws and repaints. An exception is shown in a message box
    ''' once, until a drawing succeeds: dismissing the box repaints, and that fails the same way.
    ''' </summary>
    Private Sub KozaiPlot(ByVal reset As Integer)
        Try
            ''鋼材合わせ面用
            grp.Clear(Color.Black)
            If reset = 1 Then
                MaxMinArea(Area1)
                setscale(PictureBox1.Width, PictureBox1.Height, 0.9)
            End If
            ' The block is drawn first, so its pink fill lies under every overlay drawn after it.
            plotKozai()
            ' A 10-unit grid pitch, matching the 10mm interval in the English title.
            Dim pitch As Double = 10
            If icl = True Then
                nxtPen.Color = Color.MediumBlue
                nxtPen.Width = 1
                carln(type, pitch, nxtPen)
            End If
            If ianz = True Then
                Anzen()
            End If
            ' The tool outline needs both the toggle and a positive incp.
            If itool And incp > 0 Then ToolDown()
            If ictr = True Then
                nxtPen.Color = Color.GreenYellow
                nxtPen.Width = 2
                cenln(nxtPen)
            End If
            If ixyz = True Then
                nxtPen.Color = Color.Red
                nxtPen.Width = 3
                zahyokei(nxtPen)
            End If
            ' The cutting path is drawn last, on top of everything, and only when incp > 0.
            If incp > 0 Then ncplot20()
            ' A successful draw re-arms the message box for the next failure.
            isPlotError = False
        Catch ex As Exception
            If Not isPlotError Then
                isPlotError = True
                MsgBox(ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Fills the cut face in pink between Line1 at z = 0 and -Line1 at z = -LenZ, traces its edges
    ''' in magenta, then draws the Kozai outline in white at both depths with vertical edges.
    ''' </summary>
    Private Sub plotKozai()
        Dim Lines(4) As Line
        Dim Li0 As New Line, Li1 As New Line
        Dim Pt3D(4) As Pnt3D
        myPen.Color = Color.Magenta
        myPen.Width = 2
        ' The arrays are used from index 1; element 0 is never filled.
        For i = 1 To 4
            Lines(i) = New Line
            Pt3D(i) = New Pnt3D
        Next
        Li0.Copy(Line1)
        ' The polygon points and the edges below follow the same order: Line1's start and end at z
        ' = 0, then -Line1's start and end at -LenZ.
        Li1.Copy(-Line1)
        Pt3D(1).Pt = Li0.SP : Pt3D(1).Z = 0
        Pt3D(2).Pt = Li0.EP : Pt3D(2).Z = 0
        Pt3D(3).Pt = Li1.SP : Pt3D(3).Z = -LenZ
        Pt3D(4).Pt = Li1.EP : Pt3D(4).Z = -LenZ
        FilPolygn(Brushes.Pink, Pt3D)
        GoLinL(Li0)
        GoLinP(Li0.EP, 0, Li1.SP, -LenZ)
        GoLinL(Li1, -LenZ, -LenZ)
        GoLinP(Li1.EP, -LenZ, Li0.SP, 0)
        myPen.color = Color.White
        Kozai.Get4Line(Lines) ''
        GoLinL(Lines(1))
        GoLinL(Lines(2))
        GoLinL(Lines(3))
        GoLinL(Lines(4))
        GoLinL(Lines(1), -LenZ, -LenZ)
        GoLinL(Lines(2), -LenZ, -LenZ)
        GoLinL(Lines(3), -LenZ, -LenZ)
        GoLinL(Lines(4), -LenZ, -LenZ)
        ' Vertical edges are drawn only at the ends of Lines(1) and Lines(3).
        GoLinP(Lines(1).SP, 0, Lines(1).SP, -LenZ)
        GoLinP(Lines(1).EP, 0, Lines(1).EP, -LenZ)
        GoLinP(Lines(3).SP, 0, Lines(3).SP, -LenZ)
        GoLinP(Lines(3).EP, 0, Lines(3).EP, -LenZ)
    End Sub
    ''' <summary>
    ''' Outlines the Box2 safety zone with dashed lines at the top level only.
    ''' </summary>
    Private Sub Anzen()
        Dim Lines(4) As Line
        For i = 1 To 4
            Lines(i) = New Line
        Next
        myPenD.color = Color.MediumVioletRed
        myPen.width = 2
        Box2.Get4Line(Lines) ''
        GoLinLD(Lines(1))
        GoLinLD(Lines(2))
        GoLinLD(Lines(3))
        GoLinLD(Lines(4))
    End Sub
    ''' <summary>
    ''' For incp = 1, outlines Box3 and draws the chord of Line1 that Box3's Intsec returns; for any
    ''' other positive incp, outlines Box4 instead.
    ''' </summary>
    Private Sub ToolDown()
        Dim Lines(4) As Line
        Dim chord As New Line

        For i = 1 To 4
            Lines(i) = New Line
        Next
        myPenD.color = Color.LightSeaGreen
        myPen.width = 1
        Dim InterSecFlg As Integer
        If incp = 1 Then
            Box3.Intsec(Line1, InterSecFlg, chord)
            GoLinLD(chord)
        End If
        If incp = 1 Then
            Box3.Get4Line(Lines) ''
        Else
            Box4.Get4Line(Lines) ''
        End If
        GoLinLD(Lines(1))
        GoLinLD(Lines(2))
        GoLinLD(Lines(3))
        GoLinLD(Lines(4))
    End Sub
    ''' <summary>
    ''' Reads File10 under Curdr as pairs of lines: an integer code, then space-separated numbers.
    ''' Code 1011 draws a solid line and 1012 a dashed one, both through movf2 and xy. 1013, 1014
    ''' and -9988 go to pltArr, dspCir and dspArc. Code -9999 or end of file stops the loop, and
    ''' other codes skip their value line.
    ''' </summary>
    Private Sub ncplot20()
        Dim arr(10) As Double
        Dim xy(3) As Double
        Ssr = New System.IO.StreamReader(Curdr & "\File10")
        myPen.color = Color.Cyan
        myPen.width = 1
        myPenD.color = Color.Yellow
        myPenD.width = 1
        Dim ln As String
        Try
            Do
                Dim code As Integer
                ln = Ssr.ReadLine
                If ln Is Nothing Then Exit Do
                code = CInt(ln)
                If code = -9999 Then Exit Do
                ln = Ssr.ReadLine
                If ln Is Nothing Then Exit Do
                ' Values need single spaces between them and at most 10 per line; an empty field
                ' or an 11th value throws, and KozaiPlot catches it and shows it.
                Dim fields As String() = ln.Split(" ")
                Dim i As Integer = 0
                For Each field As String In fields
                    ' i is raised before the store, so the first value lands in arr(1).
                    i += 1
                    arr(i) = CDbl(field)
                Next
                If code = 1011 Or code = 1012 Then
                    movf2(3, arr, 4, xy, 1)
                    If code = 1011 Then
                        GoLine(arr, xy)
                    Else
                        GoLineD(arr, xy)
                    End If
                ElseIf code = 1013 Then
                    pltArr(arr)
                ElseIf code = 1014 Then
                    dspCir(arr)         '' 円描画
                ElseIf code = -9988 Then
                    dspArc(arr)         '' 円弧描画
                End If
            Loop Until ln Is Nothing
        Finally
            ' The reader is closed even when parsing throws, before the exception reaches
            ' KozaiPlot.
            Ssr.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Each view button sets type and a rotation sequence, then redraws with reset 1, refitting the
    ''' scale and dropping any zoom.
    ''' </summary>
    Private Sub ToolXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXY.Click
        type = 1
        ia(1) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolXZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXZ.Click
        type = 2
        ' XZ view: one rotation, code 3, by -90.
        ia(1) = 3 : angL(1) = -90
        ia(2) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolYZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolYZ.Click
        type = 3
        ia(1) = 1 : angL(1) = -90
        ia(2) = 3 : angL(2) = -90
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1.Click
        type = 1
        ' Oblique views rotate by code 1, then code 3. View1a differs from View1 only in the
        ' second angle (-30 vs -60), and View2, View3 and View4 change the first angle to -30,
        ' -150 and 150.
        ia(1) = 1 : angL(1) = 30
        ia(2) = 3 : angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolView1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1a.Click
        type = 1
        ia(1) = 1 : angL(1) = 30
        ia(2) = 3 : angL(2) = -30
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView2.Click
        type = 1
        ia(1) = 1 : angL(1) = -30
        ia(2) = 3 : angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3.Click
        type = 1
        ia(1) = 1 : angL(1) = -150
        ia(2) = 3 : angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolView3a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3a.Click
        type = 1
        ia(1) = 1 : angL(1) = -150
        ia(2) = 3 : angL(2) = -30
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    Private Sub ToolView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView4.Click
        type = 1
        ia(1) = 1 : angL(1) = 150
        ia(2) = 3 : angL(2) = -60
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(1)
    End Sub
    ''' <summary>
    ''' Toggle handlers copy the button's Checked state into the flag and redraw with reset 0, so
    ''' the zoom survives.
    ''' </summary>
    Private Sub ToolBtnCarline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCarline.Click
        If ToolBtnCarline.Checked Then
            icl = True
        Else
            icl = False
        End If
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(0)
    End Sub
    Private Sub ToolBtnCentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCentLine.Click
        If ToolBtnCentLine.Checked Then
            ictr = True
        Else
            ictr = False
        End If
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(0)
    End Sub
    Private Sub ToolBtnAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAxis.Click
        If ToolBtnAxis.Checked Then
            ixyz = True
        Else
            ixyz = False
        End If
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(0)
    End Sub
    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Paint draws through the event's Graphics, and with reset 0 a repaint keeps the zoom.
        grp = e.Graphics
        KozaiPlot(0)
    End Sub
    Private Sub ToolEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolEnd.Click
        Me.Close()
    End Sub
    Private Sub ToolBtnAnzen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAnzen.Click
        If ToolBtnAnzen.Checked Then
            ianz = True
        Else
            ianz = False
        End If
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(0)
    End Sub
    Private Sub ToolBtnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnDown.Click
        If ToolBtnDown.Checked Then
            itool = True
        Else
            itool = False
        End If
        grp = PictureBox1.CreateGraphics()
        KozaiPlot(0)
    End Sub
    '-----------------------------------------------------
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseDown
        ' Only the left button starts the frame, but startPoint is stored for any button.
        If e.Button = MouseButtons.Left Then
            isDrag = True
        End If
        '開始点を記録する
        Dim pic As Control = DirectCast(sender, Control)
        ' Screen coordinates, because DrawReversibleFrame draws on the screen rather than the
        ' control.
        startPoint = pic.PointToScreen(New Point(e.X, e.Y))
        ' Zeroed so MouseUp can tell whether the mouse moved after the press.
        endPoint = New Point(0, 0)
    End Sub
    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseMove
        If isDrag = True Then
            '前に描いた矩形を消す
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)
            '終点の座標を求める
            endPoint = CType(sender, Control).PointToScreen(New Point(e.X, e.Y))
            '新しく矩形を描く
            Dim wid As Integer = endPoint.X - startPoint.X
            Dim hgt As Integer = endPoint.Y - startPoint.Y
            ' Kept so the next move, or the release, can erase exactly this frame.
            theRectangle = New Rectangle(startPoint.X, startPoint.Y, wid, hgt)

            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)
        End If
    End Sub
    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles PictureBox1.MouseUp
        Try
            Dim i As Integer
            isDrag = False
            ' Erases the last frame left on screen.
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)
            '矩形の上にあるコントロールを取得
            Dim r As Rectangle
            ' Tints BurlyWood every form control whose screen rectangle meets the drag frame.
            For i = 0 To Me.Controls.Count - 1
                r = Me.Controls.Item(i).RectangleToScreen(Me.Controls.Item(i).ClientRectangle)
                If r.IntersectsWith(theRectangle) Then
                    Me.Controls.Item(i).BackColor = Color.BurlyWood
                End If
            Next
            ' Emptied so the first erase of the next drag draws nothing visible.
            theRectangle = New Rectangle(0, 0, 0, 0)

            ' A zero end point means no drag since the press, which sets it to zero. Both points
            ' are set back to zero after zooming.
            If startPoint.X = 0 And startPoint.Y = 0 Then Exit Sub
            If endPoint.X = 0 And endPoint.Y = 0 Then Exit Sub
            ' A drag under 10 pixels on either axis is treated as a click.
            If Math.Abs(startPoint.X - endPoint.X) < 10 Or Math.Abs(startPoint.Y - endPoint.Y) < 10 Then Exit Sub

            Pos1 = PictureBox1.PointToClient(startPoint)
            Pos2 = PictureBox1.PointToClient(endPoint)
            If Math.Abs(Pos1.X - Pos2.X) < 10 Or Math.Abs(Pos1.Y - Pos2.Y) < 10 Then Exit Sub

            Pwidth = PictureBox1.Width
            Pheight = PictureBox1.Height
            ' xm, ym is the picture box center; "/" yields a Double, which is rounded into the
            ' Integer.
            Dim xm As Integer = Pwidth / 2
            Dim ym As Integer = Pheight / 2
            ' Pwithの比率　ー＞　ymで求める
            Dim xRatio As Double = Math.Abs(Pos2.X - Pos1.X) / Pwidth
            Dim yRatio As Double = Math.Abs(Pos2.Y - Pos1.Y) / Pheight
            Dim cl As Double
            ' The larger ratio makes sure the whole box fits. A 200x100 box in an 800x600 picture
            ' gives 0.25 and 0.167, so cl = 0.25 and Scal grows by 4.
            If xRatio > yRatio Then
                cl = xRatio
            Else
                cl = yRatio
            End If
            '新しいスケールと原点
            Dim xpO As Double = (CInt((Pos1.X + Pos2.X) / 2) - DispModule.xp) / Scal
            Dim yy As Integer = CInt((Pos1.Y + Pos2.Y) / 2)
            Dim ypO As Double = (DispModule.yp - yy) / Scal
            Scal = Scal / cl
            ' Places that world point at the picture center under the new scale.
            DispModule.xp = xm - xpO * Scal
            DispModule.yp = ym + ypO * Scal
            grp = PictureBox1.CreateGraphics()
            KozaiPlot(0)
            ' Cleared so a later release without a new drag exits early.
            startPoint = New Point(0, 0)
            endPoint = New Point(0, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
