' Draws a groove and its overlays in a picture box, then replays line, arrow, circle and arc
' records read from the file File10 in Curdr on top of them. Every redraw goes through
' MentoriPlot, and it draws on the shared grp. Each caller therefore sets grp first: Paint uses
' its own Graphics and the buttons create one. View buttons fill the ia/angL rotation list, call
' rot3dp and redraw with reset 1, which rescales. Overlay toggles only flip a flag and redraw with
' reset 0. A left-button drag rectangle zooms by changing Scal, xp and yp, which the next redraw
' uses.
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.IO
Imports Rmen_UserMath.Module_Math
Imports Rmen_UserMath.clsUserMath

Public Class FormGraphUmizo

    ''' <summary>
    ''' Overlay switches read by MentoriPlot and ncplot20: icl grid, ictr centre line, ixyz axes,
    ''' icir circle records (code 1014) from the file.
    ''' </summary>
    Dim icl, ictr As Boolean
    Dim ixyz, icir As Boolean
    ''' <summary>
    ''' Rotation list handed to rot3dp; each view handler fills entries from index 1 and ends the
    ''' list by writing 0 into the next ia slot.
    ''' </summary>
    Dim ia(6) As Integer
    Dim angL(6) As Double
    ''' <summary>
    ''' Passed to carln: 1 for the XY and oblique views, 2 for XZ, 3 for YZ.
    ''' </summary>
    Dim type As Integer
    ''' <summary>
    ''' One pen shared by the overlays; MentoriPlot sets its colour and width again before each one,
    ''' so no overlay inherits another's settings.
    ''' </summary>
    Dim nxtPen As New Pen(Color.Silver, 1) 'グラフィック用ペン
    Dim Pwidth, Pheight As Integer
    Dim isDrag As Boolean = False
    ''' <summary>
    ''' Drag frame in screen coordinates, drawn with DrawReversibleFrame so that drawing the same
    ''' rectangle a second time erases it.
    ''' </summary>
    Dim theRectangle As New Rectangle(New Point(0, 0), New Size(0, 0))
    Dim startPoint As Point
    Dim endPoint As Point
    Dim Pos1, Pos2 As Point
    Dim isMsg As Boolean = False

    ''' <summary>
    ''' Starts with every overlay on and an empty rotation list, then computes the extent and scale.
    ''' Nothing is drawn here; the first Paint does that.
    ''' </summary>
    Private Sub FormGraphUmizo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        Call rot3dp(ia, angL)
        Call DispModule.MaxMinArea(Area1)

        Pwidth = PictureBox1.Width
        Pheight = PictureBox1.Height

        Call setscale(Pwidth, Pheight, 0.9)

        If English Then
            Me.Text = "U Slot Ball  ( Grid 10mm )"
            ToolDisplay.Text = "ReDraw"
            ToolBtnCarline.Text = " Grid "
            ToolBtnCentLine.Text = "Center Line"
            ToolBtnAxis.Text = "  Axis  "
            ToolBtnCir.Text = "Circle"
            ToolEnd.Text = "Close"

        End If

    End Sub

    ''' <summary>
    ''' Redraws with the current view and zoom kept (reset 0).
    ''' </summary>
    Private Sub ToolDisplay_click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolDisplay.Click

        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)

    End Sub

    ''' <summary>
    ''' With reset = 1 the extent and scale are recomputed, which undoes any drag zoom; with 0 they
    ''' are kept. Steps run in drawing order: clear, groove, grid, centre line, axes, then file
    ''' records, so later items paint over earlier ones.
    ''' </summary>
    Private Sub MentoriPlot(ByVal reset As Integer)

        Try

            grp.Clear(System.Drawing.Color.Black) '再描画

            If reset = 1 Then
                Call DispModule.MaxMinArea(Area1)
                Call DispModule.setscale(PictureBox1.Width, PictureBox1.Height, 0.9)

            End If

            Call plotKozai()  '光学溝作画
            Dim carW As Double = 10.0

            If icl Then '-------カーライン描画----
                nxtPen.Color = Color.MediumBlue
                nxtPen.Width = 1
                Call carln(type, carW, nxtPen)
            End If

            If ictr Then '-------センタライン描画----
                nxtPen.Color = Color.GreenYellow
                nxtPen.Width = 2
                Call cenln(nxtPen)
            End If

            If ixyz Then '-------地上座標系描画----
                nxtPen.Color = Color.Red
                nxtPen.Width = 3
                Call zahyokei(nxtPen)
            End If

            ncplot20()
            isMsg = False

        Catch ex As Exception
            ' Paint runs this too, and a box over the picture makes it paint again, so an error
            ' is shown once until a plot succeeds.
            If Not isMsg Then isMsg = True : MsgBox(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Fills the groove from LengX, CentZ, StartY and EndY as quads spanning StartY to EndY. When
    ''' CentZ &lt; 0, side walls at X = ±LengX run from Z = 0 down to CentZ. A circular strip of
    ''' radius LengX around Z = CentZ follows.
    ''' </summary>
    Private Sub plotKozai()

        Dim An, ldn As Line
        Dim Pnta(4) As Pnt3D
        Dim xyz(5) As Double
        Dim Pnt(4) As Pnt3D
        myPen.Color = Color.Magenta
        myPen.Width = 2

        For i = 1 To 4
            Pnta(i) = New Pnt3D
            Pnt(i) = New Pnt3D
        Next i

        If CentZ < 0 Then
            For i = 1 To 4
                Pnt(i).X = LengX
            Next i
            Pnt(1).Y = StartY
            Pnt(1).Z = 0

            Pnt(2).Y = EndY
            Pnt(2).Z = 0

            Pnt(3).Y = EndY
            Pnt(3).Z = CentZ

            Pnt(4).Y = StartY
            Pnt(4).Z = CentZ

            Call FilPolygn(Brushes.PeachPuff, Pnt) '溝

            For i = 1 To 4
                Pnt(i).X = -LengX
            Next i

            Call FilPolygn(Brushes.PeachPuff, Pnt) '溝

        End If

        Dim sinA As Double = 0.0
        Dim cosA As Double = 1.0
        Dim A, B, minX As Double

        ' A is the angle at which that circle meets Z = 0, so the strip starts exactly on the
        ' surface. Example: CentZ = 5 and LengX = 10 give A = asin(0.5) ≈ 0.5236 and a first edge
        ' at X ≈ 8.66. The strip spans pai − 2A, mirrored about X = 0.
        If CentZ > 0 Then
            A = Math.Asin(CentZ / LengX)
            nx = CInt((pai - A * 2) / AngR)
            sinA = Math.Sin(A)
            cosA = Math.Cos(A)

            Pnta(1).X = LengX * cosA
            Pnta(2).X = LengX * cosA
            minX = LengX * cosA
        Else
            ' With CentZ not above zero the strip starts at X = LengX and spans pai in nx steps.
            nx = CInt(pai / AngR)
            sinA = 0
            cosA = 1.0
            Pnta(1).X = LengX
            Pnta(2).X = LengX
            minX = LengX
        End If

        ' Straight edge lines along Y at ±X of the first strip edge; they are drawn after the
        ' circles below.
        An = New Line(Pnta(1).X, StartY, Pnta(1).X, EndY) 'north line
        ldn = New Line(-Pnta(1).X, StartY, -Pnta(1).X, EndY) 'iti mae line

        ' Pnta(1)/(2) hold the previous edge and (3)/(4) the next edge, at StartY and EndY
        ' respectively.
        Pnta(1).Y = StartY
        Pnta(1).Z = 0
        Pnta(2).Y = EndY
        Pnta(2).Z = 0
        Pnta(3).Y = EndY
        Pnta(4).Y = StartY

        ' Runs nx − 1 steps. The last quad is closed separately at X = −minX, Z = 0, so the strip
        ' ends on the mirror of its start and not on an accumulated step.
        For i = 1 To nx - 1

            ' These angle-sum formulas advance the current angle by the angle whose cosine and sine
            ' are CosG and SinG.
            A = sinA * CosG + cosA * SinG
            B = cosA * CosG - sinA * SinG

            Dim X As Double = LengX * B
            Dim Z As Double = CentZ - LengX * A

            Pnta(3).X = X
            Pnta(3).Z = Z
            Pnta(4).X = X
            Pnta(4).Z = Z
            Call FilPolygn(Brushes.Pink, Pnta)
            ' The new edge becomes the previous edge of the next quad.
            Pnta(1).X = Pnta(3).X
            Pnta(1).Z = Pnta(3).Z
            Pnta(2).X = Pnta(3).X
            Pnta(2).Z = Pnta(3).Z

            sinA = A
            cosA = B

        Next i

        Pnta(3).X = -minX
        Pnta(3).Z = 0

        Pnta(4).X = -minX
        Pnta(4).Z = 0

        Call FilPolygn(Brushes.Pink, Pnta)

        ' myPenC is swapped to magenta width 2 for the calls below and back to yellow width 1 at
        ' the end; each replaced pen is disposed first.
        myPenC.Dispose()
        myPenC = New System.Drawing.Pen(Drawing.Color.Magenta, 2)

        ' Same five values for both calls except xyz(2), so one circle is drawn at StartY and one
        ' at EndY.
        xyz(1) = 0
        xyz(2) = StartY
        xyz(3) = CentZ
        xyz(4) = LengX
        xyz(5) = 2
        Call dspCir(xyz)

        xyz(2) = EndY
        Call dspCir(xyz)


        Call GoLinL(An, 0.0, 0.0)
        Call GoLinL(ldn, 0.0, 0.0)

        ' Cross lines at each end of the groove, reaching 20 beyond ±LengX.
        An = New Line(-LengX - 20, StartY, LengX + 20, StartY)
        ldn = New Line(-LengX - 20, EndY, LengX + 20, EndY)

        Call GoLinL(An, 0.0, 0.0)
        Call GoLinL(ldn, 0.0, 0.0)

        myPenC.Dispose()
        myPenC = New System.Drawing.Pen(Drawing.Color.Yellow, 1)

    End Sub

    ''' <summary>
    ''' Reads File10 as pairs of lines: a record code, then its values separated by single spaces.
    ''' Codes 1011/1012 go to GoLine/GoLineD after movf2, 1013 to pltArr, 1014 to dspCir only while
    ''' icir is set, and −9988 to dspArc. Other codes are skipped. Reading stops at end of file or
    ''' at −9999.
    ''' </summary>
    Private Sub ncplot20()

        Dim cod As Integer
        Dim nendt As Integer
        Dim code As String

        Dim VAR(10) As Double
        Dim Pnts(3) As Double

        ' The reader is opened before Try, so a missing file goes straight to MentoriPlot's
        ' handler. Once it is open, Finally always closes it.
        Ssr = New System.IO.StreamReader(Curdr & "\File10")
        Try

            ' Record drawing colours are set here, after plotKozai has set myPen to magenta.
            myPen.color = color.cyan
            myPen.width = 1

            myPenD.color = color.yellow
            myPenD.width = 1

            Do
                code = Ssr.ReadLine()
                If code Is Nothing Then Exit Do
                ' A non-numeric code line makes CInt throw; the plot then ends in MentoriPlot's
                ' handler with its message.
                cod = CInt(code)
                If cod = -9999 Then Exit Do
                code = Ssr.ReadLine()

                Dim words() As String = code.Split(" "c)
                ' VAR is reused across records; entries above the current record's count keep
                ' values from an earlier, longer record.
                nendt = 0
                For Each word As String In words
                    nendt += 1
                    VAR(nendt) = CDbl(word)

                Next

                If cod = 1011 Or cod = 1012 Then

                    Call movf2(3, VAR, 4, Pnts, 1)

                    If cod = 1011 Then
                        Call GoLine(VAR, Pnts)

                    Else  '1012
                        Call GoLineD(VAR, Pnts)

                    End If

                ElseIf cod = 1013 Then
                    Call pltArr(VAR)

                ElseIf cod = 1014 And icir Then
                    Call dspCir(VAR)

                ElseIf cod = -9988 Then
                    Call dspArc(VAR)

                End If

            Loop Until code Is Nothing

        Finally
            Ssr.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Empty rotation list (ia(1) = 0), then rescale and redraw.
    ''' </summary>
    Private Sub ToolXY_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXY.Click

        type = 1
        ia(1) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' One rotation: axis code 3, −90.
    ''' </summary>
    Private Sub ToolXZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolXZ.Click

        type = 2
        ia(1) = 3
        angL(1) = -90
        ia(2) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' Two rotations: code 1 by −90, then code 3 by −90.
    ''' </summary>
    Private Sub ToolYZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolYZ.Click

        type = 3
        ia(1) = 1
        angL(1) = -90
        ia(2) = 3
        angL(2) = -90
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' The oblique views all rotate about code 1, then code 3; only the two angles differ (here 30,
    ''' −60).
    ''' </summary>
    Private Sub ToolView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1.Click

        type = 1
        ia(1) = 1
        angL(1) = 30
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' Same as View1 but −30 for the second rotation.
    ''' </summary>
    Private Sub ToolView1a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView1a.Click
        type = 1
        ia(1) = 1
        angL(1) = 30
        ia(2) = 3
        angL(2) = -30
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub
    ''' <summary>
    ''' First angle −30, second −60.
    ''' </summary>
    Private Sub ToolView2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView2.Click

        type = 1
        ia(1) = 1
        angL(1) = -30
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' First angle −150, second −60.
    ''' </summary>
    Private Sub ToolView3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3.Click

        type = 1
        ia(1) = 1
        angL(1) = -150
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)

    End Sub
    ''' <summary>
    ''' First angle −150, second −30.
    ''' </summary>
    Private Sub ToolView3a_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView3a.Click
        type = 1
        ia(1) = 1
        angL(1) = -150
        ia(2) = 3
        angL(2) = -30
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub


    ''' <summary>
    ''' First angle 150, second −60.
    ''' </summary>
    Private Sub ToolView4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolView4.Click

        type = 1
        ia(1) = 1
        angL(1) = 150
        ia(2) = 3
        angL(2) = -60
        ia(3) = 0
        Call rot3dp(ia, angL)
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(1)
    End Sub

    ''' <summary>
    ''' The four toggles copy the button's Checked state into their flag and redraw with reset 0,
    ''' keeping view and zoom.
    ''' </summary>
    Private Sub ToolBtnCarline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCarline.Click

        If ToolBtnCarline.Checked Then
            icl = True
        Else
            icl = False
        End If
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnCentLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnCentLine.Click

        If ToolBtnCentLine.Checked Then
            ictr = True
        Else
            ictr = False
        End If
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub ToolBtnAxis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolBtnAxis.Click

        If ToolBtnAxis.Checked Then
            ixyz = True
        Else
            ixyz = False
        End If
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    Private Sub PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        'Picture場合エラーになるため
        grp = e.Graphics 'Base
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
        grp = Me.PictureBox1.CreateGraphics()
        MentoriPlot(0)
    End Sub

    ''' <summary>
    ''' Any button records the start point, but only the left button starts a drag. endPoint goes
    ''' back to (0,0) so a click with no movement is rejected on release.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseDown

        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            isDrag = True
        End If

        Dim c As Control = CType(sender, Control)
        startPoint = c.PointToScreen(New Point(e.X, e.Y))
        endPoint = New Point(0, 0)


    End Sub

    ''' <summary>
    ''' Each move first redraws the previous frame to erase it, then draws the new one. On the first
    ''' move theRectangle is still empty.
    ''' </summary>
    Private Sub PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseMove

        Dim rectWidth As Integer
        Dim rectHeight As Integer

        If isDrag Then
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)


            Dim c As Control = CType(sender, Control)
            endPoint = c.PointToScreen(New Point(e.X, e.Y))

            rectWidth = endPoint.X - startPoint.X
            rectHeight = endPoint.Y - startPoint.Y

            theRectangle = New Rectangle(startPoint.X, startPoint.Y, rectWidth, rectHeight)
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)

        End If
    End Sub

    Private Sub PictureBox1_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox1.MouseUp
        'extend a movement


        Try

            ' This final reversible draw erases the last frame left by MouseMove.
            isDrag = False
            ControlPaint.DrawReversibleFrame(theRectangle, Me.BackColor, FrameStyle.Dashed)


            ' Each form control whose screen area meets the drag frame gets a BurlyWood
            ' background.
            For k As Integer = 0 To Me.Controls.Count - 1
                Dim rect As Rectangle = Me.Controls.Item(k).RectangleToScreen(Me.Controls.Item(k).ClientRectangle)
                If rect.IntersectsWith(theRectangle) Then
                    Me.Controls.Item(k).BackColor = Color.BurlyWood
                End If
            Next

            theRectangle = New Rectangle(0, 0, 0, 0)

            ' (0,0) serves as "no drag"; endPoint is reset to it at each press and both points
            ' after each zoom.
            If startPoint.X = 0 And startPoint.Y = 0 Then Exit Sub
            If endPoint.X = 0 And endPoint.Y = 0 Then Exit Sub
            ' Drags shorter than 10 pixels in either direction do not zoom; the same test is
            ' repeated after conversion to picture-box coordinates.
            If (Math.Abs(startPoint.X - endPoint.X) < 10) Or (Math.Abs(startPoint.Y - endPoint.Y) < 10) Then Exit Sub

            Pos1 = PictureBox1.PointToClient(startPoint)
            Pos2 = PictureBox1.PointToClient(endPoint)

            If (Math.Abs(Pos1.X - Pos2.X) < 10) Or (Math.Abs(Pos1.Y - Pos2.Y) < 10) Then Exit Sub

            '中心座標 
            Pwidth = PictureBox1.Width
            Pheight = PictureBox1.Height

            ' Zoom: the drag centre moves to the box centre and Scal grows so the larger side of
            ' the drag fills the box. Example: a 100×50 drag in a 400×300 box gives scalx 0.25 and
            ' scaly ≈ 0.167, so Scal is divided by 0.25, i.e. multiplied by 4.
            Dim xpos As Integer = CInt(Pwidth / 2.0)
            Dim ypos As Integer = CInt(Pheight / 2.0)

            Dim scalx As Double = Math.Abs(Pos2.X - Pos1.X) / Pwidth
            Dim scaly As Double = Math.Abs(Pos2.Y - Pos1.Y) / Pheight
            Dim scalMax As Double
            If scalx > scaly Then
                scalMax = scalx
            Else
                scalMax = scaly
            End If

            ' xc and yc are the drag centre taken back through the old Scal, xp and yp. The new xp
            ' and yp make that point land at (xpos, ypos) under the new Scal.
            Dim xc As Double = (CInt((Pos1.X + Pos2.X) / 2.0) - xp) / Scal
            Dim YYc As Integer = CInt((Pos1.Y + Pos2.Y) / 2.0)
            Dim yc As Double = (yp - YYc) / Scal
            Scal = Scal / scalMax
            xp = xpos - xc * Scal
            yp = ypos + yc * Scal
            grp = Me.PictureBox1.CreateGraphics()
            MentoriPlot(0)
            startPoint = New Point(0, 0)
            endPoint = New Point(0, 0)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

End Class
