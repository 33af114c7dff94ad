''' <summary>The "new information" page: a browser on the address of the main menu's link.</summary>
Public Class FormWeb

    Private Sub FormWeb_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "New Information"
        End If
    End Sub
End Class
