''' <summary>
''' R calculation: the point on an R at an angle, measured from the centre of the R, as the
''' editors step along the arc: X = R cos(angle), Z = R sin(angle).
''' </summary>
Public Class FormAngle

    Private Sub FormAngle_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "R Calculate"
            Label1.Text = "R:"
            Label2.Text = "Angle (deg):"
            btnCalc.Text = "CALCULATE"
            btnClose.Text = "Close"
        End If
    End Sub

    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        If txtR.Text = "" Or txtAngle.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", , "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        Try
            Dim R As Double = CDbl(txtR.Text)
            Dim Ang As Double = CDbl(txtAngle.Text) * Math.PI / 180
            txtX.Text = Format(R * Math.Cos(Ang), "0.000")
            txtZ.Text = Format(R * Math.Sin(Ang), "0.000")
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
