Imports System.Drawing.Drawing2D

''' <summary>
''' Display state and drawing routines of the graph windows. A 3D point is turned by the matrix
''' that rot3dp builds and its first two coordinates (u, v) are drawn at screen x = xp + u * Scal,
''' y = yp - v * Scal on grp, in the picture's client pixels.
''' </summary>
Module DispModule

    Public grp As Graphics
    Public myPen As New Pen(Color.Cyan, 1)              'ＮＣライン、素材
    Public myPenC As New Pen(Color.Yellow, 1)           '円
    Public myPenD As New Pen(Color.Yellow, 1) With {.DashStyle = DashStyle.Dash}   '早送り
    Public Scal As Double                               '倍率
    Public xp As Double                                 '画面上の原点
    Public yp As Double
    ''' <summary>The 3D extent of the path: min X, max X, min Y, max Y, min Z, max Z in 1 to 6.</summary>
    Public Area1(6) As Double
    Public Ssr As IO.StreamReader                       'File10

    Private Mat(2, 2) As Double                         '３Ｄ→２Ｄ マトリックス
    Private ArearM, ArearP, ArezM, ArezP As Double      '画面の横(u)、縦(v)の範囲

    ''' <summary>
    ''' Builds the view matrix from the rotations ia(1), ia(2), ... up to the first 0, each by
    ''' angL(k) degrees: 1 turns in the XY plane, 2 in the XZ plane, 3 in the YZ plane.
    ''' </summary>
    Public Sub rot3dp(ByVal ia() As Integer, ByVal angL() As Double)
        Mat = New Double(2, 2) {{1, 0, 0}, {0, 1, 0}, {0, 0, 1}}
        Dim k As Integer = 1
        Do While k <= UBound(ia) AndAlso ia(k) <> 0
            Dim c As Double = Math.Cos(angL(k) * Math.PI / 180)
            Dim s As Double = Math.Sin(angL(k) * Math.PI / 180)
            Dim a As Integer = If(ia(k) = 3, 1, 0)      '回転する２軸
            Dim b As Integer = If(ia(k) = 1, 1, 2)
            For j As Integer = 0 To 2
                Dim ra As Double = Mat(a, j) * c - Mat(b, j) * s
                Mat(b, j) = Mat(a, j) * s + Mat(b, j) * c
                Mat(a, j) = ra
            Next
            k += 1
        Loop
    End Sub

    Private Function ToScreen(ByVal x As Double, ByVal y As Double, ByVal z As Double) As PointF
        Dim u As Double = Mat(0, 0) * x + Mat(0, 1) * y + Mat(0, 2) * z
        Dim v As Double = Mat(1, 0) * x + Mat(1, 1) * y + Mat(1, 2) * z
        Return New PointF(CSng(xp + u * Scal), CSng(yp - v * Scal))
    End Function

    ''' <summary>Stores the screen extent of the 3D extent a (laid out as Area1) under the current matrix.</summary>
    Public Sub MaxMinArea(ByVal a() As Double)
        ArearM = Double.MaxValue : ArearP = Double.MinValue
        ArezM = Double.MaxValue : ArezP = Double.MinValue
        For Each x As Double In {a(1), a(2)}
            For Each y As Double In {a(3), a(4)}
                For Each z As Double In {a(5), a(6)}
                    Dim u As Double = Mat(0, 0) * x + Mat(0, 1) * y + Mat(0, 2) * z
                    Dim v As Double = Mat(1, 0) * x + Mat(1, 1) * y + Mat(1, 2) * z
                    ArearM = Math.Min(ArearM, u) : ArearP = Math.Max(ArearP, u)
                    ArezM = Math.Min(ArezM, v) : ArezP = Math.Max(ArezP, v)
                Next
            Next
        Next
    End Sub

    ''' <summary>Fits the MaxMinArea extent, times ratio, into a w x h picture, centred; a span under 1 mm counts as 1 mm.</summary>
    Public Sub setscale(ByVal w As Integer, ByVal h As Integer, ByVal ratio As Double)
        Scal = ratio * Math.Min(w / Math.Max(ArearP - ArearM, 1), h / Math.Max(ArezP - ArezM, 1))
        xp = w / 2 - Scal * (ArearM + ArearP) / 2
        yp = h / 2 + Scal * (ArezM + ArezP) / 2
    End Sub

    Private Sub Line3D(ByVal pen As Pen, ByVal x1 As Double, ByVal y1 As Double, ByVal z1 As Double,
                       ByVal x2 As Double, ByVal y2 As Double, ByVal z2 As Double)
        grp.DrawLine(pen, ToScreen(x1, y1, z1), ToScreen(x2, y2, z2))
    End Sub

    Private Function RoundOut(ByVal v As Double, ByVal pitch As Double, ByVal up As Boolean) As Double
        Return If(up, Math.Ceiling(v / pitch), Math.Floor(v / pitch)) * pitch
    End Function

    ''' <summary>
    ''' Grid lines at multiples of pitch over the path's extent, in the plane Z = 0 (type 1),
    ''' Y = 0 (type 2) or X = 0 (type 3).
    ''' </summary>
    Public Sub carln(ByVal type As Integer, ByVal pitch As Double, ByVal pen As Pen)
        Dim lo(2), hi(2) As Double                  '0:X 1:Y 2:Z
        For i As Integer = 0 To 2
            lo(i) = RoundOut(Math.Min(Area1(2 * i + 1), 0), pitch, False)
            hi(i) = RoundOut(Math.Max(Area1(2 * i + 2), 0), pitch, True)
        Next
        Dim a As Integer = If(type = 3, 1, 0)       '格子の２軸
        Dim b As Integer = If(type = 1, 1, 2)
        Dim p1(2), p2(2) As Double
        For Each pair In {({a, b}), ({b, a})}
            Dim along As Integer = pair(0), across As Integer = pair(1)
            For t As Double = lo(across) To hi(across) + pitch / 2 Step pitch
                p1(along) = lo(along) : p2(along) = hi(along)
                p1(across) = t : p2(across) = t
                Line3D(pen, p1(0), p1(1), p1(2), p2(0), p2(1), p2(2))
            Next
        Next
    End Sub

    ''' <summary>The centre lines through the origin along X and Y, over the path's extent.</summary>
    Public Sub cenln(ByVal pen As Pen)
        Line3D(pen, Math.Min(Area1(1), 0), 0, 0, Math.Max(Area1(2), 0), 0, 0)
        Line3D(pen, 0, Math.Min(Area1(3), 0), 0, 0, Math.Max(Area1(4), 0), 0)
    End Sub

    Private Sub Arrow(ByVal pen As Pen, ByVal p1 As PointF, ByVal p2 As PointF)
        grp.DrawLine(pen, p1, p2)
        Dim len As Double = Math.Sqrt((p2.X - p1.X) ^ 2 + (p2.Y - p1.Y) ^ 2)
        If len = 0 Then Exit Sub
        Dim ux As Double = (p2.X - p1.X) / len, uy As Double = (p2.Y - p1.Y) / len
        Dim hl As Double = Math.Min(10, len / 3)       '矢じりの長さ
        For Each sg As Integer In {1, -1}
            grp.DrawLine(pen, p2, New PointF(CSng(p2.X - hl * (ux - sg * uy / 2)), CSng(p2.Y - hl * (uy + sg * ux / 2))))
        Next
    End Sub

    ''' <summary>The X, Y and Z arrows of the world coordinate system, 50 pixels long, from the origin.</summary>
    Public Sub zahyokei(ByVal pen As Pen)
        Dim ln As Double = 50 / Scal
        Dim o As PointF = ToScreen(0, 0, 0)
        Dim ends() As PointF = {ToScreen(ln, 0, 0), ToScreen(0, ln, 0), ToScreen(0, 0, ln)}
        For i As Integer = 0 To 2
            Arrow(pen, o, ends(i))
            grp.DrawString("XYZ".Substring(i, 1), SystemFonts.DefaultFont, pen.Brush, ends(i))
        Next
    End Sub

    ''' <summary>Fills the polygon p(1), p(2), ... ; p(0) is not used.</summary>
    Public Sub FilPolygn(ByVal br As Brush, ByVal p() As Pnt3D)
        Dim pts(UBound(p) - 1) As PointF
        For i As Integer = 1 To UBound(p)
            pts(i - 1) = ToScreen(p(i).X, p(i).Y, p(i).Z)
        Next
        grp.FillPolygon(br, pts)
    End Sub

    ''' <summary>
    ''' An arc of centre (d(1), d(2), d(3)) and radius d(4) in the plane d(5) (1 XY, 2 XZ, 3 YZ),
    ''' from angle a0 to a1 in degrees, measured from the plane's first axis to its second.
    ''' </summary>
    Private Sub Arc(ByVal d() As Double, ByVal a0 As Double, ByVal a1 As Double)
        Dim a As Integer = If(d(5) = 3, 1, 0)
        Dim b As Integer = If(d(5) = 1, 1, 2)
        Dim n As Integer = Math.Max(2, CInt(Math.Abs(a1 - a0) / 5))
        Dim pts(n) As PointF
        For i As Integer = 0 To n
            Dim t As Double = (a0 + (a1 - a0) * i / n) * Math.PI / 180
            Dim p() As Double = {d(1), d(2), d(3)}
            p(a) += d(4) * Math.Cos(t)
            p(b) += d(4) * Math.Sin(t)
            pts(i) = ToScreen(p(0), p(1), p(2))
        Next
        grp.DrawLines(myPenC, pts)
    End Sub

    ''' <summary>A full circle: d(1) to d(5) as for the arc (File10 code 1014).</summary>
    Public Sub dspCir(ByVal d() As Double)
        Arc(d, 0, 360)
    End Sub

    ''' <summary>An arc: d(1) to d(5) as for the circle, d(6) and d(7) the start and end angle (File10 code -9988).</summary>
    Public Sub dspArc(ByVal d() As Double)
        Arc(d, d(6), d(7))
    End Sub

    ''' <summary>An arrow from (d(1), d(2), d(3)) to (d(4), d(5), d(6)) (File10 code 1013).</summary>
    Public Sub pltArr(ByVal d() As Double)
        Arrow(myPen, ToScreen(d(1), d(2), d(3)), ToScreen(d(4), d(5), d(6)))
    End Sub

    ''' <summary>A cutting move from (a(1), a(2), a(3)) to (b(1), b(2), b(3)).</summary>
    Public Sub GoLine(ByVal a() As Double, ByVal b() As Double)
        Line3D(myPen, a(1), a(2), a(3), b(1), b(2), b(3))
    End Sub

    ''' <summary>A rapid move, dashed, from (a(1), a(2), a(3)) to (b(1), b(2), b(3)).</summary>
    Public Sub GoLineD(ByVal a() As Double, ByVal b() As Double)
        Line3D(myPenD, a(1), a(2), a(3), b(1), b(2), b(3))
    End Sub

    ''' <summary>Copies n values: dst(di + k) = src(si + k).</summary>
    Public Sub movf2(ByVal n As Integer, ByVal src() As Double, ByVal si As Integer, ByVal dst() As Double, ByVal di As Integer)
        For k As Integer = 0 To n - 1
            dst(di + k) = src(si + k)
        Next
    End Sub

    ''' <summary>A line from (p1.X, p1.Y, z1) to (p2.X, p2.Y, z2).</summary>
    Public Sub GoLinP(ByVal p1 As Pnt3D, ByVal z1 As Double, ByVal p2 As Pnt3D, ByVal z2 As Double)
        Line3D(myPen, p1.X, p1.Y, z1, p2.X, p2.Y, z2)
    End Sub

    ''' <summary>The line ln, from Z zs at its start to Z ze at its end.</summary>
    Public Sub GoLinL(ByVal ln As Line, ByVal zs As Double, ByVal ze As Double)
        GoLinP(ln.SP, zs, ln.EP, ze)
    End Sub

    ''' <summary>
    ''' Reads the NC file path and writes Curdr\File10: a 1011 record (x1 y1 z1 x2 y2 z2) for each
    ''' G01 move, a 1012 for each G00 move, then -9999. Area1 gets the extent of the path.
    ''' Returns 1 on any error, 0 otherwise.
    ''' </summary>
    Public Function ncplot2(ByVal path As String) As Integer
        Try
            Dim moves As List(Of NcMove) = ReadNcMoves(path, Nothing)
            Dim ext() As Double = {0, 0, 0, 0, 0, 0, 0}
            Using sw As New IO.StreamWriter(Curdr & "\File10")
                For i As Integer = 0 To moves.Count - 1
                    Dim m As NcMove = moves(i)
                    Dim v() As Double = {m.X1, m.Y1, m.Z1, m.X2, m.Y2, m.Z2}
                    sw.WriteLine(If(m.Rapid, "1012", "1011"))
                    sw.WriteLine(String.Join(" ", v.Select(Function(d) CStr(d))))
                    For k As Integer = 0 To 5
                        Dim j As Integer = 2 * (k Mod 3) + 1
                        If (i = 0 And k < 3) Or v(k) < ext(j) Then ext(j) = v(k)
                        If (i = 0 And k < 3) Or v(k) > ext(j + 1) Then ext(j + 1) = v(k)
                    Next
                Next
                sw.WriteLine("-9999")
            End Using
            Area1 = ext
            Return 0
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>The same as ncplot2.</summary>
    Public Function ncplot1(ByVal path As String) As Integer
        Return ncplot2(path)
    End Function

End Module
