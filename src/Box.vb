''' <summary>
''' The outline of the stock in the XY plane, from (x1, y1) to (x2, y2); the editors give it as
''' (X min, StartY, X max, EndY).
''' </summary>
Public Class Box
    Private x1, y1, x2, y2 As Double

    Public Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        Me.x1 = x1
        Me.y1 = y1
        Me.x2 = x2
        Me.y2 = y2
    End Sub

    ''' <summary>
    ''' Fills ln(1) to ln(4) with the four edges. With P1 = (x1, y1), P2 = (x2, y1), P3 = (x2, y2)
    ''' and P4 = (x1, y2): 1 is P4-P3, 2 is P2-P3 (the x2 edge), 3 is P2-P1 and 4 is P4-P1, so the
    ''' starts and ends of 1 to 4 in turn are the four corners.
    ''' </summary>
    Public Sub Get4Line(ByVal ln() As Line)
        ln(1) = New Line(x1, y2, x2, y2)
        ln(2) = New Line(x2, y1, x2, y2)
        ln(3) = New Line(x2, y1, x1, y1)
        ln(4) = New Line(x1, y2, x1, y1)
    End Sub
End Class
