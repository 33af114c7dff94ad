''' <summary>
''' The settings: the text editor, the rapid rates and the time factors used by the time estimate.
''' OK copies them into the shared values; FormMain writes them to Parameter.ini when it closes.
''' </summary>
Public Class FormSet

    Private Sub FormSet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtEditor.Text = UseEditor
        txtFastX.Text = CStr(FastX)
        txtFastY.Text = CStr(FastY)
        txtFastZ.Text = CStr(FastZ)
        txtG00Hosei.Text = CStr(G00Hosei)
        txtG01Hosei.Text = CStr(G01Hosei)

        If English Then
            Me.Text = "Parameter"
            Label1.Text = "Text Editor:"
            Label2.Text = "X Rapid Rate:"
            Label3.Text = "Y Rapid Rate:"
            Label4.Text = "Z Rapid Rate:"
            Label5.Text = "Rapid Time Factor:"
            Label6.Text = "Cutting Time Factor:"
            btnCancel.Text = "CANCEL"
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtEditor.Text = "" Or txtFastX.Text = "" Or txtFastY.Text = "" Or txtFastZ.Text = "" Or _
            txtG00Hosei.Text = "" Or txtG01Hosei.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", , "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        Try
            ' All fields are converted before any shared value changes, so a bad number changes none.
            Dim fx As Integer = CInt(txtFastX.Text)
            Dim fy As Integer = CInt(txtFastY.Text)
            Dim fz As Integer = CInt(txtFastZ.Text)
            Dim h0 As Double = CDbl(txtG00Hosei.Text)
            Dim h1 As Double = CDbl(txtG01Hosei.Text)
            UseEditor = txtEditor.Text
            FastX = fx
            FastY = fy
            FastZ = fz
            G00Hosei = h0
            G01Hosei = h1
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
