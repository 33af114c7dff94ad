' Draws a shaded solid with a rounded inside corner in a picture box from several fixed
' viewpoints, adds an optional grid, center line, axes and circles, and zooms to a rectangle
' dragged with the left mouse button. Each view button writes rotation pairs into ia and angL and
' calls rot3dp, then MentoriPlot(1) refits the extents and scale. Toggle buttons and Paint call
' MentoriPlot(0) instead, which keeps the current scale and origin, so a zoom survives them.
' MentoriPlot draws the solid first, then the overlays, then the records from File10, so later
' items paint over earlier ones. Drawing goes through the shared grp, which every caller sets
' before plotting.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Math
Imports System.Drawing.Drawing2D
Imports Rmen_UserMath
Imports TypeOfPro
Imports Function_Math
Imports RsCtrl

Public Class FormGraphMenInside

    ''' <summary>
    ''' Visibility flags for the grid, center line, axes and circle records, kept equal to the
    ''' Checked state of their toolbar buttons.
    ''' </summary>
    Dim icl As Boolean
    Dim ictr As Boolean
    Dim ixyz As Boolean
    Dim icir As Boolean
    Dim ia(6) As Integer
    Dim angL(6) As Double
    ''' <summary>
    ''' View kind (1, 2 or 3) set by the view buttons and passed to carln.
    ''' </summary>
    Dim type As Integer
    ''' <summary>
    ''' One pen shared by the overlays; MentoriPlot sets its color and width before each use, so no
    ''' overlay inherits another's settings.
    ''' </summary>
    Dim nxtPen As Pen = New Pen(Color.Silver, 1.0F)
    '' #### マウス移動用 ####
    Dim isDrag As Boolean
    Dim Pwidth, Pheight As Integer
    ''' <summary>
    ''' The frame last drawn by DrawReversibleFrame, in screen coordinates, and empty when no frame
    ''' is on screen.
    ''' </summary>
    Dim theRectangle As Rectangle = New Rectangle(New Point(0, 0), New Size(0, 0))
    Dim startPoint As Point
    Dim endPoint As Point
    Dim Pos1 As Point
    Dim Pos2 As Point
    Dim isMsg As Boolean
    '
    '        プロジェクトの測定
    '
    Private Sub FormGraphMenInside_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These flags match the buttons checked below, so the first plot shows every overlay.
        icl = True
        ictr = True
        ixyz = True
        icir = True
        ToolBtnCarline.Checked = True
        ToolBtnCentLine.Checked = True
        ToolBtnAxis.Checked = True
        ToolBtnCir.Checked = True
        type = 1
        ia(1) = 0
        ' Same order as a view button followed by MentoriPlot(1): rotation first, then extents,
        ' then scale. No plot is made here; the first Paint draws.
        rot3dp(ia, angL)
        MaxMinArea(Area1)
        Pwidth = PictureBox1.Width
        Pheight = PictureBox1.Height
        setscale(Pwidth, Pheight, 0.9)
        '
        If English Then
            Me.Text = "Inside Radial Chamfer  ( Grid 10mm )"
            ToolDisplay.Text = "ReDraw"
            ToolBtnCarline.Text = " Grid "
            ToolBtnCentLine.Text = "Center Line"
            ToolBtnAxis.Text = "  Axis  "
            ToolBtnCir.Text = "Circle"
            ToolEnd.Text = "Close"

        End If
        '
    End Sub

    Private Sub ToolDisplay_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolDisplay.Click
        ' Graphics from CreateGraphics is not kept by the control, so the next Paint redraws
        ' through MentoriPlot.
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub
    Private Sub MentoriPlot(ByVal reset As Integer)
        '
        Try
            Dim b As Double
            '
            grp.Clear(Color.Black)
            ' Only the value 1 recomputes the extents and scale. Any other value keeps xp, yp and
            ' Scal, which holds a mouse zoom.
            If reset = 1 Then
                MaxMinArea(Area1)
                setscale(PictureBox1.Width, PictureBox1.Height, 0.9)
            End If
            '
            plotKozai()
            ' Grid spacing passed to carln, matching the 10 mm in the English title.
            b = 10
            If icl Then
                nxtPen.Color = Color.MediumBlue
                nxtPen.Width = 1.0F
                carln(type, b, nxtPen)
            End If
            If ictr Then
                nxtPen.Color = Color.GreenYellow
                nxtPen.Width = 2.0F
                cenln(nxtPen)
            End If
            If ixyz Then
                nxtPen.Color = Color.Red
                nxtPen.Width = 3.0F
                zahyokei(nxtPen)
            End If
            '
            ncplot20()
            isMsg = False
            '
        Catch ex As Exception
            ' Paint runs this too, and a box over the picture makes it paint again, so an error
            ' is shown once until a plot succeeds.
            If Not isMsg Then isMsg = True : MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub plotKozai()
        Dim K1(4) As Line
        Dim K3 As Line
        Dim KC1 As Line
        Dim pn(4) As Pnt3D
        Dim cir3p(5), ya, h, yb As Double
        '
        myPen.Color = Color.Magenta
        myPen.Width = 2
        ' pn(1) and pn(2) lie at StartY and pn(3) and pn(4) at EndY, so each filled quad spans the
        ' full Y length.
        For k As Integer = 1 To 4
            pn(k) = New Pnt3D
        Next
        ya = 0.0
        h = -1.0
        pn(1).X = -XHaba
        pn(1).Y = StartY
        pn(1).Z = acorner - Depth
        pn(2).X = -XHaba
        pn(2).Y = EndY
        pn(2).Z = acorner - Depth
        pn(3).Y = EndY
        pn(4).Y = StartY
        Dim sc1, xx1, yy2 As Double
        For k As Integer = 1 To nx
            ' Each pass turns the vector (ya, h), which starts at (0, -1), by the CosG and SinG
            ' step. When CosG² + SinG² = 1 the length stays 1, so x and z stay on a circle of
            ' radius acorner centered at (acorner - XHaba, acorner - Depth). Example with CosG = 0
            ' and SinG = 1: yb = -1 and sc1 = 0, so x = acorner - XHaba and z = -Depth.
            yb = ya * CosG + h * SinG
            sc1 = h * CosG - ya * SinG
            xx1 = acorner * sc1 - XHaba + acorner
            yy2 = acorner * yb - Depth + acorner
            pn(3).X = xx1
            pn(3).Z = yy2
            pn(4).X = xx1
            pn(4).Z = yy2
            FilPolygn(Brushes.Pink, pn)
            ' The new arc point becomes the old edge of the next strip, so the nx quads join
            ' without gaps.
            pn(1).X = pn(3).X
            pn(1).Z = pn(3).Z
            pn(2).X = pn(3).X
            pn(2).Z = pn(3).Z
            ya = yb
            h = sc1
        Next
        ' After the loop, pn(1) and pn(2) hold the last arc point, so this quad fills the bottom
        ' face from there to X = 0 at Z = -Depth.
        pn(3).X = 0.0
        pn(3).Z = -Depth
        pn(4).X = 0.0
        pn(4).Z = -Depth
        FilPolygn(Brushes.PeachPuff, pn)
        ' Side face at X = -XHaba, from Z = 0 down to where the arc begins.
        pn(1).X = -XHaba
        pn(1).Z = 0.0
        pn(2).X = -XHaba
        pn(2).Z = 0.0
        pn(3).X = -XHaba
        pn(3).Z = acorner - Depth
        pn(4).X = -XHaba
        pn(4).Z = acorner - Depth
        FilPolygn(Brushes.PeachPuff, pn)
        ' myPenC is disposed before it is replaced, so no old pen is left undisposed.
        myPenC.Dispose()
        myPenC = New Pen(Color.Magenta, 2.0F)
        ' The same center coordinates as the arc above, with acorner, drawn once at each Y end.
        cir3p(1) = acorner - XHaba
        cir3p(2) = StartY
        cir3p(3) = acorner - Depth
        cir3p(4) = acorner
        cir3p(5) = 2
        dspCir(cir3p)
        cir3p(2) = EndY
        dspCir(cir3p)
        K3 = New Line(-XHaba, StartY, 0.0, StartY)
        KC1 = New Line(-XHaba, EndY, 0.0, EndY)
        ' The edges of the solid at Z = 0 and Z = -Depth run from StartY to EndY. EP and ep name
        ' the same member because Visual Basic ignores case.
        GoLinP(K3.EP, 0.0, KC1.EP, 0.0)
        GoLinP(K3.SP, 0.0, KC1.SP, 0.0)
        GoLinP(K3.ep, -Depth, KC1.ep, -Depth)
        myPenC.Dispose()
        myPenC = New Pen(Color.Yellow, 1.0F)
        myPen.color = Color.White
        Kozai.Get4Line(K1)
        GoLinL(K1(1), 0.0, 0.0)
        GoLinL(K1(3), 0.0, 0.0)
        GoLinL(K1(4), 0.0, 0.0)
        ' The two vertical lines drop 20 below the bottom face.
        GoLinP(K1(1).EP, 0.0, K1(1).EP, -Depth - 20.0)
        GoLinP(K1(3).SP, 0.0, K1(3).SP, -Depth - 20.0)
    End Sub

    ''' <summary>
    ''' Reads File10 as pairs of lines: an integer code, then the values for that code separated by
    ''' spaces. Values go into cir starting at index 1, so cir holds at most ten. A code of -9999 or
    ''' the end of the file stops reading. Codes the branches below do not list are read and
    ''' skipped.
    ''' </summary>
    Private Sub ncplot20()
        Dim kp1, kp2 As Integer
        Dim s1 As String
        Dim data1 As String
        Dim cir(10), cp(3) As Double
        '
        Dim bf() As String
        '
        Ssr = New System.IO.StreamReader(Curdr & "\File10")
        Try
            myPen.color = Color.Cyan
            myPen.width = 1
            myPenD.color = Color.Yellow
            myPenD.width = 1
            Do
                data1 = Ssr.ReadLine
                If data1 Is Nothing Then
                    Exit Do
                End If
                ' Option Strict Off lets the string convert to Integer implicitly.
                kp1 = data1
                If kp1 = -9999 Then
                    Exit Do
                End If
                data1 = Ssr.ReadLine
                bf = data1.Split(" ")
                kp2 = 0
                For Each s1 In bf
                    kp2 = kp2 + 1
                    cir(kp2) = s1
                Next
                '
                If kp1 = 1011 Or kp1 = 1012 Then
                    ' For codes 1011 and 1012, movf2 derives cp from cir. Then 1011 goes to GoLine
                    ' and 1012 to GoLineD.
                    movf2(3, cir, 4, cp, 1)
                    If kp1 = 1011 Then
                        GoLine(cir, cp)
                    Else
                        GoLineD(cir, cp)
                    End If
                ElseIf kp1 = 1013 Then
                    pltArr(cir)
                ElseIf kp1 = 1014 And icir Then
                    dspCir(cir)
                ElseIf kp1 = -9988 Then
                    dspArc(cir)
                End If
            Loop While data1 IsNot Nothing
        Finally
            ' The reader is closed even when a bad line throws, and MentoriPlot then catches the
            ' error.
            Ssr.Close()
        End Try
    End Sub

    Private Sub ToolXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXY.Click
        ' A 0 is written into the ia slot just after the last pair in every view.
        type = 1
        ia(1) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        ' The argument 1 refits the scale to the new rotation, so any zoom is dropped.
        MentoriPlot(1)
    End Sub

    Private Sub ToolXZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXZ.Click
        ' Type 2 with one -90 rotation about axis 3.
        type = 2
        ia(1) = 3
        angL(1) = -90.0
        ia(2) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolYZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolYZ.Click
        ' Type 3 with two -90 rotations, about axis 1 and then axis 3.
        type = 3
        ia(1) = 1
        angL(1) = -90.0
        ia(2) = 3
        angL(2) = -90.0
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' The views below differ only in the two angles: ±30 or ±150 about axis 1, and -60 or -30
    ''' about axis 3. All of them use type 1.
    ''' </summary>
    Private Sub ToolView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1.Click
        type = 1
        ia(1) = 1
        angL(1) = 30.0
        ia(2) = 3
        angL(2) = -60.0
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1a.Click
        type = 1
        ia(1) = 1
        angL(1) = 30.0
        ia(2) = 3
        angL(2) = -30.0
        ia(3) = 0
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView2.Click
        type = 1
        ia(1) = 1
        angL(1) = -30.0
        ia(2) = 3
        angL(2) = -60.0
        ia(3) = 0
        rot3dp(ia, angL)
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
        rot3dp(ia, angL)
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
        rot3dp(ia, angL)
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
        rot3dp(ia, angL)
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    Private Sub ToolBtnCarline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCarline.Click
        ' The argument 0 keeps the current zoom while the overlay is switched on or off.
        If ToolBtnCarline.Checked Then
            icl = True
        Else
            icl = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnCentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCentLine.Click
        If ToolBtnCentLine.Checked Then
            ictr = True
        Else
            ictr = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAxis.Click
        If ToolBtnAxis.Checked Then
            ixyz = True
        Else
            ixyz = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub


    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' Paint draws on its own Graphics, which also covers repaints after the window was hidden
        ' or resized.
        grp = e.Graphics
        MentoriPlot(0)
    End Sub

    Private Sub ToolEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolEnd.Click
        Me.Close()
    End Sub

    Private Sub ToolBtnCir_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCir.Click
        If ToolBtnCir.Checked Then
            icir = True
        Else
            icir = False
        End If
        grp = PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    '== マウス移動用 ====================================================
    Private Sub PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown
        ' Only the left button starts a drag, but every press records the start point.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            isDrag = True
        End If
        Dim ctrl As Control = CType(sender, Control)
        ' Screen coordinates, because DrawReversibleFrame draws in screen space.
        startPoint = ctrl.PointToScreen(New Point(e.X, e.Y))
        endPoint = New Point(0, 0)
    End Sub

    Private Sub PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove
        If isDrag = True Then
            ' A reversible frame inverts the pixels, so drawing the old rectangle again erases it
            ' before the new one is drawn.
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
            endPoint = CType(sender, Control).PointToScreen(New Point(e.X, e.Y))
            Dim rectWidth As Integer = endPoint.X - startPoint.X
            Dim rectHeight As Integer = endPoint.Y - startPoint.Y
            theRectangle = New Rectangle(startPoint.X, startPoint.Y, rectWidth, rectHeight)
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        Try
            Dim i As Integer
            Dim r2 As Rectangle
            '
            isDrag = False
            ' Erases the last frame left by MouseMove.
            ControlPaint.DrawReversibleFrame(theRectangle, BackColor, FrameStyle.Dashed)
            For i = 0 To Me.Controls.Count - 1
                r2 = Me.Controls(i).RectangleToScreen(Me.Controls(i).ClientRectangle)
                If r2.IntersectsWith(theRectangle) Then
                    Me.Controls(i).BackColor = Color.BurlyWood
                End If
            Next
            theRectangle = New Rectangle(0, 0, 0, 0)
            ' (0,0) marks "no drag in progress". endPoint is reset to it at each press and both
            ' points after each zoom, so a click without movement exits here.
            If startPoint.X = 0 And startPoint.Y = 0 Then Exit Sub
            If endPoint.X = 0 And endPoint.Y = 0 Then Exit Sub
            ' Drags under 10 pixels on either axis are ignored, so an accidental small move does
            ' not zoom.
            If Abs(startPoint.X - endPoint.X) < 10 Or Abs(startPoint.Y - endPoint.Y) < 10 Then Exit Sub
            ''=================================================================
            Pos1 = PictureBox1.PointToClient(startPoint)
            Pos2 = PictureBox1.PointToClient(endPoint)
            If Abs(Pos1.X - Pos2.X) < 10 Or Abs(Pos1.Y - Pos2.Y) < 10 Then Exit Sub
            Pwidth = PictureBox1.Width
            Pheight = PictureBox1.Height
            Dim ipx, ipy As Integer
            Dim rx, ry, rr As Double
            Dim xm2, ym2 As Double
            Dim ox, oy As Integer

            ipx = Pwidth / 2
            ipy = Pheight / 2

            ' Each ratio is the selection size over the picture size. The larger ratio is used so
            ' the whole selection fits after the zoom.
            rx = Abs(Pos2.X - Pos1.X) / Pwidth
            ry = Abs(Pos2.Y - Pos1.Y) / Pheight

            If rx > ry Then
                rr = rx
            Else
                rr = ry
            End If

            ox = (Pos1.X + Pos2.X) / 2
            oy = (Pos1.Y + Pos2.Y) / 2

            ' Converts the selection center to model coordinates with the old scale, inverting
            ' screen x = xp + X*Scal and screen y = yp - Y*Scal.
            xm2 = (ox - xp) / Scal

            ym2 = (yp - oy) / Scal
            Scal = Scal / rr

            ' Sets the origin so the selection center lands at the middle of the picture. Example:
            ' a 400×300 picture, selection (50,60)-(150,90), Scal = 2, xp = 200, yp = 150. Then rr
            ' = 0.25, xm2 = -50, ym2 = 37.5 and Scal = 8, so xp = 600 and yp = 450, and model x
            ' -50 maps to 600 - 400 = 200, the middle.
            xp = ipx - xm2 * Scal

            yp = ipy + ym2 * Scal

            grp = PictureBox1.CreateGraphics()
            MentoriPlot(0)

            ' Clearing both points makes a later click without a drag exit early.
            startPoint = New Point(0, 0)
            endPoint = New Point(0, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Sub
    '==================================================================
End Class
