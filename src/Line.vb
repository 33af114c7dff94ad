''' <summary>A line in the XY plane from SP to EP.</summary>
Public Class Line
    Public SP As New Pnt3D
    Public EP As New Pnt3D

    Public Sub New()
    End Sub

    Public Sub New(ByVal x1 As Double, ByVal y1 As Double, ByVal x2 As Double, ByVal y2 As Double)
        SP.X = x1
        SP.Y = y1
        EP.X = x2
        EP.Y = y2
    End Sub
End Class
