''' <summary>
''' FormKozai's previews in FormGraphKozai (MATERIAL, a program's path, a broken program) and the
''' view rules of DispModule.
''' </summary>
Public Class PreviewTests

    ''' <summary>The picture as the window paints it.</summary>
    Private Shared Function Picture(d As Form) As Bitmap
        ' DrawToBitmap renders what the PictureBox paints, so the check sees the drawn picture and
        ' not just the control.
        Dim pb As PictureBox = DirectCast(d, FormGraphKozai).PictureBox1
        Dim bmp As New Bitmap(pb.Width, pb.Height)
        pb.DrawToBitmap(bmp, New Rectangle(0, 0, pb.Width, pb.Height))
        Return bmp
    End Function

    ''' <summary>Whether a pixel next to p (within one) has colour c.</summary>
    Private Shared Function Near(bmp As Bitmap, p As PointF, c As Color) As Boolean
        ' Allows one pixel of rounding around the projected point. GetPixel throws if the point
        ' lies on or outside the bitmap's edge.
        For dx = -1 To 1
            For dy = -1 To 1
                If bmp.GetPixel(CInt(p.X) + dx, CInt(p.Y) + dy).ToArgb() = c.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    <Fact>
    Public Sub MaterialDrawsTheDiagonalFace()
        Dim pink As Boolean = False
        Ui.Run(Sub()
                   Dim f As FormKozai = Ui.WorkedCase(Ui.NewDir())
                   Ui.Answering(Sub() f.btnKozai.PerformClick(),
                                Sub(d)
                                    ' ToolXZ switches to the front view before the picture is
                                    ' taken.
                                    DirectCast(d, FormGraphKozai).ToolXZ.PerformClick()
                                    ' Seen from the front, the face runs from X 20 to 20 + 50 tan 30
                                    ' and from Z 0 to -30.
                                    pink = Near(Picture(d), DispModule.Pix((20 + 20 + 50 * Math.Tan(Math.PI / 6)) / 2, 0, -15), Color.Pink)
                                End Sub)
                   f.Close()
               End Sub)
        Assert.True(pink)
    End Sub

    <Fact>
    Public Sub FinishPreviewWritesTheMovesToFile10()
        Dim dir As String = Ui.NewDir()
        File.WriteAllLines(Path.Combine(dir, "F.NC"), {"%", "(PREVIEW)", "G90G92X0Y0Z60.", "S1000", "F100", "M03",
                                                      "G00X10.Y5.", "Z2.", "G01Z-1.", "G41X20.D01", "G03X30.Y15.J10.", "G40G00Z50.", "M02", "%"})
        Dim cyan As Boolean = False
        Ui.Run(Sub()
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   Assert.Empty(Ui.Answering(Sub() f.BtnSiage.PerformClick(),
                                             Sub(d) cyan = Near(Picture(d), DispModule.Pix(15, 5, -1), Color.Cyan)))
                   f.Close()
               End Sub)
        Assert.True(cyan)
        ' Each move is a code line followed by its coordinates, with each start equal to the
        ' previous end: 1012 for rapids, 1011 for feeds, -9988 for the G03 arc, and -9999 at the
        ' end. The first move starts at the G92 point (0, 0, 60). G41X20. keeps G01, and the arc's
        ' (20, 15) is its start plus J10.
        Assert.Equal({"1012", "0 0 60 10 5 60", "1012", "10 5 60 10 5 2", "1011", "10 5 2 10 5 -1",
                      "1011", "10 5 -1 20 5 -1", "-9988", "20 5 -1 30 15 -1 20 15 3",
                      "1012", "30 15 -1 30 15 50", "-9999"}, File.ReadAllLines(Path.Combine(Curdr, "File10")))
    End Sub

    <Fact>
    Public Sub AWordThatIsNotANumberShowsNoWindow()
        Dim dir As String = Ui.NewDir()
        ' "1..5" cannot be read as a number, so drawing is refused with one message and no window
        ' opens.
        File.WriteAllLines(Path.Combine(dir, "RC.NC"), {"G00X10.Y5.", "G01X1..5"})
        Dim opened As Boolean = False
        Ui.Run(Sub()
                   English = False
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   Assert.Equal({"エラーがあるので描画できません。"}, Ui.Answering(Sub() f.BtnAraCheck.PerformClick(), Sub(d) opened = True))
                   f.Close()
               End Sub)
        Assert.False(opened)
    End Sub

    ''' <summary>A left-button press at a, a move to b unless it is a, and the release at b.</summary>
    Private Shared Sub Drag(pb As PictureBox, a As Point, b As Point)
        ' OnMouseDown, OnMouseMove and OnMouseUp are protected members of Control; calling them
        ' through reflection raises the PictureBox's mouse events without a real pointer.
        Dim mouse = Function(name As String, p As Point) GetType(Control).GetMethod("OnMouse" & name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(pb, {New MouseEventArgs(MouseButtons.Left, 1, p.X, p.Y, 0)})
        mouse("Down", a)
        ' Skipping the move when b equals a makes a plain click.
        If b <> a Then mouse("Move", b)
        mouse("Up", b)
    End Sub

    <Fact>
    Public Sub DraggingUpAndLeftZoomsToTheRectangleAndAClickDoesNot()
        Dim zoom, afterClick, fits As Double
        Ui.Run(Sub()
                   Dim f As FormKozai = Ui.WorkedCase(Ui.NewDir())
                   Ui.Answering(Sub() f.btnKozai.PerformClick(),
                                Sub(d)
                                    Dim pb As PictureBox = DirectCast(d, FormGraphKozai).PictureBox1
                                    Dim s As Double = Scal
                                    ' 250 x 140 on the picture: the wider fraction rules.
                                    fits = 1 / Math.Max(250 / pb.Width, 140 / pb.Height)
                                    Drag(pb, New Point(300, 200), New Point(50, 60))
                                    zoom = Scal / s
                                    ' A drag too narrow to zoom, then a click far from it.
                                    Drag(pb, New Point(100, 100), New Point(105, 200))
                                    Drag(pb, New Point(400, 300), New Point(400, 300))
                                    afterClick = Scal / s
                                End Sub)
                   f.Close()
               End Sub)
        Assert.Equal(fits, zoom, 6)
        Assert.Equal(zoom, afterClick, 9)
    End Sub

    <Fact>
    Public Sub APreviewThatCannotBeDrawnSaysSoOnce()
        Dim dir As String = Ui.NewDir()
        File.WriteAllLines(Path.Combine(dir, "F.NC"), {"G00X10.Y5.", "G01X20."})
        Dim texts As List(Of String) = Nothing
        Ui.Run(Sub()
                   Dim f As FormKozai = Ui.WorkedCase(dir)
                   texts = Ui.Answering(Sub() f.BtnSiage.PerformClick(),
                                        Sub(d)
                                            ' Deleting File10 after the window opens makes every
                                            ' later paint fail. Two refreshes must still give a
                                            ' single message, not one for each paint.
                                            File.Delete(Path.Combine(Curdr, "File10"))
                                            DirectCast(d, FormGraphKozai).PictureBox1.Refresh()
                                            DirectCast(d, FormGraphKozai).PictureBox1.Refresh()
                                        End Sub)
                   f.Close()
               End Sub)
        Assert.Single(texts)
    End Sub

    <Fact>
    Public Sub SetscaleFitsTheAreaAndAPointLandsOnItsPixel()
        Dim ar As New Area
        ar.Pnt(0, 0, 0) : ar.Pnt(100, 50, 20)
        ' No rotation, so X runs across the screen and Y runs up it.
        rot3dp({0, 0}, {0.0, 0})
        MaxMinArea(ar)
        ' 0.9 of 1000 x 700: the width rules, 9 pixels a mm; the centre (50, 25) at (500, 350).
        setscale(1000, 700, 0.9)
        Assert.Equal(9.0, Scal, 9)
        Dim p As PointF = DispModule.Pix(100, 50, 20)
        Assert.Equal(950.0, p.X, 3)
        Assert.Equal(125.0, p.Y, 3)
    End Sub

    <Fact>
    Public Sub FrontAndSideViewsPutZUp()
        Dim p0, p1 As PointF
        ' Only differences between two points are checked, so where the origin lands does not
        ' matter.
        Scal = 2
        ' XZ: X across, Z up.
        rot3dp({0, 3, 0}, {0.0, -90, 0})
        p0 = DispModule.Pix(0, 0, 0) : p1 = DispModule.Pix(10, 20, 30)
        ' 10 mm in X moves the point 20 pixels right, and 30 mm in Z moves it 60 pixels up; Y adds
        ' nothing across the screen.
        Assert.Equal(10 * Scal, p1.X - p0.X, 3)
        Assert.Equal(-30 * Scal, p1.Y - p0.Y, 3)
        ' YZ: Y across, Z up.
        rot3dp({0, 1, 3, 0}, {0.0, -90, -90, 0})
        p0 = DispModule.Pix(0, 0, 0) : p1 = DispModule.Pix(10, 20, 30)
        ' 20 mm in Y now moves the point 40 pixels right, and Z still goes up.
        Assert.Equal(20 * Scal, p1.X - p0.X, 3)
        Assert.Equal(-30 * Scal, p1.Y - p0.Y, 3)
    End Sub

End Class
