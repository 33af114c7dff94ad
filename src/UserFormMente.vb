Imports Microsoft.Win32

''' <summary>
''' Maintenance of the licence registration: shows whether this computer holds the licence, and
''' moves it out by writing a mark that CheckRegS1 and CheckRegS2 do not accept into both values.
''' </summary>
Public Class UserFormMente

    Private Sub UserFormMente_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If English Then
            Me.Text = "Maintenance"
            Label1.Text = "License Registration:"
            btnRemove.Text = "Move out of This Computer"
            btnClose.Text = "Close"
        End If
        ' The label is filled as the window opens, from what the registry holds.
        Call Hyoji()
    End Sub

    Private Sub Hyoji()
        Dim RegCode As Boolean, RegRight As Boolean, UseS1 As Boolean, UseS2 As Boolean

        CheckRegS1(RegCode, UseS1)
        CheckRegS2(RegRight, UseS2)
        ' The same reading as UserCheckRight: no key at all is not registered, a key without the
        ' accepted mark is moved out.
        If Not RegCode And Not RegRight Then
            LblState.Text = If(English, "Not registered.", "登録されていません。")
        ElseIf RegCode And Not UseS1 Or RegRight And Not UseS2 Then
            LblState.Text = If(English, "Moved out of this computer.", "このパソコンから外されています。")
        Else
            ' Example: RegCode and UseS1 are True and RegRight is False. The first test fails, and
            ' the second gives (True And False) Or (False And ...) = False, so this branch shows
            ' registered.
            LblState.Text = If(English, "Registered on this computer.", "このパソコンに登録されています。")
        End If
    End Sub

    Private Function SetMark(ByVal Root As RootKey, ByVal Parent As String, ByVal Name As String, ByVal Value As String, ByVal Mark As String) As Boolean
        Dim mSKey As RegistryKey

        ' The key is Root\Parent\Name, and the mark goes into its entry named by Value; each step
        ' returns False on Nothing before the next step would use it.
        mSKey = CreateSKey(GetKey(Root), Parent)
        If mSKey Is Nothing Then Return False
        mSKey = CreateSKey(mSKey, Name)
        If mSKey Is Nothing Then Return False
        Return SetRegistry(mSKey, Value, Mark)
    End Function

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Dim Des As New Simple3Des("PASSWORD_PLACEHOLDER")
        ' Simple3Des gives the same cipher text for the same key text and plaintext, so every
        ' click writes the same mark.
        Dim Mark As String = Des.EncryptData("RmenNo")

        If English Then
            If MessageBox.Show("Move the License out of This Computer?", "Confirmation", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        Else
            If MessageBox.Show("このパソコンからライセンスを外しますか？", "確認", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then Exit Sub
        End If

        ' And evaluates both calls, so the second store is written even when the first fails; the
        ' failure message shows whenever either write fails.
        If SetMark(RootKey.HKEY_CURRENT_USER, "Software", "Mnte", "Rmento", Mark) And _
            SetMark(RootKey.HKEY_LOCAL_MACHINE, "SOFTWARE", "BvupOD", "Snfoupsj", Mark) Then
            If English Then
                MsgBox("License is moved out of This Computer.")
            Else
                MsgBox("このパソコンからライセンスが外されました。")
            End If
        Else
            If English Then
                MsgBox("Can't write in Registory.")
            Else
                MsgBox("レジストリに書き込めません。")
            End If
        End If
        ' This runs after either outcome, so the label shows what the registry now holds, a
        ' partial write included.
        Call Hyoji()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
End Class
