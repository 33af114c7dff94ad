''' <summary>
''' Checks the form's R-chamfer inputs, turns them into two NC programs that cut a convex radius,
''' and lets the user plot, time or edit those programs. analysis parses and checks every text box
''' into shared variables and builds FilePath and FilePath2. Every button that works on the output
''' calls analysis first and stops if it returns False. btnExe_Click then writes the cutting program
''' to FilePath: it steps down in Z along a quarter arc of radius A and splits each level's X stock
''' into passes. It also writes a check program to FilePath2 that traces the same arc as a
''' staircase. FormRadius_Load and FormRadius_FormClosing read and write RMentori.ini in one fixed
''' line order, so the two lists must stay in step.
''' </summary>
Public Class FormRadius

    Private FilePath As String
    Private FilePath2 As String

    ''' <summary>
    ''' Returns True only when every check passes; the first failing check shows a bilingual message
    ''' and returns False without parsing the rest. Blank fields are caught first, but non-numeric
    ''' text makes CDbl or CInt throw, so each caller wraps the call in a Try. On success it also
    ''' fills the step angle values, both output paths and Kozai, so it must run before any code
    ''' that reads them.
    ''' </summary>
    Private Function analysis()
        ' All sixteen text boxes must be non-empty, including the folder and both file names, even
        ' for buttons that read only one of the files.
        If txtDia.Text = "" Or txtNokosi.Text = "" Or txtCornerR.Text = "" Or _
            txtCLen.Text = "" Or txtXNige.Text = "" Or txtZrapid.Text = "" Or _
            txtFeed.Text = "" Or txtSpeed.Text = "" Or _
            txtYstart.Text = "" Or txtYend.Text = "" Or _
            txtMiniHaba.Text = "" Or txtMaxHaba.Text = "" Or txtZkirikomi.Text = "" Or _
            txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", , "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        '工具カットデータ
        CutterD = CDbl(txtDia.Text)             '工具径
        If CutterD <= 0 Then
            If English Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' CutR2 later feeds kout = CutR2 + NokosiRyo and J = CutR2 - Corner in btnExe_Click.
        CutR2 = CutterD / 2                     '工具半径
        NokosiRyo = CDbl(txtNokosi.Text)        '残し量
        ' Zero stock is allowed; only a negative value is rejected.
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", , "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        Corner = CDbl(txtCornerR.Text)          'コーナーＲ
        If Corner <= 0 Then
            If English Then
                MsgBox("Corner R is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("コーナーＲが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        LengX = CDbl(txtCLen.Text)              'Ｒ面長さ
        If LengX <= 0 Then
            If English Then
                MsgBox("R Length is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("Ｒ面長さが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        RapidXplus = CDbl(txtXNige.Text)        '早送りＸ
        ' Zero passes this check; only a negative value is rejected.
        If RapidXplus < 0 Then
            If English Then
                MsgBox("X Distance from Material is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("Ｘ軸逃がし量が入っていないか、マイナス値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        RapidZ = CDbl(txtZrapid.Text)           '早送り高さ
        If RapidZ <= 0 Then
            If English Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' CInt rounds rather than truncates, so 0.4 becomes 0 and is rejected, while 12.6 becomes
        ' 13.
        Feed = CInt(txtFeed.Text)               '送り速度
        Speed = CInt(txtSpeed.Text)             '回転数
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", , "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        StartY = CDbl(txtYstart.Text)           'Y軸開始座標
        EndY = CDbl(txtYend.Text)               'Y軸終了座標
        Xkirikomi = CDbl(txtMiniHaba.Text)      '標準切削幅
        XMaxkiri = CDbl(txtMaxHaba.Text)        '最大切削幅
        ' Requires 0 < Xkirikomi < XMaxkiri; the standard width sets the number of passes per
        ' level and the maximum only caps the resulting share. StartY and EndY are read without
        ' any range check.
        If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
            If English Then
                MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", , "Error!")
            Else
                MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        Zkirikomi = CDbl(txtZkirikomi.Text)     'Z切込量
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Z Down Value is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' way 1 cuts every pass in one direction and returns to StartY before the next; way 2
        ' zigzags between EndY and StartY at depth.
        If RdoBtn1way.Checked = True Then
            way = 1
        Else
            way = 2
        End If

        ' G92 = 1 makes both programs start with G92, declaring the current position as X0 Y0 Z
        ' RapidZ; 0 moves there with G00 instead.
        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If
        ' Rhosei = 1 appends eight extra single passes near the top of the arc to the cutting
        ' program.
        If RdoBtnRY.Checked = True Then
            Rhosei = 1
        Else
            Rhosei = 0
        End If

        ' Splits the quarter circle into nx equal steps near Zkirikomi / LengX radians: Zkirikomi
        ' 1 and LengX 10 give 0.1, nx = CInt(15.708) = 16, and AngR becomes pi/32, about 0.0982.
        AngR = Zkirikomi / LengX
        pai = Math.PI
        nx = CInt(pai / (2 * AngR))
        AngR = pai / (2 * nx)
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)

        ' Both paths are rebuilt from the current text on every call, so edits to the folder or
        ' names take effect on the next button press.
        FilePath = txtDir.Text & "\" & txtFile.Text
        FilePath2 = txtDir.Text & "\" & txtFile2.Text

        Kozai = New Box(-LengX - 20, StartY, 0, EndY)

        analysis = True
    End Function

    ''' <summary>
    ''' Writes both programs in sequence; any parse, path or write exception falls to the Catch at
    ''' the end and is shown as its message text.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        ' A is the arc radius, T the current height on it, B = T / A, I = sqrt(1 - B*B), L and M
        ' the X and Z for that height, O the X stock at that level, R the width per pass and U the
        ' corner radius plus stock.
        Dim A, B, I, J, K, L, M, O, P, Q, R, T, U As Double
        Dim wX, kout As Double
        Dim kx As Integer
        Dim kz As Integer
        Dim mm As Integer
        Dim mz As Integer
        Dim j0 As Integer
        Dim Ranum(8) As Double

        Dim writer As System.IO.StreamWriter
        Try
            '入力項目がエラーの場合中断する
            If Not analysis() Then Exit Sub

            ' One prompt covers both files: if either exists, OK overwrites both and Cancel stops
            ' before anything is opened.
            If (System.IO.File.Exists(FilePath)) Or System.IO.File.Exists(FilePath2) Then
                If English Then
                    If (MessageBox.Show("File Name is already exist." & "  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel) Then
                        Exit Sub
                    End If
                Else
                    If (MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel)) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If

            '開始
            writer = New IO.StreamWriter(FilePath)
            ' kout is the X edge the width passes start from; each level's O is measured from it
            ' to that level's L.
            kout = CutR2 + NokosiRyo
            'Ｒに挿入量を残してある。
            'Ｒ面長さもＸｍｏｖｅと同じだけ追加している。
            U = Corner + NokosiRyo
            ' A = LengX + Corner + NokosiRyo is the arc radius, so LengX 10, Corner 5 and stock 0
            ' give A = 15.
            A = LengX + U
            'Ｚの切り込み回数
            kz = CInt(A / Zkirikomi)
            ' With CInt's rounding this yields the ceiling of A / Zkirikomi: A 12 with Zkirikomi 5
            ' gives CInt(2.4) = 2 and remainder 2, so kz = 3. A 13 gives CInt(2.6) = 3 and a
            ' negative remainder, so kz stays 3.
            If A - kz * Zkirikomi > 0 Then
                kz = kz + 1
            End If
            ' J offsets every arc X value L; Q adds the X clearance to kout for the rapid
            ' approach.
            J = CutR2 - Corner
            T = A
            Q = kout + RapidXplus

            ' The header lists the inputs as parenthesised NC comments, then sets spindle speed S
            ' and feed F and starts the spindle with M03.
            writer.WriteLine("%")
            writer.WriteLine("(R CHAMFER RADIUS)")
            writer.WriteLine("(R CHAMFER LENGTH " & Format(LengX, "0.00") & ")")
            writer.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R)")
            writer.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & ")")
            writer.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                writer.WriteLine("G90G92X0Y0" & "Z" & Format(RapidZ, "0.000"))
            Else
                writer.WriteLine("G90G00" & "Z" & Format(RapidZ, "0.000"))
                writer.WriteLine("G00X0Y0")
            End If
            writer.WriteLine("S" & Format(Speed, "0"))
            writer.WriteLine("F" & Format(Feed, "0"))
            writer.WriteLine("M03")

            '荒削り
            '１回り手前まで
            For j0 = 1 To kz - 1
                ' Only kz - 1 levels are roughed: T starts at A and drops one Zkirikomi per level,
                ' so the top at T = A is not cut here and the last level sits at T = A - (kz - 1)
                ' * Zkirikomi.
                T = T - Zkirikomi
                B = T / A
                I = Math.Sqrt(1 - B * B)
                ' Worked example with A 15, Corner 5, LengX 10, CutterD 10 and stock 0 (J 0, kout
                ' 5, kz 3): level 1 has T 10, B 0.667, I 0.745, L = 11.18 - 10 = 1.18 and M = 10 -
                ' 15 = -5. Level 2 has T 5, L 4.14 and M -10.
                L = A * I + J - LengX
                M = A * B - Corner - LengX
                ' In the example, level 1 leaves 5 - 1.18 = 3.82 of X stock.
                O = kout - L

                '１番上のＺ位置及びＹ開始位置に移動
                writer.WriteLine("G00" & "X" & Format(Q, "0.000") & "Y" & Format(StartY, "0.000"))
                ' Rapid to 10 above the level, then feed the last 10 down to M.
                writer.WriteLine("G00" & "Z" & Format(M + 10, "0.000"))
                '１番上のＺ位置に移動
                writer.WriteLine("G01" & "Z" & Format(M, "0.000"))

                '１番上のＺ位置で切り込み
                mm = Fix(O / Xkirikomi)
                ' mm is the pass count: Fix truncates O / Xkirikomi, and a zero count is raised to
                ' 1. If the equal share R then exceeds XMaxkiri, one more pass is added. O 3.82
                ' with widths 1.5 and 1.7 gives mm 2 and R 1.91, which is above 1.7, so mm becomes
                ' 3 and R 1.273.
                If mm = 0 Then
                    mm = 1
                End If
                R = O / mm
                If R > XMaxkiri Then
                    mm = mm + 1
                    R = O / mm
                End If
                mz = 1
                ' The first pass takes one share R off, so the tool starts at kout - R.
                wX = kout - R

                kx = 1
                ' Passes step inward by R until wX falls below L; the 0.01 slack keeps the last
                ' pass, meant to land on L, from being dropped by rounding. With O 7 and R 2.333
                ' the passes sit at kout - 2.333, kout - 4.667 and kout - 7.
                Do While wX + 0.01 >= L
                    If way = 1 Then
                        ' The first one-way pass needs no repositioning because the tool is
                        ' already at StartY and depth M. Later passes rapid back to StartY, rise
                        ' to M + 10 and feed down again before moving X.
                        If kx = 1 Then
                            writer.WriteLine("G01" & "X" & Format(wX, "0.000"))
                        Else
                            writer.WriteLine("G00" & "Y" & Format(StartY, "0.000"))
                            writer.WriteLine("G00Z" & Format(M + 10, "0.000"))
                            writer.WriteLine("G01Z" & Format(M, "0.000"))
                            writer.WriteLine("G01" & "X" & Format(wX, "0.000"))
                        End If
                        writer.WriteLine("G01Y" & Format(EndY, "0.000"))
                        writer.WriteLine("G00" & "Z" & Format(RapidZ, "0.000"))
                    Else
                        ' In zigzag mode the tool stays at depth, and mz flips sign so the passes
                        ' alternate toward EndY and back toward StartY.
                        writer.WriteLine("G01" & "X" & Format(wX, "0.000"))
                        If mz > 0 Then
                            writer.WriteLine("Y" & Format(EndY, "0.000"))
                        Else
                            writer.WriteLine("Y" & Format(StartY, "0.000"))
                        End If
                        mz = mz * -1
                    End If
                    'カットエンドチェック
                    If mm = 1 Then Exit Do
                    kx = kx + 1
                    wX = wX - R
                Loop
                ' Zigzag levels lift to RapidZ once after their last pass; one-way passes already
                ' lifted after each cut.
                If way = 2 Then writer.WriteLine("G00" & "Z" & Format(RapidZ, "0.000"))
            Next

            ' The revision heights lie 0.1 to 3.5 Zkirikomi below A, between the top of the arc
            ' and the first roughing levels, where L changes fastest with height.
            If Rhosei = 1 Then
                writer.WriteLine("( ----------------- R REVISION ----------------- )")
                Ranum(1) = A - 0.1 * Zkirikomi
                Ranum(2) = A - 0.2 * Zkirikomi
                Ranum(3) = A - 0.3 * Zkirikomi
                Ranum(4) = A - 0.5 * Zkirikomi
                Ranum(5) = A - 0.75 * Zkirikomi
                Ranum(6) = A - 1.5 * Zkirikomi
                Ranum(7) = A - 2.5 * Zkirikomi
                Ranum(8) = A - 3.5 * Zkirikomi
                j0 = 1
                Do
                    ' Each revision height gets one pass straight at X = L, approached from L + 10
                    ' and M + 10, with no width splitting.
                    T = Ranum(j0)
                    B = T / A
                    I = Math.Sqrt(1 - B * B)
                    L = A * I + J - LengX
                    M = A * B - Corner - LengX

                    '１番上のＺ位置及びＹ開始位置に移動
                    writer.WriteLine("G00" & "X" & Format(L + 10, "0.000") & "Y" & Format(StartY, "0.000"))
                    writer.WriteLine("G00" & "Z" & Format(M + 10, "0.000"))
                    '１番上のＺ位置に移動
                    writer.WriteLine("G01" & "Z" & Format(M, "0.000"))
                    writer.WriteLine("G01" & "X" & Format(L, "0.000"))
                    writer.WriteLine("G01Y" & Format(EndY, "0.000"))

                    writer.WriteLine("G00" & "Z" & Format(RapidZ, "0.000"))
                    j0 = j0 + 1
                Loop While j0 <= 8
            End If

            ' The program returns to X0 Y0, stops the spindle with M05 and ends with M02. The
            ' writer is closed before the check file is opened.
            writer.WriteLine("G00X0Y0")
            writer.WriteLine("M05")
            writer.WriteLine("M02")
            writer.WriteLine("%")
            writer.Close()

            'チェックファイルの作成
            writer = New IO.StreamWriter(FilePath2)
            ' The check program repeats the same header and start block, so both files set up the
            ' machine identically.
            writer.WriteLine("%")
            writer.WriteLine("(CHECK R CHAMFER RADIUS)")
            writer.WriteLine("(R CHAMFER LENGTH " & Format(LengX, "0.00") & ")")
            writer.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R)")
            writer.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & ")")
            writer.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                writer.WriteLine("G90G92X0Y0" & "Z" & Format(RapidZ, "0.000"))
            Else
                writer.WriteLine("G90G00" & "Z" & Format(RapidZ, "0.000"))
                writer.WriteLine("G00X0Y0")
            End If
            writer.WriteLine("S" & Format(Speed, "0"))
            writer.WriteLine("F" & Format(Feed, "0"))
            writer.WriteLine("M03")

            '一番下に来るようにして開始位置のＺ値とＹ位置を求める
            T = A
            B = T / A
            I = Math.Sqrt(1 - B * B)
            L = A * I + J - LengX
            M = A * B - Corner - LengX
            O = kout - L

            ' P works out to NokosiRyo - (kz - 1) * Zkirikomi, the Z of the deepest roughing
            ' level: -10 in the example, matching level 2's M.
            K = (A - (kz - 1) * Zkirikomi) / A
            P = A * K - Corner - LengX

            '１番上のＺ位置及びＹ開始位置に移動
            writer.WriteLine("G00" & "X" & Format(Q, "0.000") & "Y" & Format(StartY, "0.000"))
            writer.WriteLine("G00" & "Z" & Format(M + 10, "0.000"))
            '１番上のＺ位置に移動
            writer.WriteLine("G01" & "Z" & Format(M, "0.000"))
            '面取り下まで
            writer.WriteLine("G01" & "Z" & Format(P, "0.000"))
            ' After the tool feeds from the top down to P, M01 gives an optional stop and M03
            ' restarts the spindle before the rapid back up to M.
            writer.WriteLine("M01")
            writer.WriteLine("M03")
            writer.WriteLine("G00" & "Z" & Format(M, "0.000"))

            '１番上のＺ位置で切り込み
            mm = Fix(O / Xkirikomi)
            ' The top level is cut with the same width split and pass loop as the roughing levels,
            ' with O measured to the arc's top X.
            If mm = 0 Then
                mm = 1
            End If
            R = O / mm
            If R > XMaxkiri Then
                mm = mm + 1
                R = O / mm
            End If
            mz = 1
            wX = kout - R
            kx = 1
            Do While wX + 0.01 >= L
                If way = 1 Then
                    If kx = 1 Then
                        writer.WriteLine("G01" & "X" & Format(wX, "0.000"))
                    Else
                        writer.WriteLine("G00" & "Y" & Format(StartY, "0.000"))
                        writer.WriteLine("G00Z" & Format(M + 10, "0.000"))
                        writer.WriteLine("G01Z" & Format(M, "0.000"))
                        writer.WriteLine("G01" & "X" & Format(wX, "0.000"))
                    End If
                    writer.WriteLine("G01Y" & Format(EndY, "0.000"))
                    writer.WriteLine("G00" & "Z" & Format(RapidZ, "0.000"))
                Else
                    writer.WriteLine("G01" & "X" & Format(wX, "0.000"))
                    If mz > 0 Then
                        writer.WriteLine("Y" & Format(EndY, "0.000"))
                    Else
                        writer.WriteLine("Y" & Format(StartY, "0.000"))
                    End If
                    mz = mz * -1
                End If
                'カットエンドチェック
                If mm = 1 Then Exit Do
                kx = kx + 1
                wX = wX - R
            Loop
            If way = 2 Then
                writer.WriteLine("G00" & "Z" & Format(RapidZ, "0.000"))
            End If
            '１番上のＺ位置及びＹ開始位置に移動
            writer.WriteLine("G00" & "X" & Format(L, "0.000") & "Y" & Format(StartY, "0.000"))

            ' Traces the arc as a staircase: for each roughing level, X feeds to that level's L
            ' first and then Z to its M, ending at the deepest level.
            For j0 = 1 To kz - 1
                T = T - Zkirikomi

                B = T / A
                I = Math.Sqrt(1 - B * B)
                L = A * I + J - LengX
                M = A * B - Corner - LengX
                '切り込み部分  X軸
                writer.WriteLine("G01" & "X" & Format(L, "0.000"))
                '切り込み部分  Z軸
                writer.WriteLine("G01" & "Z" & Format(M, "0.000"))
            Next

            ' A second optional stop and spindle restart come before the retract, home move and
            ' program end.
            writer.WriteLine("M01")
            writer.WriteLine("M03")
            writer.WriteLine("G00" & "Z" & Format(RapidZ, "0.000"))
            writer.WriteLine("G00X0Y0")
            writer.WriteLine("M05")
            writer.WriteLine("M02")
            writer.WriteLine("%")
            writer.Close()

            If English Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Opens the folder dialog at the current folder text and replaces that text only on OK.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If (FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing runs FormRadius_FormClosing, so the settings are saved on this path too.
        Me.Close()
    End Sub

    Private Sub FormRadius_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Clears RadiusFlag, which FormRadius_Load set, and saves every field to RMentori.ini in
        ' Curdr.
        RadiusFlag = False
        '設定ファイルを書く
        Try
            ' The line order here must match the ReadLine order in FormRadius_Load exactly:
            ' sixteen text fields, then the G92, way and Rhosei choices.
            Dim writer As New System.IO.StreamWriter(Curdr & "\RMentori.ini")
            writer.WriteLine(txtDia.Text)
            writer.WriteLine(txtCornerR.Text)
            writer.WriteLine(txtFeed.Text)
            writer.WriteLine(txtSpeed.Text)
            writer.WriteLine(txtZkirikomi.Text)
            writer.WriteLine(txtMiniHaba.Text)
            writer.WriteLine(txtMaxHaba.Text)
            writer.WriteLine(txtNokosi.Text)
            writer.WriteLine(txtXNige.Text)
            writer.WriteLine(txtZrapid.Text)
            writer.WriteLine(txtCLen.Text)
            writer.WriteLine(txtYstart.Text)
            writer.WriteLine(txtYend.Text)
            writer.WriteLine(txtDir.Text)
            writer.WriteLine(txtFile.Text)
            writer.WriteLine(txtFile2.Text)
            ' The choices are stored with the same codes analysis assigns: 1 or 0 for G92, 1 or 2
            ' for way, 1 or 0 for Rhosei.
            If RdoBtnYes.Checked = True Then
                writer.WriteLine("1")
            Else
                writer.WriteLine("0")
            End If
            If RdoBtn1way.Checked = True Then
                writer.WriteLine("1")
            Else
                writer.WriteLine("2")
            End If
            If RdoBtnRY.Checked = True Then
                writer.WriteLine("1")
            Else
                writer.WriteLine("0")
            End If      'R補正
            writer.Close()

        Catch ex As Exception
            If English Then
                MsgBox(Curdr & "RMentori.ini file is can't Write." & vbCrLf & ex.Message, , "Error!")
            Else
                MsgBox(Curdr & "RMentori.iniファイルが書き込めません。" & vbCrLf & ex.Message, , "エラー！")
            End If
        End Try
    End Sub

    Private Sub FormRadius_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Curdr is set before the ini path is built, and FormRadius_FormClosing reuses it.
        Curdr = System.Windows.Forms.Application.StartupPath
        RadiusFlag = True
        Try
            ' Without the file, the designer defaults stay in the boxes.
            If (System.IO.File.Exists(Curdr & "\RMentori.ini")) Then
                '設定ファイルを読む
                Dim reader As New System.IO.StreamReader(Curdr & "\RMentori.ini")
                txtDia.Text = reader.ReadLine()
                txtCornerR.Text = reader.ReadLine()
                txtFeed.Text = reader.ReadLine()
                txtSpeed.Text = reader.ReadLine()
                txtZkirikomi.Text = reader.ReadLine()
                txtMiniHaba.Text = reader.ReadLine()
                txtMaxHaba.Text = reader.ReadLine()
                txtNokosi.Text = reader.ReadLine()
                txtXNige.Text = reader.ReadLine()
                txtZrapid.Text = reader.ReadLine()
                txtCLen.Text = reader.ReadLine()
                txtYstart.Text = reader.ReadLine()
                txtYend.Text = reader.ReadLine()
                txtDir.Text = reader.ReadLine()
                txtFile.Text = reader.ReadLine()
                txtFile2.Text = reader.ReadLine()
                ' Any value other than 1 selects No for G92 and Rhosei, and 2way for way.
                G92 = CInt(reader.ReadLine())
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = CInt(reader.ReadLine())
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If
                Rhosei = CInt(reader.ReadLine())
                If Rhosei = 1 Then
                    RdoBtnRY.Checked = True
                Else
                    RdoBtnRN.Checked = True
                End If      'R補正
                reader.Close()
            End If

            ' Controls are relabelled only when English is set. Because this sits inside the same
            ' Try, a failure while reading the settings also skips the relabelling.
            If English Then
                Me.Text = "R CHAMFER  RADIUS TOOL"
                Label1.Text = "R CHAMFER"
                Label3.Text = "RADIUS TOOL"
                Label2.Text = "A. Diameter:"
                Label4.Text = "B. Corner R"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "D. Z Down Value:"
                Label11.Text = "E. Std. Cutting Width:"
                Label13.Text = "F. Limit Cutting Width:"
                Label31.Text = "G. Remainder:"
                Label24.Text = "H. Distance X:"
                Label15.Text = "Y Axis Start Point is Free."
                Label19.Text = "I. Rapid Move Height"
                Label20.Text = "J. R Chamfer Length"
                Label27.Text = "K. Y Start Point"
                Label18.Text = "L. Y End Point"
                Label34.Text = "R revision"
                RdoBtnRY.Text = "Yes"
                RdoBtnRN.Text = "No"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                RdoBtn1way.Text = "1way"
                RdoBtn2way.Text = "2way"
                Label36.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"
                btnEditC.Text = "EDIT"
                btnEdit.Text = "EDIT"
                BtnTimeA.Text = "TIME"
                btnSelect.Text = "SELECT"
                BtnDispCheck.Text = "NC CHECK"
                BtnDisp.Text = "NC DISPLAY"
                btnExe.Text = "START"
                btnCancel.Text = "CANCEL"
            End If

        Catch ex As Exception
            If English Then
                MsgBox(Curdr & "\RMentori.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr & "\RMentori.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If
        End Try


    End Sub

    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        ' analysis here only validates the boxes and rebuilds FilePath; the program is not
        ' regenerated, so the plot shows whatever was last written.
        Dim fg As New FormGraphMentori
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not (System.IO.File.Exists(FilePath)) Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
        Else
            ' A return of 1 from ncplot2 counts as an error and the graph is not shown; any other
            ' value opens FormGraphMentori modally.
            If ncplot2(FilePath) = 1 Then
                If English Then
                    MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
                Else
                    MessageBox.Show("エラーがあるので描画できません。", "確認")
                End If
            Else
                fg.ShowDialog()
            End If
        End If
    End Sub

    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        ' Works like BtnDisp_Click but plots the check program at FilePath2.
        Dim fg As New FormGraphMentori
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not (System.IO.File.Exists(FilePath2)) Then
            If English Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
        Else
            If ncplot2(FilePath2) = 1 Then
                If English Then
                    MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
                Else
                    MessageBox.Show("エラーがあるので描画できません。", "確認")
                End If
            Else
                fg.ShowDialog()
            End If
        End If
    End Sub
    Private Sub btnEditC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        ' The editor buttons skip analysis and need only the folder and one file name, so a file
        ' can be opened while other fields are blank.
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        ' The path is wrapped in Chr(34) quotes so a folder with spaces reaches UseEditor as one
        ' argument.
        Shell(UseEditor & " " & Chr(34) & FilePath2 & Chr(34) & " ", vbNormalFocus)
    End Sub
    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor & " " & Chr(34) & FilePath & Chr(34) & " ", vbNormalFocus)
    End Sub
    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim f As New FormNcTime
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not (System.IO.File.Exists(FilePath)) Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
        Else
            ' Pmd(3) is set to RapidZ before GetNcTime reads FilePath. A return of 1 counts as an
            ' error; otherwise FormNcTime is shown with the file name.
            Pmd(3) = RapidZ
            If GetNcTime(FilePath) = 1 Then
                If English Then
                    MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
                Else
                    MessageBox.Show("エラーがあるので実行できません。", "確認")
                End If
            Else
                f.LblFile.Text = txtFile.Text
                f.ShowDialog()
            End If
        End If
    End Sub
End Class
