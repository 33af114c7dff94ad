''' <summary>A point in 3D, reused and changed in place by the graph windows.</summary>
Public Class Pnt3D
    Public X As Double
    Public Y As Double
    Public Z As Double
End Class
