' Main menu form that starts the program, opens each tool window and keeps a small set of shared
' settings. On load it takes a named mutex to refuse a second running copy, then reads
' Language.ini and Parameter.ini from the startup folder into shared variables and sets every
' caption through Hyoji. Most tool buttons pass a user-right check and a per-tool "already open"
' flag before showing a new window. On closing, the same six parameters are written back in the
' order they were read, unless this copy was refused at start.
Imports System.IO


Public Class FormMain
    ''' <summary>
    ''' Named mutex "RMentori" that marks one running copy; it is created in FormMain_Load and
    ''' closed in FormMain_FormClosing on both of its paths.
    ''' </summary>
    Dim objMutex As System.Threading.Mutex
    ' True in a copy refused at start, which leaves the settings to the running copy.
    Dim Refused As Boolean

    Private Sub btnEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnd.Click

        ' Closing this form first runs FormMain_FormClosing, which saves Parameter.ini;
        ' Application.Exit then ends the application, including any tool windows still open.
        Me.Close()
        Application.Exit()

    End Sub

    ''' <summary>
    ''' Each tool button follows the same order: make the form, return without showing it if the
    ''' right check fails, and refuse a second window while that tool's flag is True.
    ''' </summary>
    Private Sub btnRadius_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRadius.Click
        '-------------------------------------------------
        'ラジアス作成
        '-------------------------------------------------
        Dim dlg As New FormRadius

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If RadiusFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If

    End Sub

    Private Sub btnBall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBall.Click
        '-------------------------------------------------
        'ボール
        '-------------------------------------------------
        Dim dlg As New FormBall

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If BallFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If

    End Sub

    Private Sub btnInsideR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsideR.Click
        '-------------------------------------------------
        'Ｕ字溝
        '-------------------------------------------------
        Dim dlg As New FormInsideR

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If UslotFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If
    End Sub

    Private Sub btnInside_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInside.Click
        '-------------------------------------------------
        '内側R
        '-------------------------------------------------
        Dim dlg As New FormInside

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If InRadiusFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If

    End Sub

    Private Sub btnInsideB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsideB.Click
        '-------------------------------------------------
        '内側Ｒボール
        '-------------------------------------------------
        Dim dlg As New FormInsideB

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If InBallFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If

    End Sub

    Private Sub btnInside2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInside2.Click
        '-------------------------------------------------
        '両内側R
        '-------------------------------------------------
        Dim dlg As New FormInside2

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If In2RadiusFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If

    End Sub

    Private Sub btnInside2B_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInside2B.Click
        '-------------------------------------------------
        '両内側ボール
        '-------------------------------------------------
        Dim dlg As New FormInside2B

        If UserRightCheck.UserCheckRight = False Then Exit Sub

        If In2BallFlag = True Then
            MsgBox("既に起動しています。")
        Else
            dlg.Show()

        End If

    End Sub

    ''' <summary>
    ''' Unlike the other tool buttons, this one has no open flag, so each click that passes the
    ''' right check opens another FormAngle window.
    ''' </summary>
    Private Sub btnCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCalc.Click
        Dim dlg As New FormAngle

        If UserRightCheck.UserCheckRight = False Then Exit Sub
        dlg.Show()
    End Sub


    Private Sub FormMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim fp As StreamWriter

        ' A refused copy left FormMain_Load before reading Parameter.ini, so writing here would
        ' replace the running copy's file with values this copy never loaded.
        If Refused Then
            objMutex.Close()
            Exit Sub
        End If

        'パラメータの書込み
        fp = New StreamWriter(Curdr & "\Parameter.ini")
        ' Six lines in a fixed order (editor, X, Y, Z, G00 correction, G01 correction) that must
        ' match the read order in FormMain_Load. This StreamWriter constructor replaces any
        ' existing file.
        fp.WriteLine(UseEditor)
        fp.WriteLine(FastX)
        fp.WriteLine(FastY)
        fp.WriteLine(FastZ)
        fp.WriteLine(G00Hosei)
        fp.WriteLine(G01Hosei)
        fp.Close()

        objMutex.Close()
    End Sub

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim fp As StreamReader = Nothing
        Dim L1, L2 As String


        ' WaitOne with a zero timeout returns at once. It is False when another process already
        ' holds the mutex, so only the first copy to start gets past this check.
        objMutex = New System.Threading.Mutex(False, "RMentori")
        If objMutex.WaitOne(0, False) = False Then

            ' Language.ini has not been read yet at this point, so this message uses whatever
            ' value English holds before loading.
            If English = True Then
                '英語表示
                MessageBox.Show("Already Program has started!")
            Else
                '日本語表示
                MessageBox.Show("すでにアプリケーションが起動しています。")
            End If
            ' Refused must be set before Close, because Close runs FormMain_FormClosing, which
            ' checks it.
            Refused = True
            Me.Close()
            Exit Sub

        End If


        ' All tool flags start cleared, so each tool window can be opened once after start.
        RadiusFlag = False
        BallFlag = False
        UslotFlag = False
        InRadiusFlag = False
        In2RadiusFlag = False
        InBallFlag = False
        In2BallFlag = False

        Try
            'カレントをアプリケーションフォルダーに設定
            Curdr = Application.StartupPath

            '言語指定ファイルの読込
            If File.Exists(Curdr & "\Language.ini") = True Then

                ' The first line selects English only when it is exactly "ENGLISH". The second
                ' line hides the language button only when it is exactly "OFF". For example, a
                ' file holding just "ENGLISH" has no second line, so L2 is Nothing, the button
                ' stays visible and it reads "Japanese". If the file is missing, English,
                ' LangButton and the button's visibility keep their earlier values.
                fp = New StreamReader(Curdr & "\Language.ini")
                L1 = ""
                L2 = ""

                L1 = fp.ReadLine
                L2 = fp.ReadLine
                fp.Close()

                If L1 = "ENGLISH" Then
                    English = True
                Else
                    English = False
                End If

                If L2 = "OFF" Then
                    LangButton = False
                Else
                    LangButton = True
                End If

                If LangButton = True Then
                    btnEnglish.Visible = True
                    If English = True Then
                        btnEnglish.Text = "Japanese"
                    Else
                        btnEnglish.Text = "English"
                    End If
                Else
                    btnEnglish.Visible = False
                End If

            End If

            'パラメータファイルの読込
            If File.Exists(Curdr & "\Parameter.ini") = True Then

                ' If the file ends early, ReadLine returns Nothing, which CInt and CDbl turn into
                ' 0. Text that is not numeric throws and goes to the Catch. CInt rounds halves to
                ' even, so "12.5" becomes 12.
                fp = New StreamReader(Curdr & "\Parameter.ini")

                UseEditor = fp.ReadLine
                FastX = CInt(fp.ReadLine)
                FastY = CInt(fp.ReadLine)
                FastZ = CInt(fp.ReadLine)
                G00Hosei = CDbl(fp.ReadLine)
                G01Hosei = CDbl(fp.ReadLine)
                fp.Close()
            End If

            ' Hyoji runs only when both files load without error. After a failure, the captions
            ' keep their designer text.
            Call Hyoji()

        Catch ex As Exception
            ' Closes the reader a failed conversion left open, so the close can write the file.
            If fp IsNot Nothing Then fp.Close()
            MsgBox(Curdr & "\Language.iniまたは、Parameter.iniファイルが読めません。" & vbCrLf & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Maintenance opens as a modal dialog and skips the user-right check.
    ''' </summary>
    Private Sub btnMainta_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainta.Click
        Dim metefrm As New UserFormMente

        metefrm.ShowDialog()

    End Sub

    ''' <summary>
    ''' This toggle only changes the session. FormMain_FormClosing writes Parameter.ini alone, so
    ''' the chosen language is not saved by this form.
    ''' </summary>
    Private Sub btnEnglish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnglish.Click

        If English = True Then
            English = False
            btnEnglish.Text = "English"
        Else
            English = True
            btnEnglish.Text = "Japanese"
        End If

        Call Hyoji()

    End Sub

    ''' <summary>
    ''' Sets every caption from English and swaps Panel2 and Panel4, so exactly one of the two
    ''' panels is shown for each language.
    ''' </summary>
    Private Sub Hyoji()

        If English = True Then
            Me.Text = "RADIAL CHAMFER"
            Label1.Text = "RADIAL CHAMFER"
            Label2.Text = "Outside R, Inside R"
            Label3.Text = "New Information"

            Panel2.Visible = False
            Panel4.Visible = True

            btnMainta.Text = "Maintenance"
            btnSet.Text = "Parameter"
            btnRadius.Text = "RADIUS"
            btnBall.Text = "BALL"
            btnInside.Text = "INSIDE R"
            btnInside2.Text = "BOTH IN R"
            btnInsideB.Text = "IN BALL"
            btnInside2B.Text = "BOTH BALL"
            btnCalc.Text = "R Calclate"
            btnInsideR.Text = "U SLOT"
            btnEnd.Text = "END"

        Else
            Me.Text = "Ｒ面取　ＮＣデータ作成"
            Label1.Text = "Ｒ面取"
            Label2.Text = "外側Ｒ、内側Ｒ、Ｕ溝"
            Label3.Text = " 　　　最新情報"

            Panel2.Visible = True
            Panel4.Visible = False

            btnMainta.Text = "メンテナンス"
            btnSet.Text = "設定"
            btnRadius.Text = "ラジアス"
            btnBall.Text = "ボール"
            btnInside.Text = "内側Ｒ面"
            btnInside2.Text = "両内側Ｒ"
            btnInsideB.Text = "内側Ｒボール"
            btnInside2B.Text = "両内側ボール"
            btnCalc.Text = "Ｒ計算"
            btnInsideR.Text = "Ｕ溝ボール"
            btnEnd.Text = "終了"

        End If

    End Sub

    ''' <summary>
    ''' Each click opens another non-modal FormWeb window.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        Dim dlg As New FormWeb

        dlg.Show()
    End Sub

    ''' <summary>
    ''' The settings dialog is modal and, like maintenance, has no user-right check.
    ''' </summary>
    Private Sub btnSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet.Click

        Dim dlg As New FormSet

        dlg.ShowDialog()
    End Sub
End Class
