''' <summary>
''' Tests ncplot2, ncplot1 and GetNcTime on small NC files written to the startup folder, then opens
''' each of four graph windows on the File10 that ncplot2 writes and drives them with toolbar clicks
''' and raised mouse events. Every test writes and reads the same File10 and the same module values
''' (Curdr, Area1, Scal, the rapid rates, Pmd), so each test sets the values it needs right before
''' the call under test. The drawing tests count exact cyan pixels, the colour of myPen, in a
''' rendering of the picture, and they require that the ModalWatcher's Texts stay empty.
''' </summary>
Public Class DisplayTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    Private Shared Function WriteNc(name As String, ParamArray blocks() As String) As String
        Dim path As String = IO.Path.Combine(Dir, name)
        ' WriteAllLines overwrites the file, so tests that reuse a name always start from the
        ' blocks given here.
        IO.File.WriteAllLines(path, blocks)
        Return path
    End Function

    Private Shared Function SampleNc() As String
        ' Eight moves come out: the G92 block only sets (0, 0, 10); S, F300 and M03 make no move;
        ' "Y8.000" keeps G01 modal; the lone "F300" changes the feed only.
        Return WriteNc("display.nc", "%", "(R CHAMFER RADIUS)", "G90G92X0Y0Z10.000", "S1000", "F300", "M03",
                       "G00X5.000Y-2.000", "G00Z1.000", "G01Z-1.000", "G01X3.000", "Y8.000",
                       "G01Y9.000F200", "F300", "G00Z10.000", "G00X0Y0", "M05", "M02", "%")
    End Function

    <Fact>
    Public Sub Ncplot2WritesFile10AndArea()
        Curdr = Dir
        Assert.Equal(0, ncplot2(SampleNc()))
        ' Each move is a code line, then its six numbers. The first, G00X5Y-2 from (0, 0, 10), is
        ' "1012" then "0 0 10 5 -2 10". All values are whole numbers, so CStr writes no decimal
        ' separator.
        Assert.Equal({"1012", "0 0 10 5 -2 10", "1012", "5 -2 10 5 -2 1", "1011", "5 -2 1 5 -2 -1",
                      "1011", "5 -2 -1 3 -2 -1", "1011", "3 -2 -1 3 8 -1", "1011", "3 8 -1 3 9 -1",
                      "1012", "3 9 -1 3 9 10", "1012", "3 9 10 0 0 10", "-9999"},
                     IO.File.ReadAllLines(IO.Path.Combine(Dir, "File10")))
        ' X runs 0 to 5, Y -2 to 9 and Z -1 to 10 over all starts and ends; Skip(1) drops index 0,
        ' which ncplot2 leaves at 0.
        Assert.Equal({0.0, 5, -2, 9, -1, 10}, Area1.Skip(1))
    End Sub

    <Fact>
    Public Sub NcplotReturns1OnAWordItCannotRead()
        Curdr = Dir
        ' G02 is not among the G codes ReadNcMoves accepts, and neither is the Q word below, so
        ' both throw inside ncplot2 and come back as 1.
        Assert.Equal(1, ncplot2(WriteNc("arc.nc", "G90G92X0Y0Z10.000", "G02X1.000Y1.000")))
        Assert.Equal(1, ncplot1(WriteNc("word.nc", "G90G92X0Y0Z10.000", "G01X1.000Q2")))
    End Sub

    <Fact>
    Public Sub GetNcTimeReturns1ForACutWithNoFeed()
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : Pmd(3) = 10
        ' The rates are positive, so the early return does not fire; the G01 move has F still 0,
        ' which gives 1.
        Assert.Equal(1, GetNcTime(WriteNc("nofeed.nc", "G90G92X0Y0Z10.000", "G01Z0.000")))
    End Sub

    Private Shared Function CyanPixels(pb As PictureBox) As Integer
        Using bmp As New Bitmap(pb.Width, pb.Height)
            ' The picture box is rendered into bmp at its own size, and then every pixel is
            ' checked against Color.Cyan.
            pb.DrawToBitmap(bmp, New Rectangle(0, 0, pb.Width, pb.Height))
            Dim n As Integer = 0
            For x As Integer = 0 To bmp.Width - 1
                For y As Integer = 0 To bmp.Height - 1
                    If bmp.GetPixel(x, y).ToArgb() = Color.Cyan.ToArgb() Then n += 1
                Next
            Next
            Return n
        End Using
    End Function

    ''' <summary>
    ''' Each row holds one form type, so each Theory runs once for each of the four graph windows.
    ''' </summary>
    Public Shared ReadOnly Property GraphForms As IEnumerable(Of Object())
        Get
            Return {GetType(FormGraphMentori), GetType(FormGraphMenInside), GetType(FormGraphMenInside2),
                    GetType(FormGraphUmizo)}.Select(Function(t) New Object() {t})
        End Get
    End Property

    ''' <summary>Opens a graph window on a File10 from ncplot2, with the values an editor's analysis() sets before it plots.</summary>
    Private Shared Function OpenGraph(formType As Type, ByRef pb As PictureBox) As Form
        Curdr = Dir : English = True
        LengX = 5 : XHaba = 20 : Depth = 8 : Acorner = 3 : CentZ = 0
        StartY = 0 : EndY = 30 : pai = Math.PI : AngR = pai / 20 : nx = 10
        SinG = Math.Sin(AngR) : CosG = Math.Cos(AngR)
        ' These give a stock outline from X -25 (-LengX - 20) to 0, and from Y 0 to 30.
        Kozai = New Box(-LengX - 20, StartY, 0, EndY)
        ' File10 is written before the window is created, so the window finds the path from its
        ' first paint.
        Assert.Equal(0, ncplot2(SampleNc()))
        Dim f As Form = CType(Activator.CreateInstance(formType), Form)
        f.Show()
        ' DoEvents lets Load and the first paint run before the test reads pixels or Scal.
        Application.DoEvents()
        ' With searchAllChildren True the picture is found inside any container; index 0 throws if
        ' no control has that name.
        pb = CType(f.Controls.Find("PictureBox1", True)(0), PictureBox)
        Return f
    End Function

    ''' <summary>Raises a mouse event ("Down", "Move" or "Up") on the picture at client point (x, y).</summary>
    Private Shared Sub Mouse(pb As PictureBox, what As String, b As MouseButtons, x As Integer, y As Integer)
        ' OnMouseDown, OnMouseMove and OnMouseUp are protected on Control, so reflection invokes
        ' them; the form's handlers then run as if the mouse had acted.
        GetType(Control).GetMethod("OnMouse" & what, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(pb, {New MouseEventArgs(b, 1, x, y, 0)})
    End Sub

    <Theory, MemberData(NameOf(GraphForms))>
    Public Sub GraphWindowDrawsThePathInEachView(formType As Type)
        Dim pb As PictureBox = Nothing
        Using w As New ModalWatcher, f As Form = OpenGraph(formType, pb)
            Dim before As Integer = CyanPixels(pb)
            Assert.True(before > 0)
            ' The count must change, which shows the picture was redrawn in the XZ projection.
            CType(f.Controls.Find("ToolStrip1", True)(0), ToolStrip).Items("ToolXZ").PerformClick()
            Dim after As Integer = CyanPixels(pb)
            Assert.True(after > 0)
            Assert.NotEqual(before, after)
            Assert.Empty(w.Texts)
            f.Close()
        End Using
    End Sub

    <Theory, MemberData(NameOf(GraphForms))>
    Public Sub BoxDraggedUpAndLeftZoomsIn(formType As Type)
        Dim pb As PictureBox = Nothing
        Using w As New ModalWatcher, f As Form = OpenGraph(formType, pb)
            Dim s0 As Double = Scal
            Mouse(pb, "Down", MouseButtons.Left, 500, 400)
            Mouse(pb, "Move", MouseButtons.Left, 300, 300)
            ' The drag from (500, 400) to (300, 300) is 200 px by 100 px.
            Mouse(pb, "Up", MouseButtons.Left, 300, 300)
            ' The box is 200 px wide and 100 px high, so its width sets the zoom.
            Assert.Equal(s0 * pb.Width / 200, Scal, 6)
            Assert.Empty(w.Texts)
            f.Close()
        End Using
    End Sub

    <Theory, MemberData(NameOf(GraphForms))>
    Public Sub ClickAfterARejectedSmallDragDoesNotZoom(formType As Type)
        Dim pb As PictureBox = Nothing
        Using w As New ModalWatcher, f As Form = OpenGraph(formType, pb)
            Dim s0 As Double = Scal
            Mouse(pb, "Down", MouseButtons.Left, 100, 100)
            Mouse(pb, "Move", MouseButtons.Left, 105, 105)
            ' This drag is only 5 px by 5 px. The clicks that follow, with each button at one
            ' point, must leave Scal at s0.
            Mouse(pb, "Up", MouseButtons.Left, 105, 105)
            For Each b As MouseButtons In {MouseButtons.Left, MouseButtons.Right}
                Mouse(pb, "Down", b, 400, 300)
                Mouse(pb, "Up", b, 400, 300)
                Assert.Equal(s0, Scal)
            Next
            Assert.Empty(w.Texts)
            f.Close()
        End Using
    End Sub

    <Theory, MemberData(NameOf(GraphForms))>
    Public Sub MissingFile10GivesOneMessageWhileThePictureRepaints(formType As Type)
        Dim pb As PictureBox = Nothing
        ' Tick runs on the UI thread, also inside a message box's own modal loop, so the handler
        ' can see boxes and close them.
        Using f As Form = OpenGraph(formType, pb), tm As New Timer With {.Interval = 50}
            IO.File.Delete(IO.Path.Combine(Dir, "File10"))
            ' Each message box is counted and answered from its own loop, as a user would. After a
            ' second File10 comes back, which ends any run of boxes.
            Dim boxes As Integer = 0, ticks As Integer = 0
            AddHandler tm.Tick, Sub()
                                    ticks += 1
                                    If ticks = 20 Then ncplot2(SampleNc())
                                    ' Only modal forms without a Tag are counted, and each one is
                                    ' tagged at once, so a box that stays open over several ticks
                                    ' counts once.
                                    For Each m As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal AndAlso x.Tag Is Nothing).ToList()
                                        m.Tag = "seen" : boxes += 1
                                        ' BeginInvoke posts the close until after this Tick
                                        ' returns; setting DialogResult ends that box's
                                        ' ShowDialog.
                                        m.BeginInvoke(New MethodInvoker(Sub() m.DialogResult = DialogResult.OK))
                                    Next
                                End Sub
            tm.Start()
            ' With File10 deleted, this queued repaint is the first one that cannot read it; the
            ' loop below pumps it.
            pb.Invalidate()
            ' 1.5 s of pumping covers the restore at tick 20 (about 1 s at 50 ms) with time to
            ' spare.
            Dim t As Date = Now.AddSeconds(1.5)
            Do While Now < t
                Application.DoEvents()
            Loop
            Assert.Equal(1, boxes)
            f.Close()
        End Using
    End Sub

End Class
