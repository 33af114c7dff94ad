' Stand-in for the licence DLL Rmen_UserMath.dll, which can't be had. It holds only the members that
' UserRightCheck calls, and it always refuses: Ask gives an empty answer, so UserCheckRight stops
' at its first test with its own "Rmen_UserMath.dll is broken" message. The other members answer
' nothing that passes.
Public Class RightUser

    Public Function Ask(ByVal Request As String) As String
        Return ""
    End Function

    Public Function PrName(ByVal Question As String) As String
        Return ""
    End Function

    Public ReadOnly Property CustomerName() As String
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property MachineName() As String
        Get
            Return ""
        End Get
    End Property

    Public Sub User(ByVal Question As String, ByRef UCode1 As String, ByRef UCode2 As String)
        UCode1 = ""
        UCode2 = ""
    End Sub

End Class
