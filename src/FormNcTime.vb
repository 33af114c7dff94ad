''' <summary>
''' Shows the machining time of an NC file. The editor sets LblFile and runs GetNcTime before
''' ShowDialog, so the times are read from CommonModule in Load.
''' </summary>
Public Class FormNcTime

    Private Sub FormNcTime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim unit As String = " 分"

        If English Then
            Me.Text = "Machining Time"
            Label1.Text = "File Name:"
            Label2.Text = "Rapid Time:"
            Label3.Text = "Cutting Time:"
            Label4.Text = "Total Time:"
            btnClose.Text = "Close"
            unit = " min"
        End If
        LblRapid.Text = Format(NcRapidTime, "0.00") & unit
        LblCut.Text = Format(NcCutTime, "0.00") & unit
        LblTotal.Text = Format(NcTotalTime, "0.00") & unit
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
