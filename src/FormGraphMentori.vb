' Draws a projected 3D view of the chamfer stock and the toolpath data into PictureBox1, and lets
' the user change the view, toggle layers and zoom by dragging. Every redraw goes through
' MentoriPlot. It clears the box, fills the stock surface, adds the optional grid, centre line and
' axes, then replays File10 on top. View buttons rebuild the rotation list in ia/angL, pass it to
' rot3dp and redraw with reset 1, which refits area and scale. Toggles, Paint and the drag zoom
' redraw with reset 0 and keep the current scale. Each handler first points the shared grp at a
' drawing surface.
Imports System.ComponentModel.Design
Imports System.Drawing.Drawing2D
Imports System.Array
Imports System.Math
Imports System.IO
Public Class FormGraphMentori

    ''' <summary>
    ''' The four layer flags mirror the Checked state of their toolbar buttons and are read on every
    ''' redraw; icir is read inside ncplot20 rather than MentoriPlot.
    ''' </summary>
    Dim icl As Boolean                  'キャリライン描画
    Dim ictr As Boolean                 'センターライン描画
    Dim ixyz As Boolean                 'ＸＹＺ描画
    Dim icir As Boolean                 '円の描画
    ''' <summary>
    ''' Rotation list for rot3dp: ia(k) and angL(k) form pairs from index 1. The handlers write 0
    ''' into the ia slot after the last pair, and later slots keep whatever values they had before.
    ''' </summary>
    Dim ia(6) As Integer
    Dim angL(6) As Double
    ''' <summary>
    ''' Passed to carln to pick the grid plane; the oblique view buttons leave it at 1.
    ''' </summary>
    Dim type As Integer                 '1:XY  2:XZ  3:YZ

    ''' <summary>
    ''' One pen shared by the grid, centre line and axes; MentoriPlot sets its colour and width
    ''' before each layer.
    ''' </summary>
    Dim nxtPen As New Pen(Color.Silver, 1)

    Dim Pwidth As Integer               'ピクチャのサイズ
    Dim Pheight As Integer

    ''' <summary>
    ''' startPoint, endPoint and theRectangle are in screen coordinates because DrawReversibleFrame
    ''' draws on the screen; Pos1 and Pos2 are the same corners in PictureBox1 client coordinates. A
    ''' point of (0, 0) marks a corner as not set.
    ''' </summary>
    Dim isDrag As Boolean = False       '拡大
    Dim theRectangle As Rectangle = New Rectangle(New Point(0, 0), New Size(0, 0))
    Dim startPoint As Point
    Dim endPoint As Point
    Dim Pos1 As Point
    Dim Pos2 As Point
    Dim isMsg As Boolean = False

    Private Sub FormGraphMentori_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        icl = True          'ボタンチェック　オン
        ictr = True
        ixyz = True
        icir = True

        ToolBtnCarline.Checked = True
        ToolBtnCentLine.Checked = True
        ToolBtnAxis.Checked = True
        ToolBtnCir.Checked = True


        type = 1            'ＸＹ
        ia(1) = 0           '回転
        ' Load builds the projection, area and scale but draws nothing; the first picture comes
        ' from the Paint event.
        DispModule.rot3dp(ia, angL)

        DispModule.MaxMinArea(DispModule.Area1)     'ArearM,ArearP,ArezM,ArezP

        Pwidth = PictureBox1.Width                  '描画領域の大きさ
        Pheight = PictureBox1.Height

        ' The scale is fitted to 0.9 of the box size read here; a later reset 1 uses the box size
        ' at that moment instead.
        setscale(Pwidth, Pheight, 0.9)              '倍率、中央座標

        If CommonModule.English Then
            Me.Text = "Outside Radial Chamfer  ( Grid 10mm )"
            ToolDisplay.Text = "ReDraw"
            ToolBtnCarline.Text = " Grid "
            ToolBtnCentLine.Text = "Center Line"
            ToolBtnAxis.Text = "  Axis  "
            ToolBtnCir.Text = "Circle"
            ToolEnd.Text = "Close"
        End If

    End Sub

    '再描画
    Private Sub ToolDisplay_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolDisplay.Click
        grp = PictureBox1.CreateGraphics()         'この位置が重要
        MentoriPlot(0)
    End Sub

    ''' <summary>
    ''' reset = 1 reruns MaxMinArea and setscale; any other value keeps the current scale, including
    ''' one set by the drag zoom.
    ''' </summary>
    Private Sub MentoriPlot(ByVal reset As Integer)
        Try
            grp.Clear(Color.Black)

            If reset = 1 Then
                MaxMinArea(Area1)             '領域
                setscale(PictureBox1.Width, PictureBox1.Height, 0.9)     '倍率、中央座標　DispModule
            End If

            ' Later layers paint over earlier ones, so the filled stock lies at the bottom and the
            ' file data on top.
            plotKozai()

            ' Grid pitch passed to carln; the English title names a 10 mm grid.
            Dim dh As Double = 10                               '従来は10mm
            If icl Then
                nxtPen.Color = Color.MediumBlue : nxtPen.Width = 1  'カーライン
                carln(type, dh, nxtPen)
            End If
            If ictr Then
                nxtPen.Color = Color.GreenYellow : nxtPen.Width = 2 'センターライン
                cenln(nxtPen)
            End If
            If ixyz Then
                nxtPen.Color = Color.Red : nxtPen.Width = 3         'ＸＹＺ方向
                zahyokei(nxtPen)
            End If
            ' Any exception from opening, reading or parsing File10 ends up in the handler below,
            ' after ncplot20 has closed the file.
            ncplot20()
            isMsg = False

        Catch ex As Exception
            ' Paint runs this too, and a box over the picture makes it paint again, so an error
            ' is shown once until a plot succeeds.
            If Not isMsg Then isMsg = True : MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Fills the stock surface as strips between successive points on a quarter arc, then outlines
    ''' it with two circles, two straight edges and the lines returned by Kozai.Get4Line.
    ''' </summary>
    Private Sub plotKozai()
        ' Only indices 1 to 4 are used; Get4Line fills them.
        Dim ln4(4) As Line
        Dim lk1 As Line
        Dim lk2 As Line
        Dim pp(4) As Pnt3D
        Dim dat(5) As Double

        With myPen
            .Color = Color.Magenta : .Width = 2
        End With


        For i As Integer = 1 To 4
            pp(i) = New Pnt3D
        Next

        ' (avad, bvad) starts at (0, 1) and is turned by the angle whose cosine and sine are CosG
        ' and SinG on each pass. An arc point is X = LengX*b - LengX, Z = LengX*a - LengX, so the
        ' start gives X 0, Z -LengX, matching pp(1) and pp(2).
        Dim avad As Double = 0
        Dim bvad As Double = 1
        pp(1).X = 0.0
        pp(1).Y = CommonModule.StartY
        pp(1).Z = -CommonModule.LengX
        pp(2).X = 0.0
        pp(2).Y = CommonModule.EndY
        pp(2).Z = -CommonModule.LengX
        pp(3).Y = CommonModule.EndY
        pp(4).Y = CommonModule.StartY

        For i As Integer = 1 To CommonModule.nx

            ' Example: with nx 1, CosG 0 and SinG 1, (0, 1) becomes (1, 0). That gives X -LengX
            ' and Z 0, the same end point the closing strip uses.
            Dim anew As Double = avad * CommonModule.CosG + bvad * CommonModule.SinG
            Dim bnew As Double = bvad * CommonModule.CosG - avad * CommonModule.SinG

            Dim aa As Double = CommonModule.LengX * bnew - CommonModule.LengX
            Dim bb As Double = CommonModule.LengX * anew - CommonModule.LengX
            pp(3).X = aa
            pp(3).Z = bb
            pp(4).X = aa
            pp(4).Z = bb
            ' Each strip is the quad with pp(1) and pp(2) at the previous arc point and pp(3) and
            ' pp(4) at the new one, spanning StartY to EndY. The new point then becomes the
            ' previous one.
            FilPolygn(Brushes.Pink, pp)
            pp(1).X = pp(3).X
            pp(1).Z = pp(3).Z
            pp(2).X = pp(3).X
            pp(2).Z = pp(3).Z
            avad = anew
            bvad = bnew
        Next

        ' A last strip always runs from the final arc point to X -LengX, Z 0, so the surface ends
        ' there whatever nx is. With nx 0 the loop is skipped and this single strip covers the
        ' whole span.
        pp(3).X = -CommonModule.LengX
        pp(3).Z = 0
        pp(4).X = -CommonModule.LengX
        pp(4).Z = 0
        DispModule.FilPolygn(Brushes.Pink, pp)

        myPenC.Dispose()
        myPenC = New Pen(Color.Magenta, 2)
        ' The same dat is drawn twice with only dat(2) changed from StartY to EndY, so the two
        ' circles differ only in Y.
        dat(1) = -CommonModule.LengX
        dat(2) = CommonModule.StartY
        dat(3) = -CommonModule.LengX
        dat(4) = CommonModule.LengX
        dat(5) = 2      '   dsp.vb movf2   dat(5)=相
        dspCir(dat)
        dat(2) = CommonModule.EndY
        dspCir(dat)

        lk1 = New Line(-CommonModule.LengX, CommonModule.StartY, 0.0, CommonModule.StartY)
        lk2 = New Line(-CommonModule.LengX, CommonModule.EndY, 0.0, CommonModule.EndY)

        ' lk1 and lk2 differ only in Y, so each GoLinP call joins the StartY and EndY levels: the
        ' first at Z -LengX, the second at Z 0.
        GoLinP(lk1.EP, -CommonModule.LengX, lk2.EP, -CommonModule.LengX)
        GoLinP(lk2.SP, 0.0, lk1.SP, 0.0)
        myPenC.Dispose()
        ' myPenC is left as a yellow pen of width 1 when this method returns.
        myPenC = New Pen(Color.Yellow, 1)

        myPen.color = Color.White
        CommonModule.Kozai.Get4Line(ln4)        '線オブジェクトの取得(4)
        GoLinL(ln4(1), 0.0, 0.0)
        GoLinL(ln4(3), 0.0, 0.0)
        GoLinL(ln4(4), 0.0, 0.0)
        ' These two lines drop from Z 0 to 20 below -LengX, starting at an end point of ln4(1) and
        ' of ln4(3).
        DispModule.GoLinP(ln4(1).EP, 0.0, ln4(1).EP, -CommonModule.LengX - 20.0)
        DispModule.GoLinP(ln4(3).SP, 0.0, ln4(3).SP, -CommonModule.LengX - 20.0)
    End Sub

    '交差
    Private Sub ncplot20()
        ' Replays File10 as pairs of lines: a record code, then space-separated numbers stored in
        ' dat from index 1. Reading stops at end of file or at code -9999, and codes not handled
        ' below are parsed and skipped.
        Dim krad(3) As Double
        Dim dat(10) As Double
        Dim nd As Integer
        Dim datstr As String
        Dim ip As Integer

        ' If opening fails, the exception is thrown before the Try, so Finally only runs once a
        ' reader exists; either way the error reaches MentoriPlot's handler.
        Ssr = New StreamReader(CommonModule.Curdr + "\File10")
        Try

            myPen.color = Color.Cyan    'シアン
            myPen.width = 1
            myPenD.color = Color.Yellow
            myPenD.width = 1

            Do
                datstr = Ssr.ReadLine()
                If datstr Is Nothing Then Exit Do
                nd = CInt(datstr)
                If nd = -9999 Then Exit Do      '通常このデータで終わり

                datstr = Ssr.ReadLine
                ' Splitting on a single space turns two adjacent spaces into an empty field, which
                ' CDbl rejects, and more than 10 values overrun dat. dat is never cleared, so a
                ' shorter record keeps the previous record's trailing values.
                Dim vals As String() = datstr.Split(New Char() {" "c})
                ip = 0
                For Each s As String In vals
                    ip = ip + 1
                    dat(ip) = CDbl(s)
                Next

                ' Both codes first pass dat through movf2 into krad. 1011 then draws with GoLine
                ' and 1012 with GoLineD, after the pens were set to cyan and yellow above.
                If nd = 1011 Or nd = 1012 Then      'ＮＣラインと黄色の線
                    DispModule.movf2(3, dat, 4, krad, 1)
                    If nd = 1011 Then
                        GoLine(dat, krad)
                    Else
                        GoLineD(dat, krad)
                    End If
                ElseIf nd = 1013 Then
                    pltArr(dat)
                ElseIf nd = 1014 And icir Then
                    dspCir(dat)
                ElseIf nd = -9988 Then
                    dspArc(dat)
                End If

            Loop While Not datstr Is Nothing


        Finally
            Ssr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' The view buttons differ only in the rotation pairs they store. All of them redraw with reset
    ''' 1, so area and scale are refitted through MaxMinArea and setscale.
    ''' </summary>
    Private Sub ToolXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXY.Click
        type = 1        'ＸＹ
        ia(1) = 0
        DispModule.rot3dp(ia, angL)

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolXZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXZ.Click
        type = 2        'ＸＺ
        ' A single pair: code 3 with angle -90.
        ia(1) = 3       '回転
        angL(1) = -90
        ia(2) = 0
        DispModule.rot3dp(ia, angL)

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub


    Private Sub ToolYZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolYZ.Click
        type = 3        'ＹＺ
        ia(1) = 1       '回転
        angL(1) = -90
        ia(2) = 3       '回転
        angL(2) = -90
        ia(3) = 0
        DispModule.rot3dp(ia, angL)

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' All oblique views use code 1 then code 3 and differ only in the two angles: 30/-60, 30/-30,
    ''' -30/-60, -150/-60, -150/-30 and 150/-60.
    ''' </summary>
    Private Sub ToolView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1.Click
        '1:ＸＹ　　2:XZ  3:YZ
        type = 1        'ＸＹ
        ia(1) = 1       '回転　
        angL(1) = 30
        ia(2) = 3       '回転
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)      '３Ｄ 2Ｄ　マトリックス作成

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub


    Private Sub ToolView1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1a.Click
        '1:ＸＹ　　2:XZ  3:YZ
        type = 1        'ＸＹ
        ia(1) = 1       '回転　
        angL(1) = 30
        ia(2) = 3       '回転
        angL(2) = -30
        ia(3) = 0
        DispModule.rot3dp(ia, angL)      '３Ｄ 2Ｄ　マトリックス作成

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView2.Click
        '1:ＸＹ　　2:XZ  3:YZ
        type = 1        'ＸＹ
        ia(1) = 1       '回転　
        angL(1) = -30
        ia(2) = 3       '回転
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)      '３Ｄ 2Ｄ　マトリックス作成

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3.Click
        '1:ＸＹ　　2:XZ  3:YZ
        type = 1        'ＸＹ
        ia(1) = 1       '回転　
        angL(1) = -150
        ia(2) = 3       '回転
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)      '３Ｄ 2Ｄ　マトリックス作成

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView3a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3a.Click
        '1:ＸＹ　　2:XZ  3:YZ
        type = 1        'ＸＹ
        ia(1) = 1       '回転　
        angL(1) = -150
        ia(2) = 3       '回転
        angL(2) = -30
        ia(3) = 0
        DispModule.rot3dp(ia, angL)      '３Ｄ 2Ｄ　マトリックス作成

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView4.Click
        '1:ＸＹ　　2:XZ  3:YZ
        type = 1        'ＸＹ
        ia(1) = 1       '回転　
        angL(1) = 150
        ia(2) = 3       '回転
        angL(2) = -60
        ia(3) = 0
        DispModule.rot3dp(ia, angL)      '３Ｄ 2Ｄ　マトリックス作成

        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' Each toggle copies its button's new Checked state into its flag and redraws with reset 0,
    ''' keeping the current view and scale.
    ''' </summary>
    Private Sub ToolBtnCarline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCarline.Click
        If ToolBtnCarline.Checked = True Then icl = True Else icl = False
        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnCentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCentLine.Click
        If ToolBtnCentLine.Checked = True Then ictr = True Else ictr = False
        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAxis.Click
        If ToolBtnAxis.Checked = True Then ixyz = True Else ixyz = False
        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Paint draws on the event's Graphics instead of a CreateGraphics surface, so the picture
        ' is rebuilt with the current scale whenever the box repaints.
        DispModule.grp = e.Graphics
        MentoriPlot(0)
    End Sub


    Private Sub ToolEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolEnd.Click
        Me.Close()      'フォームを閉じる
    End Sub


    Private Sub ToolBtnCir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCir.Click
        If ToolBtnCir.Checked = True Then icir = True Else icir = False
        DispModule.grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    ''' <summary>
    ''' Only the left button starts a drag, but startPoint is recorded and endPoint cleared for any
    ''' button. Since endPoint is set only while dragging, a click with any other button stops at
    ''' the zero check in MouseUp.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        If e.Button = MouseButtons.Left Then
            'マウスドラッグ
            isDrag = True
        End If
        Dim c As Control = CType(sender, Control)
        startPoint = c.PointToScreen(New Point(e.X, e.Y))
        endPoint = New Point(0, 0)
    End Sub

    '選択した領域背景色
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        ' DrawReversibleFrame inverts screen pixels, so drawing the previous rectangle again
        ' erases it before the new one is drawn. Width and height go negative when dragging up or
        ' left.
        If isDrag Then
            ' 以前に描画した四角を消す
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)

            ' 新しい四角を描く
            endPoint = CType(sender, Control).PointToScreen(New Point(e.X, e.Y))
            Dim dx As Integer = endPoint.X - startPoint.X
            Dim dy As Integer = endPoint.Y - startPoint.Y
            theRectangle = New Rectangle(startPoint.X, startPoint.Y, dx, dy)
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
        End If
    End Sub

    '領域拡大
    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Try
            isDrag = False

            ' 以前に描画した四角を消す
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)

            '選択背景色
            Dim i As Integer
            ' Every form control whose screen area overlaps the last frame gets a BurlyWood
            ' background.
            For i = 0 To Me.Controls.Count - 1
                Dim b As Rectangle = Me.Controls(i).RectangleToScreen(Me.Controls(i).ClientRectangle)
                If b.IntersectsWith(theRectangle) Then
                    Me.Controls(i).BackColor = Color.BurlyWood
                End If
            Next i
            ' Emptying the rectangle keeps the next drag from erasing a stale frame.
            theRectangle = New Rectangle(0, 0, 0, 0)

            ' A zoom needs both corners set and at least 10 pixels of movement on each axis,
            ' checked first in screen and then in client coordinates.
            If startPoint.X = 0 And startPoint.Y = 0 Then Exit Sub
            If endPoint.X = 0 And endPoint.Y = 0 Then Exit Sub
            If Math.Abs(startPoint.X - endPoint.X) < 10 Or Math.Abs(startPoint.Y - endPoint.Y) < 10 Then Exit Sub

            Pos1 = PictureBox1.PointToClient(startPoint)
            Pos2 = PictureBox1.PointToClient(endPoint)
            If Math.Abs(Pos1.X - Pos2.X) < 10 Or Math.Abs(Pos1.Y - Pos2.Y) < 10 Then Exit Sub

            Pwidth = PictureBox1.Width
            Pheight = PictureBox1.Height

            ' The centre of the picture box, where the centre of the selection will land.
            Dim x1 As Integer = CInt(Pwidth / 2)
            Dim y1 As Integer = CInt(Pheight / 2)

            ' zmul takes the larger of the two ratios, so the whole selection stays visible.
            ' Example: box 800 by 600, drag from (100, 100) to (300, 200) gives xzr 0.25, yzr
            ' about 0.167, zmul 0.25, so the scale is multiplied by 4.
            Dim xzr As Double = Math.Abs(Pos2.X - Pos1.X) / Pwidth       '倍率
            Dim yzr As Double = Math.Abs(Pos2.Y - Pos1.Y) / Pheight      '倍率

            Dim zmul As Double          '倍率　小さいほうを採用
            If xzr > yzr Then zmul = xzr Else zmul = yzr

            '倍率と中心位置　の補正

            Dim xl As Double
            Dim yl As Double
            Dim yb As Integer

            ' xl and yl convert the selection centre back to model units, with screen Y growing
            ' downward. Continuing with Scal 2, xp 400, yp 300: centre (200, 150) gives xl -100
            ' and yl 75. After Scal becomes 8, xp 1200 and yp 900 put that model point at (400,
            ' 300).
            xl = (CInt((Pos1.X + Pos2.X) / 2) - xp) / Scal
            yb = CInt((Pos1.Y + Pos2.Y) / 2)
            yl = (yp - yb) / Scal

            Scal = Scal / zmul
            xp = x1 - xl * Scal
            yp = y1 + yl * Scal

            grp = PictureBox1.CreateGraphics()  'この位置が重要
            MentoriPlot(0)
            startPoint = New Point(0, 0)
            endPoint = New Point(0, 0)

        Catch ex As Exception
            ' Unlike MentoriPlot, this handler shows every error it catches.
            MsgBox(ex.Message)
        End Try
    End Sub

End Class
