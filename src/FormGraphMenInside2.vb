' Draws a shaded 3D view of a radial chamfer in the picture box and lets the user change the view,
' toggle overlays and zoom by dragging a box. Every redraw goes through MentoriPlot. It clears the
' shared graphics object grp, refits the scale if asked, paints the material in plotKozai,
' overlays grid, centre line and axes, then replays the drawing records from File10 in ncplot20.
' View buttons load a rotation list into ia/angL through rot3dp and refit the scale. Toggles and
' Paint redraw at the current scale, so a drag zoom survives them. grp must be assigned before
' MentoriPlot runs, because all drawing goes through it and the shared pens, Scal, xp and yp.
Imports Rmen_UserMath.DispModule
Imports Rmen_UserMath.UserMath
Imports Rmen_UserMath.UserGeoParts

Public Class FormGraphMenInside2

    ''' <summary>
    ''' Display flags copied from the tool buttons: grid, centre line, axes, and circle records from
    ''' File10 (icir is only checked for code 1014).
    ''' </summary>
    Dim icl, ictr As Boolean
    Dim ixyz, icir As Boolean
    ''' <summary>
    ''' Rotation list for rot3dp, read as pairs ia(k)/angL(k) from index 1. Each view handler writes
    ''' 0 into ia right after the last pair it uses, and index 0 is never set.
    ''' </summary>
    Dim ia(6) As Integer
    Dim angL(6) As Double
    ''' <summary>
    ''' Passed to carln: 1 for the top and all oblique views, 2 for front, 3 for right side.
    ''' </summary>
    Dim type As Integer
    ''' <summary>
    ''' One pen is reused for grid, centre line and axes, and MentoriPlot sets its colour and width
    ''' before each use.
    ''' </summary>
    Dim nxtPen As New Pen(Color.Silver, 1)
    Dim Pwidth As Integer
    Dim Pheight As Integer
    ''' <summary>
    ''' theRectangle, startPoint and endPoint are in screen coordinates, because
    ''' ControlPaint.DrawReversibleFrame draws in screen space. Pos1 and Pos2 hold the same corners
    ''' in picture-box client coordinates.
    ''' </summary>
    Dim isDrag As Boolean = False
    Dim theRectangle As New Rectangle(New Point(0, 0), New Size(0, 0))
    Dim startPoint As Point
    Dim endPoint As Point
    Dim Pos1 As Point
    Dim Pos2 As Point
    Dim isMsg As Boolean = False

    Private Sub FormGraphMenInside2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        icl = True
        ictr = True
        ixyz = True
        icir = True
        ToolBtnCarline.Checked = True
        ToolBtnCentLine.Checked = True
        ToolBtnAxis.Checked = True
        ToolBtnCir.Checked = True

        type = 1                '真上から
        ' ia(1) = 0 makes an empty rotation list, giving the same top view as ToolXY.
        ia(1) = 0
        DispModule.rot3dp(ia, angL)

        ' Computes the extent of Area1 and a fitting scale for the current picture size before the
        ' form is first painted.
        DispModule.MaxMinArea(Area1)
        Pwidth = PictureBox1.Width
        Pheight = PictureBox1.Height
        DispModule.setscale(Pwidth, Pheight, 0.9)

        'English start
        If English Then
            Me.Text = "Radial Chamfer  ( Grid 10mm )"
            ToolDisplay.Text = "ReDraw"        '再描画
            ToolBtnCarline.Text = " Grid "
            ToolBtnCentLine.Text = "Center Line"
            ToolBtnAxis.Text = "  Axis  "
            ToolBtnCir.Text = "Circle"
            ToolEnd.Text = "Close"           '閉じる
        End If

    End Sub

    Private Sub ToolDisplay_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolDisplay.Click

        ' Graphics from CreateGraphics draws straight onto the control, so the image is lost on
        ' the next repaint, when the Paint handler draws it again.
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub
    ''' <summary>
    ''' reset = 1 recomputes extent and scale, discarding any drag zoom; 0 keeps Scal, xp and yp.
    ''' Material is drawn first, overlays next and File10 records last, so the records end up on
    ''' top.
    ''' </summary>
    Private Sub MentoriPlot(ByVal reset As Integer)
        Try

            grp.Clear(Color.Black)
            If reset = 1 Then
                DispModule.MaxMinArea(Area1)
                DispModule.setscale(PictureBox1.Width, PictureBox1.Height, 0.9)
            End If

            Call plotKozai()

            Dim fdia As Double = 10
            If icl = True Then
                nxtPen.Color = Color.MediumBlue
                nxtPen.Width = 1
                DispModule.carln(type, fdia, nxtPen)
            End If

            If ictr = True Then
                nxtPen.Color = Color.GreenYellow
                nxtPen.Width = 2
                DispModule.cenln(nxtPen)
            End If
            If ixyz = True Then
                nxtPen.Color = Color.Red
                nxtPen.Width = 3
                DispModule.zahyokei(nxtPen)
            End If

            Call ncplot20()     '外径座標
            isMsg = False

        Catch ex As Exception
            ' Paint runs this too, and a box over the picture makes it paint again, so an error
            ' is shown once until a plot succeeds.
            If Not isMsg Then isMsg = True : MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub plotKozai()

        Dim lpt(4) As Line
        Dim clnUp, clnDo As Line
        Dim sp(4) As Pnt3D
        Dim vx(5) As Double
        Dim espP(4) As Pnt3D
        Dim dy, dz As Double

        myPen.Color = Color.Magenta
        myPen.Width = 2
        For i As Integer = 1 To 4
            sp(i) = New Pnt3D
            espP(i) = New Pnt3D
        Next

        ' The profile spans X from -hPichX to +hPichX and is extruded along Y from StartY to EndY.
        Dim hPichX As Double = CommonModule.XHaba / 2     'ピッチ幅の半分
        Dim zp, yp As Double
        Dim dyp, dzp As Double
        ' (dy, dz) is a unit vector starting at (0, -1), and each pass rotates it by G using CosG
        ' and SinG. A point lies at X = Acorner*dz + Acorner - hPichX and Z = Acorner*dy + Acorner
        ' - Depth. At the start that is X = -hPichX, Z = Acorner - Depth, matching sp(1)/sp(2). If
        ' the nx steps add up to a quarter turn, the vector ends at (-1, 0), giving X = Acorner -
        ' hPichX and Z = -Depth.
        dy = 0
        dz = -1
        sp(1).X = -hPichX
        sp(1).Y = CommonModule.StartY
        sp(1).Z = CommonModule.Acorner - CommonModule.Depth
        sp(2).X = -hPichX
        sp(2).Y = CommonModule.EndY
        sp(2).Z = CommonModule.Acorner - CommonModule.Depth
        sp(3).Y = CommonModule.EndY
        sp(4).Y = CommonModule.StartY

        espP(1).X = hPichX
        espP(1).Y = CommonModule.StartY
        espP(1).Z = CommonModule.Acorner - CommonModule.Depth
        espP(2).X = hPichX
        espP(2).Y = CommonModule.EndY
        espP(2).Z = CommonModule.Acorner - CommonModule.Depth
        espP(3).Y = CommonModule.EndY
        espP(4).Y = CommonModule.StartY

        For i As Integer = 1 To CommonModule.nx
            dyp = dy * CommonModule.CosG + dz * CommonModule.SinG       'peak小円の中心計算
            dzp = dz * CommonModule.CosG - dy * CommonModule.SinG       '
            yp = CommonModule.Acorner * dzp - hPichX + CommonModule.Acorner       '小円の中心計算　(Y)
            zp = CommonModule.Acorner * dyp - CommonModule.Depth + CommonModule.Acorner      '　(Z)
            sp(3).X = yp
            sp(3).Z = zp
            sp(4).X = yp
            sp(4).Z = zp
            ' Each quad runs from the previous arc point to the new one over StartY..EndY. The new
            ' point is then copied into sp(1)/sp(2) so the next quad joins on.
            FilPolygn(Brushes.Pink, sp)
            sp(1).X = sp(3).X
            sp(1).Z = sp(3).Z
            sp(2).X = sp(3).X
            sp(2).Z = sp(3).Z

            ' Same quad mirrored to the right side by negating X.
            espP(3).X = -yp
            espP(3).Z = zp
            espP(4).X = -yp
            espP(4).Z = zp
            FilPolygn(Brushes.Pink, espP)
            espP(1).X = espP(3).X
            espP(1).Z = espP(3).Z
            espP(2).X = espP(3).X
            espP(2).Z = espP(3).Z

            dy = dyp
            dz = dzp
        Next
        ' After the loop sp(1)/sp(2) hold the last arc point. This face joins it to the mirrored X
        ' at Z = -Depth, which is flat across the bottom when the arc ends at -Depth.
        sp(3).X = -sp(2).X
        sp(3).Z = -CommonModule.Depth
        sp(4).X = -sp(1).X
        sp(4).Z = -CommonModule.Depth
        FilPolygn(Brushes.PeachPuff, sp)
        ' Side walls run from Z = 0 down to the arc start at Acorner - Depth, first on the left,
        ' then at +hPichX.
        sp(1).X = -hPichX
        sp(1).Z = 0
        sp(2).X = -hPichX
        sp(2).Z = 0
        sp(3).X = -hPichX
        sp(3).Z = CommonModule.Acorner - CommonModule.Depth
        sp(4).X = -hPichX
        sp(4).Z = CommonModule.Acorner - CommonModule.Depth
        FilPolygn(Brushes.PeachPuff, sp)
        sp(1).X = hPichX
        sp(2).X = hPichX
        sp(3).X = hPichX
        sp(4).X = hPichX
        FilPolygn(Brushes.PeachPuff, sp)

        ' Disposing the shared pen before replacing it releases the old GDI pen.
        myPenC.Dispose()
        myPenC = New Pen(Color.Magenta, 2)      'カラーペン定義
        ' The circle centre X (Acorner - hPichX) and start Z (Acorner - Depth) equal the arc
        ' centre above. Circles are drawn at both Y ends, left side first, then mirrored.
        vx(1) = CommonModule.Acorner - hPichX
        vx(2) = CommonModule.StartY         'Y
        vx(3) = CommonModule.Acorner - CommonModule.Depth       'start Z 他部品と同じ
        vx(4) = CommonModule.Acorner       'end Z
        vx(5) = 2       '2回転

        dspCir(vx)
        vx(2) = CommonModule.EndY
        dspCir(vx)

        vx(1) = hPichX - CommonModule.Acorner
        dspCir(vx)
        vx(2) = CommonModule.StartY
        dspCir(vx)

        '材料の描画　　○
        clnUp = New Line(-hPichX, CommonModule.StartY, hPichX, CommonModule.StartY)
        ' Full-width edges at StartY and EndY. Passing -Depth for both ends places them on the
        ' bottom face.
        clnDo = New Line(-hPichX, CommonModule.EndY, hPichX, CommonModule.EndY)

        GoLinL(clnUp, -CommonModule.Depth, -CommonModule.Depth)
        GoLinL(clnDo, -CommonModule.Depth, -CommonModule.Depth)

        ' VB names are case-insensitive, so SP/sp and EP/ep are the same members. These edges run
        ' from StartY to EndY at Z = 0, -Depth and Acorner - Depth.
        GoLinP(clnUp.EP, 0, clnDo.EP, 0)       'バー　始点終点
        GoLinP(clnUp.SP, 0, clnDo.SP, 0)       'バー　終点
        GoLinP(clnUp.sp, -CommonModule.Depth, clnDo.sp, -CommonModule.Depth)       '製品　始点 
        GoLinP(clnUp.ep, -CommonModule.Depth, clnDo.ep, -CommonModule.Depth)   '製品　終点
        GoLinP(clnUp.sp, CommonModule.Acorner - CommonModule.Depth, clnDo.sp, CommonModule.Acorner - CommonModule.Depth)           '内外
        GoLinP(clnUp.ep, CommonModule.Acorner - CommonModule.Depth, clnDo.ep, CommonModule.Acorner - CommonModule.Depth)

        ' Vertical edges at the four corners, from Z = 0 down to -Depth.
        GoLinP(clnUp.EP, 0, clnUp.EP, -CommonModule.Depth)   '後方　（繋げ）
        GoLinP(clnUp.SP, 0, clnUp.SP, -CommonModule.Depth)
        GoLinP(clnDo.EP, 0, clnDo.EP, -CommonModule.Depth)
        GoLinP(clnDo.SP, 0, clnDo.SP, -CommonModule.Depth)

        ' The remaining profile lines use yellow for myPenC and white for myPen.
        myPenC.Dispose()
        myPenC = New Pen(Color.Yellow, 1)
        myPen.color = Color.White

        '正面の折れ線　描画（内）
        CommonModule.Kozai.Get4Line(lpt)
        ' The four lines filled in by Kozai.Get4Line are drawn at Z = 0.
        GoLinL(lpt(1), 0, 0)        '左上
        GoLinL(lpt(2), 0, 0)        '右上
        GoLinL(lpt(3), 0, 0)        '右下
        GoLinL(lpt(4), 0, 0)        '左下

        '折れ線　後方へ
        GoLinP(lpt(1).SP, 0, lpt(1).SP, -CommonModule.Depth - 20)
        ' The four profile corners, starting with lpt(1).SP, are extended back to 20 beyond
        ' -Depth.
        GoLinP(lpt(2).EP, 0, lpt(2).EP, -CommonModule.Depth - 20)
        GoLinP(lpt(3).SP, 0, lpt(3).SP, -CommonModule.Depth - 20)
        GoLinP(lpt(4).EP, 0, lpt(4).EP, -CommonModule.Depth - 20)

    End Sub

    ''' <summary>
    ''' File10 holds record pairs: a code line, then a line of space-separated numbers read into
    ''' val(1) onward, so at most 10 values fit. A code of -9999 or the end of the file stops
    ''' reading. Codes 1011 and 1012 go to GoLine and GoLineD, 1013 to pltArr, 1014 to dspCir and
    ''' -9988 to dspArc. Any other code reads its value line and draws nothing.
    ''' </summary>
    Private Sub ncplot20()
        Dim str20 As String
        Dim str20a() As String
        Dim kcode As Integer
        Dim itp As Integer
        Dim a As String
        Dim val(10) As Double
        Dim valb(3) As Double

        ssr = New System.IO.StreamReader(Curdr & "\File10")
        Try
            myPen.color = Color.Cyan
            myPen.width = 1
            myPenD.color = Color.Yellow
            myPenD.width = 1
            Do
                str20 = ssr.ReadLine
                If str20 Is Nothing Then                '最後の行の場合はぬける
                    Exit Do
                End If
                ' Implicit String-to-Integer conversion: a non-numeric line throws, MentoriPlot's
                ' handler catches it, and Finally still closes the reader.
                kcode = str20                               '１行目読込・数字に変換
                If kcode = -9999 Then                       '終了の時はぬける
                    Exit Do
                End If
                str20 = ssr.ReadLine                        '２行目読込
                str20a = str20.Split(" ")          '２行目変数配分
                ' val is not cleared between records, so slots past the current record's count
                ' keep values from earlier records.
                itp = 0
                For Each a In str20a
                    itp = itp + 1
                    val(itp) = a
                Next
                If kcode = 1011 Or kcode = 1012 Then        'Goスルー
                    ' valb is filled by movf2 from val before either line call uses it.
                    movf2(3, val, 4, valb, 1)
                    If kcode = 1011 Then
                        GoLine(val, valb)
                    Else
                        GoLineD(val, valb)
                    End If
                ElseIf kcode = 1013 Then                    '矢印スルー
                    pltArr(val)
                ElseIf kcode = 1014 And icir = True Then    '円スルー
                    dspCir(val)
                ElseIf kcode = -9988 Then                   '円弧スルー
                    dspArc(val)
                End If
            Loop While str20 IsNot Nothing

        Finally
            ssr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Each view handler fills the rotation list, then redraws with reset = 1 so the new projection
    ''' is refitted.
    ''' </summary>
    Private Sub ToolXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXY.Click
        type = 1            '真上から
        ia(1) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' Front view: a single rotation of -90 about axis code 3.
    ''' </summary>
    Private Sub ToolXZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXZ.Click
        type = 2            '正面から
        ia(1) = 3
        angL(1) = -90
        ia(2) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolYZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolYZ.Click
        type = 3            '右側面から
        ia(1) = 1
        angL(1) = -90
        ia(2) = 3
        angL(2) = -90
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' The oblique views all rotate about code 1 and then code 3 and differ only in the two angles;
    ''' type stays 1.
    ''' </summary>
    Private Sub ToolView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1.Click
        type = 1
        ia(1) = 1
        angL(1) = 30
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub
    Private Sub ToolView1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1a.Click
        type = 1
        ia(1) = 1
        angL(1) = 30
        ia(2) = 3
        angL(2) = -30
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub
    Private Sub ToolView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView2.Click
        type = 1
        ia(1) = 1
        angL(1) = -30
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub

    Private Sub ToolView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3.Click
        type = 1
        ia(1) = 1
        angL(1) = -150
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub
    Private Sub ToolView3a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3a.Click
        type = 1
        ia(1) = 1
        angL(1) = -150
        ia(2) = 3
        angL(2) = -30
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub
    Private Sub ToolView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView4.Click
        type = 1
        ia(1) = 1
        angL(1) = 150
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub

    ''' <summary>
    ''' Each toggle copies its button's Checked state into its flag and redraws at the current zoom.
    ''' </summary>
    Private Sub ToolBtnCarline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCarline.Click
        If ToolBtnCarline.Checked = True Then
            icl = True
        Else
            icl = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnCentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCentLine.Click
        If ToolBtnCentLine.Checked = True Then
            ictr = True
        Else
            ictr = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAxis.Click
        If ToolBtnAxis.Checked = True Then
            ixyz = True
        Else
            ixyz = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Paint supplies its own Graphics, and reset = 0 keeps the zoom when the window is
        ' uncovered or resized.
        grp = e.Graphics
        MentoriPlot(0)
    End Sub

    Private Sub ToolEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolEnd.Click
        Me.Close()
    End Sub

    Private Sub ToolBtnCir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCir.Click
        If ToolBtnCir.Checked = True Then
            icir = True
        Else
            icir = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub

    ''' <summary>
    ''' startPoint is recorded for any button, but only the left button starts a drag. endPoint is
    ''' zeroed so that a click without movement is detected in MouseUp.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Me.isDrag = True
        End If
        Dim ctrl As Control = CType(sender, Control)
        Me.startPoint = ctrl.PointToScreen(New Point(e.X, e.Y))
        Me.endPoint = New Point(0, 0)


    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If Me.isDrag Then
            ' The frame is drawn reversibly: the first call erases the previous frame and the
            ' second draws the new one.
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
            endPoint = CType(sender, Control).PointToScreen(New Point(e.X, e.Y))
            Dim wid As Integer = endPoint.X - startPoint.X
            Dim heig As Integer = endPoint.Y - startPoint.Y
            theRectangle = New Rectangle(startPoint.X, startPoint.Y, wid, heig)
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
        End If

    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Try
            Me.isDrag = False
            ' Drawing the last frame again erases it.
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
            Dim ii As Integer
            Dim cRect As Rectangle
            ' Every form control whose screen rectangle overlaps the dragged box gets a BurlyWood
            ' background.
            For ii = 0 To Me.Controls.Count - 1
                cRect = Me.Controls(ii).RectangleToScreen(Me.Controls(ii).ClientRectangle)
                If cRect.IntersectsWith(theRectangle) Then
                    Me.Controls(ii).BackColor = Color.BurlyWood
                End If
            Next
            theRectangle = New Rectangle(0, 0, 0, 0)
            ' (0,0) means no drag took place. A click without movement leaves endPoint at (0,0)
            ' after the reset in MouseDown.
            If startPoint.X = 0 And startPoint.Y = 0 Then
                Exit Sub
            End If
            If endPoint.X = 0 And endPoint.Y = 0 Then
                Exit Sub
            End If

            ' A box under 10 pixels in either direction is ignored as a plain click.
            If Math.Abs(startPoint.X - endPoint.X) < 10 Or Math.Abs(startPoint.Y - endPoint.Y) < 10 Then
                Exit Sub
            End If

            ' The ratios below take the box's width and height, so the box may be dragged in any
            ' direction.
            Pos1 = PictureBox1.PointToClient(startPoint)                        '左上
            Pos2 = PictureBox1.PointToClient(endPoint)                          '右下

            If Math.Abs(Pos1.X - Pos2.X) < 10 Or Math.Abs(Pos1.Y - Pos2.Y) < 10 Then
                Exit Sub
            End If

            Pwidth = PictureBox1.Width
            Pheight = PictureBox1.Height

            Dim bxp As Integer = Pwidth / 2
            Dim byp As Integer = Pheight / 2

            Dim ratx As Double = Math.Abs(Pos2.X - Pos1.X) / Pwidth
            Dim raty As Double = Math.Abs(Pos2.Y - Pos1.Y) / Pheight
            Dim Mratio As Double
            If ratx > raty Then
                Mratio = ratx
            Else
                Mratio = raty
            End If

            ' Box centre in drawing units: x = (screen - xp) / Scal, while y is flipped, so y =
            ' (yp - screen) / Scal.
            Dim wxp As Double = (CInt((Pos1.X + Pos2.X) / 2) - xp) / Scal
            Dim wypi As Integer = (Pos1.Y + Pos2.Y) / 2
            Dim wyp As Double = (yp - wypi) / Scal '小さくする

            ' Example: with a 400x300 picture and a box from (100,50) to (200,110), ratx = 0.25,
            ' raty = 0.2 and Mratio = 0.25, so Scal grows fourfold. Using the larger ratio keeps
            ' the whole box visible. xp and yp are then set so the box centre (150,80) lands at
            ' the picture centre (200,150).
            Scal = Scal / Mratio
            xp = bxp - wxp * Scal
            yp = byp + wyp * Scal

            grp = PictureBox1.CreateGraphics()
            MentoriPlot(0)

            ' Clearing both points marks the drag as used, so a later MouseUp without a new drag
            ' exits early.
            startPoint = New Point(0, 0)
            endPoint = New Point(0, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

  
End Class
