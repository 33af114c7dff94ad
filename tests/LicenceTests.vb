''' <summary>
''' Checks that the licence check returns False and shows only the broken-library message, in
''' English.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub UserCheckRightRefusesWithTheStandIn()
        English = True
        Using w As New ModalWatcher
            Assert.False(UserRightCheck.UserCheckRight())
            Assert.Equal({"Rmen_UserMath.dll is broken."}, w.Texts)
        End Using
    End Sub

End Class
