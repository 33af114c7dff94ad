' Turns the values typed into this form into two NC programs for cutting a radius chamfer with a
' ball-end tool, and keeps the form's entries between sessions. analysis checks and converts each
' field into shared values (tool radius, step angle, pass count, file paths). The generate,
' drawing and timing buttons call it first, so they always work from the current field contents.
' btnExe_Click then writes the main program and a check program from those values. Load restores
' the fields from RMentoriB.ini in the executable's folder, and FormClosing writes them back in
' the same fixed order.
Option Explicit On

Imports System.IO
Public Class FormBall
    ''' <summary>
    ''' Set by analysis and btnEdit_Click by joining the folder and file-name fields; read by the
    ''' generate, drawing and time handlers.
    ''' </summary>
    Dim FilePath As String  ''//ＮＣファイル
    ''' <summary>
    ''' Check-program path, built the same way from the second file-name field by analysis and
    ''' btnEditC_Click.
    ''' </summary>
    Dim FilePath2 As String ''//チェックＮＣファイル

    ''//---------------------------------------------------------------------　ａｎａｌｙｚ
    ''//機能    ：ＮＣデータ作成　アナライズ
    ''//戻り値  ：True / False
    ''//---------------------------------------------------------------------
    Private Function analysis()

        ''//ファイル名・ディレクトリー　チェック
        If txtDia.Text = "" Or txtNokosi.Text = "" Or _
            txtCLen.Text = "" Or txtZrapid.Text = "" Or txtFeed.Text = "" Or txtSpeed.Text = "" Or _
            txtYstart.Text = "" Or txtYend.Text = "" Or _
            txtZkirikomi.Text = "" Or txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", , "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
            End If
            ' An empty field stops here, before any conversion. Text that is filled in but not a
            ' number still throws when it is converted below, and the caller's Catch reports it.
            analysis = False
            Exit Function
        End If
        ''//切削工具径
        CutterD = txtDia.Text
        ' The text converts to a number on assignment. The diameter must be positive because half
        ' of it shifts every Z and it widens the toolpath circle in btnExe_Click.
        If CutterD <= 0 Then
            If English Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' Subtracted from every arc Z in btnExe_Click, so each Z is given for the lowest point of
        ' the ball rather than its centre.
        CutR2 = CutterD / 2

        ''//残し量
        NokosiRyo = txtNokosi.Text
        ' Unlike the other sizes, zero is accepted here and leaves no stock. The value is added to
        ' the tool radius when the path circle is built.
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", , "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ''//長さＸ　入力ROM
        LengX = txtCLen.Text
        ' Must be positive because it is the divisor of the step angle below and the radius of the
        ' chamfer arc.
        If LengX <= 0 Then
            If English Then
                MsgBox("R Length is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("Ｒ面長さが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ''//早送りの高さ　入力ROM
        RapidZ = txtZrapid.Text
        ' Every retract goes to this Z, and with G92 it is also declared as the start height.
        If RapidZ <= 0 Then
            If English Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ''//送り速度
        Feed = txtFeed.Text
        ''//回転数
        Speed = txtSpeed.Text

        ' Both are later written rounded to whole numbers with format "0". A feed of 0.4 therefore
        ' passes this check but is printed as F0.
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", , "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ''//Y軸開始　終了座標
        StartY = txtYstart.Text
        ' The Y limits are not range-checked. EndY may lie below StartY, and equal values give
        ' zero-length Y cuts.
        EndY = txtYend.Text

        ''//Z切込み量　表面ピッチ
        Zkirikomi = txtZkirikomi.Text
        ' Must be positive because it is divided into the step angle; zero would make the pass
        ' count undefined.
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Interval of Surface is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("表面ピッチが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ''//Ｇ92コード
        If RdoBtnYes.Checked = True Then
            ' 1 selects the G92 header in both programs; 0 selects an absolute rapid to the start
            ' height.
            G92 = 1
        Else
            G92 = 0
        End If

        ''//1way / 2way
        If RdoBtn1way.Checked = True Then
            ' 1 makes each pass cut in one Y direction only; 2 cuts back and forth without
            ' retracting.
            way = 1
        Else
            way = 2
        End If

        ''//出力ファイル
        FilePath = txtDir.Text & "\" & txtFile.Text
        ' These paths only name the files. btnExe_Click creates them, while the drawing and time
        ' handlers only check that they exist.
        FilePath2 = txtDir.Text & "\" & txtFile2.Text

        ''//角度計算
        AngR = Zkirikomi / LengX   ''//Ｒ面とＺ軸角度
        ' The first angle, pitch divided by chamfer length, is the angle whose arc on a circle of
        ' radius LengX is one surface pitch long.
        pai = Math.PI
        ' Round to a whole number of passes over the quarter circle, then recompute the step so
        ' exactly nx steps make 90 degrees. For example, LengX 5 and pitch 0.5 give 0.1 rad,
        ' pi/0.2 = 15.71, so nx = 16 and the step becomes pi/32 = 0.0982 rad. CInt rounds halves
        ' to even. A pitch longer than the quarter circle still gets one pass.
        nx = CInt(pai / (2 * AngR))  ''//Ｒ面１周の横切込数
        If nx = 0 Then nx = 1
        AngR = pai / (2 * nx)

        ' Computed once here; btnExe_Click rotates a cosine/sine pair by this step on each pass
        ' instead of calling Sin and Cos per point.
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)

        ''//ノコシタイラ
        Kozai = New Box(-LengX - 20, StartY, 0, EndY)

        ' Reached only after every field has converted and passed its range check, so all the
        ' shared values above are set.
        analysis = True
    End Function

    ''//---------------------------------------------------------------------　ＮＣデータ作成
    ''//機能    ：ＮＣデータとチェックＮＣデータを書き込む
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub btnExe_Click(sender As Object, e As EventArgs) Handles btnExe.Click
        Try
            ' analysis also rebuilds FilePath and FilePath2, so the files written are the ones
            ' named in the fields now.
            If Not analysis() Then
                Exit Sub
            End If
            ''//ファイル上書き要求
            If File.Exists(FilePath) = True Or File.Exists(FilePath2) = True Then
                ' One prompt covers both files. If either exists and OK is chosen, both are
                ' recreated.
                If English = True Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If

            ' A StreamWriter given only a path replaces any existing file rather than appending to
            ' it.
            Dim outfile As New StreamWriter(FilePath)

            Dim RatioCos As Double
            Dim RatioSin As Double
            Dim NewCos As Double
            Dim NewSin As Double
            Dim z As Double
            Dim r As Double
            Dim j As Integer
            Dim k As Integer
            Dim cx As Double
            Dim x As Double

            ' These hold the cosine and sine of the current angle, starting at zero degrees.
            RatioCos = 1
            RatioSin = 0
            ' Example: ball diameter 6 with remainder 0.2 gives r = 3.2. With LengX 5, cx = 8.2 is
            ' the radius of the circle the ball centre follows, centred at X = -LengX, Z = -LengX.
            r = (CutterD / 2) + NokosiRyo
            cx = LengX + r
            ' The X of the zero-angle point, where the arc meets the flat face.
            x = -LengX
            ' The sign of j selects the Y end of the next two-way pass.
            j = 1

            outfile.WriteLine("%")
            outfile.WriteLine("(R CHAMFER BALL)")
            outfile.WriteLine("(R CHAMFER LENGTH " + Format(LengX, "0.00") + ")")
            outfile.WriteLine("(BALL " + Format(CutterD, "0.00") + " PAI " + Format(NokosiRyo, "0.00") + " REMAINDER)")
            outfile.WriteLine("(SURFACE INTERVAL " + Format(Zkirikomi, "0.00") + ")")
            outfile.WriteLine("(Y START " + Format(StartY, "0.00") + "  Y END " + Format(EndY, "0.00") + ")")
            ' With G92 the current position is declared as X0 Y0 at RapidZ. Otherwise the program
            ' moves absolutely to RapidZ and then to X0 Y0.
            If G92 = 1 Then
                outfile.WriteLine("G90G92X0Y0Z" + Format(RapidZ, "0.000"))
            Else
                outfile.WriteLine("G90G00Z" + Format(RapidZ, "0.000"))
                outfile.WriteLine("G00X0Y0")
            End If
            outfile.WriteLine("S" + Format(Speed, "0"))
            outfile.WriteLine("F" + Format(Feed, "0"))
            outfile.WriteLine("M03")     ''//主軸スタート
            ' Rapid to the zero-angle X at StartY while Z is still at RapidZ.
            outfile.WriteLine("G00X" + Format(x, "0.000") + "Y" + Format(StartY, "0.000"))
            For k = 1 To nx
                ' Angle addition: the new pair is the current angle plus AngR. Pass k therefore
                ' lies at k*AngR, and the last pass lies at 90 degrees; the zero angle itself is
                ' never cut in this loop.
                NewCos = RatioCos * CosG - RatioSin * SinG
                NewSin = RatioSin * CosG + RatioCos * SinG
                x = cx * NewSin - LengX
                ' Continuing the example at 90 degrees: x = 8.2*1 - 5 = 3.2 and z = 8.2*0 - 5 - 3
                ' = -8.
                z = cx * NewCos - LengX - CutR2
                ' One-way passes each position in X at RapidZ, feed down in Z, feed from StartY to
                ' EndY, then rapid up.
                If way = 1 Then
                    ''//一方向のみ
                    If k = 1 Then
                        ' The first pass feeds in X only because the tool already sits at StartY
                        ' from the rapid before the loop; later passes rapid back in both X and Y.
                        outfile.WriteLine("G01X" + Format(x, "0.000"))
                    Else
                        outfile.WriteLine("G00X" + Format(x, "0.000") + "Y" + Format(StartY, "0.000"))
                    End If
                    outfile.WriteLine("G01Z" + Format(z, "0.000"))
                    outfile.WriteLine("G01Y" + Format(EndY, "0.000"))
                    outfile.WriteLine("G00Z" + Format(RapidZ, "0.000"))
                Else
                    ''//往復
                    outfile.WriteLine("G01X" + Format(x, "0.000") + "Z" + Format(z, "0.000"))
                    If j > 0 Then
                        outfile.WriteLine("Y" + Format(EndY, "0.000"))
                    Else
                        outfile.WriteLine("Y" + Format(StartY, "0.000"))
                    End If
                    ' Flipping j makes odd passes end at EndY and even passes end at StartY.
                    j = j * -1
                End If

                ' The rotated pair becomes the base for the next pass.
                RatioCos = NewCos
                RatioSin = NewSin
            Next
            ' Only two-way mode is still down after the loop; every one-way pass has already
            ' retracted.
            If way = 2 Then
                outfile.WriteLine("G00Z" + Format(RapidZ, "0.000"))
            End If
            outfile.WriteLine("G00X0Y0")
            outfile.WriteLine("M05")     ''//主軸ストップ
            outfile.WriteLine("M02")     ''//プログラムエンド
            outfile.WriteLine("%")
            outfile.Close()

            '''''//チェック
            outfile = New StreamWriter(FilePath2)

            ' Rotation and x are reset for the check program. cx still holds LengX + r from the
            ' main program.
            RatioCos = 1
            RatioSin = 0
            x = -LengX
            outfile.WriteLine("%")
            outfile.WriteLine("(CHECK R CHAMFER BALL)")
            outfile.WriteLine("(R CHAMFER LENGTH " + Format(LengX, "0.00") + ")")
            outfile.WriteLine("(BALL " + Format(CutterD, "0.00") + " PAI " + Format(NokosiRyo, "0.00") + " REMAINDER)")
            outfile.WriteLine("(SURFACE INTERVAL " + Format(Zkirikomi, "0.00") + ")")
            outfile.WriteLine("(Y START " + Format(StartY, "0.00") + "  Y END " + Format(EndY, "0.00") + ")")
            If G92 = 1 Then
                outfile.WriteLine("G90G92X0Y0Z" + Format(RapidZ, "0.000"))
            Else
                outfile.WriteLine("G90G00Z" + Format(RapidZ, "0.000"))
                outfile.WriteLine("G00X0Y0")
            End If
            outfile.WriteLine("S" + Format(Speed, "0"))
            outfile.WriteLine("F" + Format(Feed, "0"))
            outfile.WriteLine("M03")     ''//主軸スタート
            outfile.WriteLine("G00X" + Format(x, "0.000") + "Y" + Format(StartY, "0.000"))
            ' At angle zero, z = cx - LengX - CutR2 = r - CutR2 = NokosiRyo, so this height is the
            ' start of the arc.
            outfile.WriteLine("G01Z" + Format(NokosiRyo, "0.000"))
            ' One cut along Y at that height, then a rapid back to StartY and a plunge again, so
            ' the arc trace starts at the zero-angle point.
            outfile.WriteLine("G01Y" + Format(EndY, "0.000"))
            outfile.WriteLine("G00Z" + Format(RapidZ, "0.000"))
            outfile.WriteLine("G00X" + Format(x, "0.000") + "Y" + Format(StartY, "0.000"))
            outfile.WriteLine("G01Z" + Format(NokosiRyo, "0.000"))
            ' Uses the same rotation as the main program, but only X and Z move, at StartY. This
            ' traces the radius profile once, with no Y travel.
            For k = 1 To nx
                NewCos = RatioCos * CosG - RatioSin * SinG
                NewSin = RatioSin * CosG + RatioCos * SinG
                x = cx * NewSin - LengX
                z = cx * NewCos - LengX - CutR2
                outfile.WriteLine("G01X" + Format(x, "0.000") + "Z" + Format(z, "0.000"))
                RatioCos = NewCos
                RatioSin = NewSin
            Next
            ' The pause comes with the tool still at the end of the arc, before it retracts.
            outfile.WriteLine("M01")     ''//一時停止
            outfile.WriteLine("M03")     ''//主軸スタート
            outfile.WriteLine("G00Z" + Format(RapidZ, "0.000"))
            outfile.WriteLine("G00X0Y0")
            outfile.WriteLine("M05")     ''//主軸ストップ
            outfile.WriteLine("M02")     ''//プログラムエンド
            outfile.WriteLine("%")

            outfile.Close()
            If English = True Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If
        Catch ex As Exception
            ' Conversion errors from analysis and file errors both land here; only the message
            ' text is shown.
            MsgBox(ex.Message)
        End Try

    End Sub

    ''//---------------------------------------------------------------------　フォルダーを選択する処理
    ''//機能    ：フォルダーを選択する処理
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub btnSelect_Click(sender As Object, e As EventArgs) Handles btnSelect.Click
        'フォルダを選択するダイアログを表示する
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        ' The dialog opens at the current folder field; Cancel leaves the field unchanged.
        If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then

            '選択されたフォルダを表示する
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''//---------------------------------------------------------------------　キャンセル
    ''//機能    ：フォームを閉じる
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Closing raises FormClosing, which saves the current fields.
        Me.Close()
    End Sub

    ''//---------------------------------------------------------------------　フォームが閉じられる時
    ''//機能    ：フォームが閉じられる時
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub FormBall_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Set in FormBall_Load and cleared here as the form closes.
        BallFlag = False
        ''//最後に使用した値を書き込む
        Try
            ' Fourteen entries in fixed order. FormBall_Load reads them back in exactly this
            ' order, so adding or moving a field means changing both.
            Dim outfile As New StreamWriter(Curdr & "\RMentoriB.ini")
            outfile.WriteLine(txtDia.Text)
            outfile.WriteLine(txtFeed.Text)
            outfile.WriteLine(txtSpeed.Text)
            outfile.WriteLine(txtZkirikomi.Text)
            outfile.WriteLine(txtNokosi.Text)
            outfile.WriteLine(txtZrapid.Text)
            outfile.WriteLine(txtCLen.Text)
            outfile.WriteLine(txtYstart.Text)
            outfile.WriteLine(txtYend.Text)
            outfile.WriteLine(txtDir.Text)
            outfile.WriteLine(txtFile.Text)
            outfile.WriteLine(txtFile2.Text)
            ' The radio choices are stored as 1/0 and 1/2, the same values analysis puts in G92
            ' and way.
            If RdoBtnYes.Checked Then
                outfile.WriteLine("1")
            Else
                outfile.WriteLine("0")
            End If
            If RdoBtn1way.Checked Then
                outfile.WriteLine("1")
            Else
                outfile.WriteLine("2")
            End If
            outfile.Close()
        Catch ex As Exception
            ' A write failure only shows a message; the form still closes and the entries are not
            ' saved.
            If English = True Then
                MsgBox(Curdr & "RMentoriB.ini file is can't Write." + vbCrLf + ex.Message, , "Error!")
            Else
                MsgBox(Curdr & "RMentoriB.iniファイルが書き込めません。" + vbCrLf + ex.Message, , "エラー！")
            End If
        End Try

    End Sub

    ''//---------------------------------------------------------------------　フォームが開かれる時
    ''//機能    ：フォームが開かれる時
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub FormBall_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Curdr must be set before any ini access; FormClosing and btnRead_Click build their paths
        ' from it as well.
        Curdr = System.Windows.Forms.Application.StartupPath    ''//カレントディレクトリーを取得
        BallFlag = True

        '''''I/Oファイル読み込み & 表示
        Try

            ' Without the file, the fields keep their designer defaults.
            If System.IO.File.Exists(Curdr & "\RMentoriB.ini") = True Then
                Dim infile As New StreamReader(Curdr & "\RMentoriB.ini")

                txtDia.Text = infile.ReadLine()
                txtFeed.Text = infile.ReadLine()
                txtSpeed.Text = infile.ReadLine()
                txtZkirikomi.Text = infile.ReadLine()
                txtNokosi.Text = infile.ReadLine()
                txtZrapid.Text = infile.ReadLine()
                txtCLen.Text = infile.ReadLine()
                txtYstart.Text = infile.ReadLine()
                txtYend.Text = infile.ReadLine()
                txtDir.Text = infile.ReadLine()
                txtFile.Text = infile.ReadLine()
                txtFile2.Text = infile.ReadLine()
                ' The last two entries convert to numbers. Any value other than 1 selects No or
                ' 2way.
                G92 = infile.ReadLine()
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = infile.ReadLine()
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If

                infile.Close()
            End If

            ''//英語表示
            If English Then
                Me.Text = "R CHAMFER  BALL TOOL"
                Label1.Text = "R CHAMFER"
                Label3.Text = "BALL TOOL"
                Label2.Text = "A. Diameter:"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "C. Z Down Value:"
                Label31.Text = "D. Remainder:"
                Label4.Text = "Y Axis Start Point is Free."
                Label19.Text = "I. Rapid Move Height"
                Label20.Text = "J. R Chamfer Length"
                Label27.Text = "K. Y Start Point"
                Label18.Text = "L. Y End Point"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                RdoBtn1way.Text = "1way"
                RdoBtn2way.Text = "2way"
                Label11.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"
                btnRead.Text = "READ DATA"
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
                MsgBox(Curdr + "\RMentoriB.ini can't read." + vbCrLf + ex.Message)
            Else
                MsgBox(Curdr + "\RMentoriB.iniファイルが読めません。" + vbCrLf + ex.Message)
            End If
        End Try

    End Sub

    ''//---------------------------------------------------------------------　ＮＣ表示
    ''//機能    ：ＮＣデータを描画する
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub BtnDisp_Click(sender As Object, e As EventArgs) Handles BtnDisp.Click
        ' The drawing form is created up front and simply dropped if any check fails.
        Dim form As New FormGraphMentori
        ''//-------------------------------------------------------アナライズ
        Try
            ' analysis runs to rebuild FilePath from the current fields; nothing is regenerated,
            ' so the drawing shows whatever file was last written under that name.
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ''//ファイル存在チェック
        If System.IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If

        ''//-------------------------------------------------------　ＮＣデータ表示
        If ncplot1(FilePath) = 1 Then
            ' A return of 1 from ncplot1 is treated as failure, and the drawing form is not shown.
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        '''////-------------------------------------------------------　描画用フォームの表示
        form.ShowDialog()
    End Sub

    ''//---------------------------------------------------------------------　チェック表示
    ''//機能    ：チェックＮＣデータを描画する
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub BtnDispCheck_Click(sender As Object, e As EventArgs) Handles BtnDispCheck.Click
        Dim form As New FormGraphMentori
        ''//-------------------------------------------------------アナライズ
        Try
            ' Same sequence as BtnDisp_Click, applied to the check file FilePath2.
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ''//ファイル存在チェック
        If System.IO.File.Exists(FilePath2) = False Then
            If English Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If

        ''//-------------------------------------------------------　ＮＣデータ表示
        If ncplot1(FilePath2) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If

        '''////-------------------------------------------------------　描画用フォームの表示
        form.ShowDialog()

    End Sub

    ''//---------------------------------------------------------------------　編集ボタン
    ''//機能    ：編集ボタン　処理
    ''//戻り値  ：なし
    ''//---------------------------------------------------------------------
    Private Sub btnEditC_Click(sender As Object, e As EventArgs) Handles btnEditC.Click
        ' The edit buttons skip analysis, so only the folder and the file name need to be filled
        ' in.
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        ' Chr(34) wraps the path in double quotes, so a folder or name with spaces reaches the
        ' UseEditor command as one argument.
        Shell(UseEditor + " " + Chr(34) + FilePath2 + Chr(34) + " ", AppWinStyle.NormalFocus)   ''プロセス実行
    End Sub

    ''//---------------------------------------------------------------------　編集ボタン
    ''//機能    ：編集ボタン　処理
    ''//戻り値  ：なし
    ''//---------------------------------------------------------------------
    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        ' Sets FilePath the same way analysis would, without checking the other fields.
        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor + " " + Chr(34) + FilePath + Chr(34) + " ", AppWinStyle.NormalFocus)   ''プロセス実行

    End Sub

    ''//---------------------------------------------------------------------　時間
    ''//機能    ：時間
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub BtnTimeA_Click(sender As Object, e As EventArgs) Handles BtnTimeA.Click
        Dim form As New FormNcTime
        Try
            ' analysis refreshes RapidZ and FilePath from the fields before the timing run.
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try

        ''//ファイル存在チェック
        If System.IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If

        ' Pmd(3) receives the rapid height before GetNcTime reads the file; a return of 1 counts
        ' as failure.
        Pmd(3) = RapidZ
        If GetNcTime(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If

        ' The timing form shows the bare file name, not the full path.
        form.LblFile.Text = txtFile.Text
        form.ShowDialog()
    End Sub

    ''//---------------------------------------------------------------------　データ読み込み
    ''//機能    ：データ読み込み
    ''//戻り値  ：なし
    ''//--------------------------------------------------------------------- 
    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        ' Reads RMentori.ini, not this form's RMentoriB.ini. Nine entries are skipped, and the
        ' next four become rapid height, chamfer length, Y start and Y end; a missing file changes
        ' nothing.
        If System.IO.File.Exists(Curdr & "\RMentori.ini") = True Then
            Dim i As Integer
            Dim infile As New StreamReader(Curdr & "\RMentori.ini")
            For i = 1 To 9
                infile.ReadLine()
            Next
            txtZrapid.Text = infile.ReadLine()
            txtCLen.Text = infile.ReadLine()
            txtYstart.Text = infile.ReadLine()
            txtYend.Text = infile.ReadLine()
            infile.Close()
        End If


    End Sub

End Class
