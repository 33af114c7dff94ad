' Turns the form's tool and workpiece inputs into three NC programs for rounding an inside corner:
' a roughing program of straight passes along Y at stepped depths, a single full-depth base-plane
' pass, and a check program that traces the wall and arc outline. analysis parses and range-checks
' every field into shared variables and builds the three paths, so generating, plotting and time
' estimation all call it first. btnExe_Click writes the roughing file, then the base-plane file,
' then the check file. The base-plane file reuses N1 from the roughing code, so that order must
' hold. The inputs are saved to RMenInside.ini on close and read back in the same order on load.
Imports System.IO
Partial Public Class FormInside
    '================================================================================
    '内側Ｒ面取り加工NCデータ
    '================================================================================
    Dim FilePath, FilePath2, FilePath3 As String
#Region " analysis() _ チェック "
    '================================================================================
    '内容チェック
    '================================================================================
    Private Function analysis()
        '--------------------------------------------------------------------------------
        If txtZrapid.Text = "" Or txtXHaba.Text = "" Or txtDepth.Text = "" _
        Or txtRad.Text = "" Or txtYstart.Text = "" Or txtYend.Text = "" _
        Or txtDia.Text = "" Or txtCornerR.Text = "" _
        Or txtFeed.Text = "" Or txtSpeed.Text = "" Or txtMiniHaba.Text = "" Or txtNokosi.Text = "" _
        Or txtMaxHaba.Text = "" Or txtZkirikomi.Text = "" Or txtRmenPitch.Text = "" _
        Or txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" _
        Or txtFile3.Text = "" Then
            ' A single blank field stops the check before anything is parsed. The message is shown
            ' in the chosen language and False is returned, and each caller then stops without
            ' writing or displaying anything.
            If English Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' Non-numeric text makes CDbl throw. The Try blocks of btnExe_Click and of the display and
        ' time buttons catch it and show the message.
        CutterD = CDbl(txtDia.Text)      '工具径（実行）定数
        ' Each check below parses one field into a shared variable that the generator, the plots
        ' and the time estimate read. The first failing check shows its message and returns False.
        ' Variables that come after it keep their values from the previous run.
        If CutterD <= 0 Then
            If English Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' CutR2 is half the diameter, so a diameter of 10 gives 5. btnExe_Click adds the allowance
        ' to it for the first X position and subtracts Corner from it for Xhosei.
        CutR2 = CutterD / 2                     '工具Ｒ（実行）定数
        NokosiRyo = CDbl(txtNokosi.Text)         '残し量（実行）定数
        ' A zero allowance is accepted here, although most other checks reject zero. With zero,
        ' the roughing floor and the base-plane pass both sit at -Depth.
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        Corner = CDbl(txtCornerR.Text)           'コーナーＲ(実行)定数
        ' Corner is compared with CornerRad in btnExe_Click. That comparison decides whether an
        ' arc section is cut at all.
        If Corner <= 0 Then
            If English Then
                MsgBox("Corner R is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナーＲが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' CInt rounds a fractional feed or speed to a whole number, sending halves to the even
        ' neighbour, so 150.5 becomes 150. Both values are later written with the format "0".
        Feed = CInt(txtFeed.Text)                '送り速度(実行)定数
        Speed = CInt(txtSpeed.Text)              '回転数
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' Zkirikomi is the depth of one step in the straight wall section. It also sets how far
        ' the first X position stays off the corner (see N1 in btnExe_Click).
        Zkirikomi = CDbl(txtZkirikomi.Text)      'Z切り込み量(実行)定数
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        Xkirikomi = CDbl(txtMiniHaba.Text)
        XMaxkiri = CDbl(txtMaxHaba.Text)
        ' Keeping the standard width strictly below the limit is what the pass spacing relies on.
        ' xr = Fix(N2 / Xkirikomi) gives a spacing of at least the standard width. One extra pass
        ' then brings the spacing below the standard width, and so below the limit as well. For
        ' example, with N2 = 10, standard 3 and limit 3.2, xr = 3 gives a spacing of 3.333, which
        ' is over the limit, so xr becomes 4 and the spacing 2.5.
        If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
            If English Then
                MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' Rpitch is the vertical distance between arc levels in the roughing and check programs.
        ' It also sets the angular step below.
        Rpitch = CDbl(txtRmenPitch.Text)         'Ｒ面ピッチ(実行)定数
        If Rpitch <= 0 Then
            If English Then
                MsgBox("Divide Length of Corner circumference is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｒ面ピッチが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' RapidZ is written in the start block, after each one-way pass, after each two-way level
        ' and before the program ends.
        RapidZ = CDbl(txtZrapid.Text)            '早送り高さ(実行)定数
        If RapidZ <= 0 Then
            If English Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        XHaba = CDbl(txtXHaba.Text)              '幅(実行)定数
        If XHaba <= 0 Then
            If English Then
                MsgBox("Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        Depth = CDbl(txtDepth.Text)              '深さ(実行)定数
        If Depth <= 0 Then
            If English Then
                MsgBox("Cutting Depth of Material is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("切削深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        CornerRad = CDbl(txtRad.Text)            'コーナー半径(実行)定数
        ' A zero corner radius is accepted. Because Corner is always positive, Corner >= CornerRad
        ' then holds, and btnExe_Click cuts only the straight section with no arc.
        If CornerRad < 0 Then
            If English Then
                MsgBox("Corner Radius is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径にマイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' No order is required between StartY and EndY. Passes feed from the start toward the end,
        ' and two-way passes come back.
        StartY = CDbl(txtYstart.Text)            'Ｙ軸開始座標(実行)定数
        EndY = CDbl(txtYend.Text)                'Ｙ軸終了座標(実行)定数
        ' way 1 cuts every pass in the same direction and lifts the tool between passes. Any other
        ' choice stores 2, which steps over at depth and alternates the Y direction.
        If RdoBtn1way.Checked = True Then
            way = 1
        Else
            way = 2
        End If
        ' When the flag is 1, the programs start with G90G92, which sets the current position as
        ' X0 Y0 at RapidZ. When it is 0, they start with an absolute rapid to RapidZ and then to
        ' X0Y0.
        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If
        ' Acorner is the larger of the workpiece corner radius and the tool corner radius. The
        ' base-plane pass uses it as its last X position, and the lines below use it for the
        ' angular step.
        If CornerRad > Corner Then
            Acorner = CornerRad
        Else
            Acorner = Corner
        End If
        ' AngR is first the angle whose arc length is Rpitch on a circle of radius Acorner. nx
        ' rounds the number of such steps in a quarter turn to a whole count, and AngR is then
        ' recomputed so that nx steps fill the quarter turn exactly. For example, with Rpitch 0.5
        ' and Acorner 5, AngR is 0.1, pi / 0.2 is 15.71, nx is 16 and AngR becomes pi / 32, about
        ' 0.0982.
        AngR = Rpitch / Acorner
        pai = Math.PI
        nx = CInt(pai / (2 * AngR))
        AngR = pai / (2 * nx)            '１周角度の刻みは何対策
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)    'コーナーピース回転量の定数
        '--------------------------------------------------------------------------------
        FilePath = txtDir.Text & "\" & txtFile.Text
        ' Each path joins the folder and a file name with a backslash. The paths are rebuilt on
        ' every successful check, so a changed name or folder takes effect at the next generation
        ' or display.
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        FilePath3 = txtDir.Text & "\" & txtFile3.Text
        ' Kozai is replaced on every successful check with a Box built from -XHaba - 20, StartY, 0
        ' and EndY, so it follows the current width and Y range.
        Kozai = New Box(-XHaba - 20, StartY, 0, EndY)
        Return True
    End Function
#End Region
#Region " btnExe_Click(sender _ (2)加工データ "
    ''' <summary>
    ''' The three files are written one after another with one writer variable. Any exception from
    ''' parsing or writing lands in the Catch, which closes the writer that is open. Files closed
    ''' before that point stay as written.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim Y, Z, X, DD, X2, Xn, Zn, N1, N2, RR, Zu, R, Rcen, Xhosei As Double
        Dim i, k, xr, zr, Rkiri, j As Integer
        Dim zm(6) As Double
        Dim sw As StreamWriter = Nothing
        Try
            If Not analysis() Then Exit Sub                     '入力内容チェック

            ' If any one of the three files exists, one confirmation covers all of them. OK
            ' overwrites all three; Cancel leaves before any file is opened.
            If File.Exists(FilePath) Or File.Exists(FilePath2) Or File.Exists(FilePath3) Then
                If English Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If

            sw = New StreamWriter(FilePath)
            ' Y is used as an X coordinate: the tool radius plus the allowance, for example 5 +
            ' 0.2 = 5.2. DD is the tool corner radius grown by the allowance. Xhosei is the tool
            ' radius minus its corner radius, for example 5 - 1 = 4, and it shifts every arc X
            ' position.
            Y = CutR2 + NokosiRyo                                       'Ｙ軸開始位置
            DD = Corner + NokosiRyo
            Xhosei = CutR2 - Corner
            ' This split sets Zu, the depth where the straight section stops, which is also the Z
            ' of the arc top as -Zu. It also sets R, which is nonzero when an arc section follows.
            ' For example, Depth 10, CornerRad 5 and Corner 1 give Zu = 6 and R = 5. Depth 3 with
            ' the same radii gives CornerRad - Depth = 2, which is not below 1, so Zu = 0 and R =
            ' 4. Corner 2 with CornerRad 1 gives Zu = Depth - allowance and R = 0.
            If Depth >= CornerRad Or Corner >= CornerRad Then
                If Corner >= CornerRad Then
                    Zu = Depth - NokosiRyo
                    R = 0
                Else
                    Zu = Depth - CornerRad + Corner
                    R = CornerRad
                End If
            Else
                If CornerRad - Depth < Corner Then
                    Zu = Corner - (CornerRad - Depth)
                    R = CornerRad
                Else
                    Zu = 0
                    R = Depth + Corner
                End If
            End If

            ' Each program begins with % and comment lines that record its inputs, so the file
            ' shows the settings that produced it.
            sw.WriteLine("%")
            sw.WriteLine("(INNER R CHAMFER)")
            sw.WriteLine("(WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & Format(CornerRad, "0.00") & " R)")
            sw.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI  CORNER " & Format(Corner, "0.00") & " R)")

            sw.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & " R DOWN " & Format(Rpitch, "0.00") & ")")
            sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If
            ' Speed and feed are set once and stay in effect. M03 starts the spindle before any
            ' cutting move.
            sw.WriteLine("S" & Format(Speed, "0"))                              '回転数
            sw.WriteLine("F" & Format(Feed, "0"))                               '送り速度
            sw.WriteLine("M03")

            '-------------------------------◇　垂直方向の下なめ加工
            If Zu > 0 Then
                sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                ' Xn is the horizontal gap between the DD circle and its vertical tangent at
                ' Zkirikomi above the circle's lowest point. For example, DD = 1.2 and Zkirikomi =
                ' 2 give Zn = -0.8, a root of 0.894 and Xn = 0.306. When Zkirikomi is more than 2
                ' * DD, Math.Max keeps the root at zero and Xn = DD. N1 is the first X position
                ' and X is the last.
                Zn = DD - Zkirikomi
                Xn = DD - Math.Sqrt(Math.Max(DD * DD - Zn * Zn, 0))
                N1 = Y - Xn
                X = Y - XHaba
                N2 = N1 - X
                ' The first level is one Z step below the allowance height. It is clamped to RR =
                ' -Zu so that a shallow straight section never goes below its own bottom.
                Z = NokosiRyo - Zkirikomi
                RR = -Zu
                If Z < RR Then Z = RR
                ' Worked spacing: with Y = 5.2 and XHaba = 20, X is -14.8. With N1 = 4.894, N2 is
                ' 19.694. A standard width of 3 gives xr = 6 passes spaced 3.282 apart.
                xr = Fix(N2 / Xkirikomi)                          'ｘ軸間隔内の回数
                If xr = 0 Then xr = 1
                X2 = N2 / xr
                If X2 > XMaxkiri Then
                    xr = xr + 1
                    X2 = N2 / xr
                End If
                ' Rkiri turns positive once the level RR has been cut. After that, the next step
                ' always goes below RR and ends the section.
                Rkiri = -1
Rouha2:
                j = 1
                k = 1
                ' Passes run at N1 - X2, N1 - 2 * X2, and so on down to X, so xr passes in all. N1
                ' itself is never cut. The 0.01 margin keeps the last pass at X when rounding
                ' leaves Xn slightly below it.
                Xn = N1 - X2
                Do While Xn + 0.01 >= X
                    ' A one-way pass rapids over the start of Y, rapids to 10 above the level,
                    ' feeds down, feeds along to EndY and rapids back up to RapidZ.
                    If way = 1 Then  '1way
                        '方向転換の処理で,素通りがYstartの部分の意味があるのか
                        sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G01Z" & Format(Z, "0.000"))
                        sw.WriteLine("G01Y" & Format(EndY, "0.000"))

                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else  '２way
                        ' In two-way mode only the first pass of a level rapids and plunges. Later
                        ' passes step over in X at depth, and j flips the Y target each time, so
                        ' the passes zigzag between EndY and StartY.
                        If k = 1 Then
                            sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G01Z" & Format(Z, "0.000"))
                        Else
                            sw.WriteLine("G01X" & Format(Xn, "0.000"))
                        End If    '１個づつ、開始Ｙの上にＸ.S.Yを・・・

                        If j > 0 Then
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If

                        j = j * -1
                    End If
                    ' With xr = 1 the one pass lands exactly on X. The exit stops there even when
                    ' N2 is under 0.01, where the margin alone would allow another pass.
                    If xr = 1 Then Exit Do
                    k = k + 1
                    Xn = Xn - X2
                Loop
                ' Two-way mode lifts the tool once, after the whole level.
                If way = 2 Then
                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                End If

                ' Worked levels, with allowance 0.2, step 2 and Zu 6 (so RR = -6): the levels are
                ' -1.8, -3.8 and -5.8. -5.8 is only 0.2 above RR, so the next level is -6 itself
                ' and Rkiri is set. The following step goes to -8, which is below RR, and the
                ' section ends.
                If Rkiri > 0 Or Z - RR > Zkirikomi Then
                    Z = Z - Zkirikomi
                Else
                    Z = RR
                    Rkiri = 1
                End If
                If Z >= RR Then GoTo Rouha2
            End If
            '--------------------------------------------------------------------------------
            If R > 0 Then
                sw.WriteLine("( ----------------- R CUT ------------------ )")
                ' N1 is recomputed as in the straight section, with Rpitch in place of the Z step,
                ' because here the first level lies one pitch down the arc.
                Zn = DD - Rpitch
                Xn = DD - Math.Sqrt(Math.Max(DD * DD - Zn * Zn, 0))
                N1 = Y - Xn
                ' Rcen is the radius of the arc followed by the centre of the tool corner: the
                ' workpiece corner radius minus DD, for example 5 - 1.2 = 3.8.
                Rcen = CornerRad - DD
                ' Fix, plus one when a remainder is left, rounds the level count up. For example,
                ' Rcen 3.8 and Rpitch 0.5 give Fix 7 with 0.3 left, so zr = 8 and the loop cuts 7
                ' levels. When Zu = 0, RR starts at Depth + DD - CornerRad; at that value the Z
                ' formula gives exactly NokosiRyo, so the first level cut lies one pitch below the
                ' top.
                If Zu = 0 Then
                    zr = Fix((Depth - NokosiRyo) / Rpitch)
                    RR = Depth + DD - CornerRad
                    If Depth - NokosiRyo - zr * Rpitch > 0 Then
                        zr = zr + 1
                    End If
                Else
                    zr = Fix(Rcen / Rpitch)
                    RR = 0
                    If Rcen - zr * Rpitch > 0 Then
                        zr = zr + 1
                    End If
                End If

                ' RR is the signed vertical distance from the arc centre, and it grows more
                ' negative. Zn is its sine and Xn its cosine. At RR = 0, X works out to Y - XHaba
                ' and Z to -Zu, which is exactly where the straight section ended. Each deeper
                ' level moves X toward the wall.
                For i = 1 To zr - 1
                    RR = RR - Rpitch
                    Zn = RR / Rcen
                    Xn = Math.Sqrt(1 - Zn * Zn)
                    X = CornerRad - XHaba - Rcen * Xn + Xhosei
                    Z = CornerRad - Depth + Rcen * Zn - Corner
                    '#################################################################
                    '#################################################################
                    N2 = N1 - X
                    ' Each arc level is cleared across X from N1 to the arc's X at that level,
                    ' with the same spacing rule and pass loop as the straight section.
                    xr = Fix(N2 / Xkirikomi)                          'ｘ軸間隔内の回数
                    If xr = 0 Then xr = 1
                    X2 = N2 / xr
                    If X2 > XMaxkiri Then
                        xr = xr + 1
                        X2 = N2 / xr
                    End If
                    j = 1
                    k = 1
                    Xn = N1 - X2
                    Do While Xn + 0.01 >= X
                        If way = 1 Then  '1way
                            sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G01Z" & Format(Z, "0.000"))
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))

                            sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                        Else  '２way
                            If k = 1 Then
                                sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                                sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                                sw.WriteLine("G01Z" & Format(Z, "0.000"))
                            Else
                                sw.WriteLine("G01X" & Format(Xn, "0.000"))
                            End If
                            '１個づつ、開始Ｙの上にＸ.S.Yを・・・

                            If j > 0 Then
                                sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                            Else
                                sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                            End If

                            j = j * -1
                        End If
                        If xr = 1 Then Exit Do
                        k = k + 1
                        Xn = Xn - X2
                    Loop
                    If way = 2 Then
                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    End If

                Next

                ' This is the arc's lowest point, where Zn = -1. Rcen * Xn drops out and Rcen * Zn
                ' is -Rcen, so Z reduces to -Depth + NokosiRyo, the floor plus the allowance.
                X = CornerRad - XHaba + Xhosei
                Z = -Depth + NokosiRyo
                '#################################################################
                '#################################################################
                N2 = N1 - X
                xr = Fix(N2 / Xkirikomi)                          'ｘ軸間隔内の回数
                If xr = 0 Then xr = 1
                X2 = N2 / xr
                If X2 > XMaxkiri Then
                    xr = xr + 1
                    X2 = N2 / xr
                End If
                j = 1
                k = 1
                Xn = N1 - X2
                Do While Xn + 0.01 >= X
                    If way = 1 Then  '1way
                        sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G01Z" & Format(Z, "0.000"))
                        sw.WriteLine("G01Y" & Format(EndY, "0.000"))

                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else  '２way
                        If k = 1 Then
                            sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G01Z" & Format(Z, "0.000"))
                        Else
                            sw.WriteLine("G01X" & Format(Xn, "0.000"))
                        End If
                        '１個づつ、開始Ｙの上にＸ.S.Yを・・・

                        If j > 0 Then
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If

                        j = j * -1
                    End If
                    If xr = 1 Then Exit Do
                    k = k + 1
                    Xn = Xn - X2
                Loop
                If way = 2 Then
                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                End If
                '--------------------------------------------------------------------------------
                sw.WriteLine("( ----------------- R REVISION ----------------- )")
                ' Extra single passes near the bottom of the arc, at 0.1, 0.2, 0.3, 0.5, 0.75 and
                ' 1.5 pitches above its lowest point. Equal vertical steps give the widest
                ' horizontal gaps there, because Xn = Sqrt(1 - Zn*Zn) changes fastest as Zn nears
                ' -1. Each pass is cut one way whatever the way setting is. A level above the top
                ' of a short arc is not on it, and the passes stop there.
                zm(1) = Rpitch * 0.1 - Rcen
                zm(2) = Rpitch * 0.2 - Rcen
                zm(3) = Rpitch * 0.3 - Rcen
                zm(4) = Rpitch * 0.5 - Rcen
                zm(5) = Rpitch * 0.75 - Rcen
                zm(6) = Rpitch * 1.5 - Rcen
                For i = 1 To 6
                    RR = zm(i)                                      '半径算出用Ｒ方向距離
                    If RR > 0 Then Exit For
                    Zn = RR / Rcen                                      '本直線の角度について(sinθ)
                    Xn = Math.Sqrt(1 - Zn * Zn)                         'cosθ
                    X = CornerRad - XHaba - Rcen * Xn + Xhosei     'Ｘ軸加工位置
                    Z = CornerRad - Depth + Rcen * Zn - Corner            'Ｚ軸加工位置
                    sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                    sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                    sw.WriteLine("G01Z" & Format(Z, "0.000"))
                    sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Next i
            End If
            '--------------------------------------------------------------------------------
            sw.WriteLine("G00X0Y0")
            sw.WriteLine("M05")
            sw.WriteLine("M02")
            sw.WriteLine("%")
            sw.Close()

            ' The base-plane header leaves out the allowance and step line that the other two
            ' programs carry.
            sw = New StreamWriter(FilePath3)
            sw.WriteLine("%")
            sw.WriteLine("(INNER R CHAMFER --- BASE PLANE FINISH)")
            sw.WriteLine("(WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & Format(CornerRad, "0.00") & " R)")
            sw.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI  CORNER " & Format(Corner, "0.00") & " R)")

            sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If
            sw.WriteLine("S" & Format(Speed, "0"))                              '回転数
            sw.WriteLine("F" & Format(Feed, "0"))                               '送り速度
            sw.WriteLine("M03")


            ' N1 is not recomputed here. It holds the value from the last section of the main
            ' program, so this file must be written after the main one. A tool corner larger than
            ' the workpiece corner keeps its own corner off the wall.
            X = Acorner - XHaba + Xhosei
            ' Z is -Depth with no allowance, unlike the roughing floor at -Depth + NokosiRyo. Only
            ' this one level is cut, from N1 to X.
            Z = -Depth
            '#################################################################
            '#################################################################
            N2 = N1 - X
            xr = Fix(N2 / Xkirikomi)                          'ｘ軸間隔内の回数
            If xr = 0 Then xr = 1
            X2 = N2 / xr
            If X2 > XMaxkiri Then
                xr = xr + 1
                X2 = N2 / xr
            End If
            j = 1
            k = 1
            Xn = N1 - X2
            Do While Xn + 0.01 >= X
                If way = 1 Then  '1way
                    sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                    sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                    sw.WriteLine("G01Z" & Format(Z, "0.000"))
                    sw.WriteLine("G01Y" & Format(EndY, "0.000"))

                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Else  '２way
                    If k = 1 Then
                        sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G01Z" & Format(Z, "0.000"))
                    Else
                        sw.WriteLine("G01X" & Format(Xn, "0.000"))
                    End If
                    '１個づつ、開始Ｙの上にＸ.S.Yを・・・

                    If j > 0 Then
                        sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                    Else
                        sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                    End If

                    j = j * -1
                End If
                If xr = 1 Then Exit Do
                k = k + 1
                Xn = Xn - X2
            Loop
            If way = 2 Then
                sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            End If

            sw.WriteLine("G00X0Y0")
            sw.WriteLine("M05")
            sw.WriteLine("M02")
            sw.WriteLine("%")
            sw.Close()

            ' The check program has the same header as the roughing one. Instead of cutting
            ' stepped levels, it traces the top, the wall and the arc so that a plot shows the
            ' outline.
            sw = New StreamWriter(FilePath2)
            sw.WriteLine("%")
            sw.WriteLine("(CHECK INNER R CHAMFER)")
            sw.WriteLine("(WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & Format(CornerRad, "0.00") & " R)")
            sw.WriteLine("(RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R)")

            sw.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & " R DOWN " & Format(Rpitch, "0.00") & ")")
            sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If
            sw.WriteLine("S" & Format(Speed, "0"))                              '回転数
            sw.WriteLine("F" & Format(Feed, "0"))                               '送り速度
            sw.WriteLine("M03")

            '-------------------------------◇　垂直方向の下なめ加工
            If Zu > 0 Then
                sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                Zn = DD - Zkirikomi
                Xn = DD - Math.Sqrt(Math.Max(DD * DD - Zn * Zn, 0))
                N1 = Y - Xn
                X = Y - XHaba
                N2 = N1 - X
                ' Here the passes run at Z = NokosiRyo, the allowance above the top surface, and
                ' use the same X positions as the first roughing level.
                Z = NokosiRyo
                RR = -Zu
                xr = Fix(N2 / Xkirikomi)                          'ｘ軸間隔内の回数
                If xr = 0 Then xr = 1
                X2 = N2 / xr
                If X2 > XMaxkiri Then
                    xr = xr + 1
                    X2 = N2 / xr
                End If
                j = 1
                k = 1
                Xn = N1 - X2
                Do While Xn + 0.01 >= X
                    If way = 1 Then  '1way
                        sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                        sw.WriteLine("G01Z" & Format(Z, "0.000"))
                        sw.WriteLine("G01Y" & Format(EndY, "0.000"))

                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else  '２way
                        If k = 1 Then
                            sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G01Z" & Format(Z, "0.000"))
                        Else
                            sw.WriteLine("G01X" & Format(Xn, "0.000"))
                        End If

                        If j > 0 Then
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If

                        j = j * -1
                    End If
                    If xr = 1 Then Exit Do
                    k = k + 1
                    Xn = Xn - X2
                Loop
                If way = 2 Then
                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                End If

                ' After the top passes, the tool is placed at the wall X and fed down to the
                ' allowance height. The wall is then traced from there.
                sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                sw.WriteLine("G01Z" & Format(Z, "0.000"))
                '----------------------------------------------Ｚの荒取り加工()==================================================================================
                Z = NokosiRyo - Zkirikomi
                If Z < RR Then Z = RR
                Rkiri = -1

Rouha1_2:
                sw.WriteLine("G01Z" & Format(Z, "0.000"))
                If Rkiri > 0 Or Z - RR > Zkirikomi Then
                    Z = Z - Zkirikomi
                Else
                    Z = RR
                    Rkiri = 1
                End If
                If Z >= RR Then GoTo Rouha1_2
            End If
            '==================================================================================-
            If R > 0 Then
                sw.WriteLine("( ----------------- R CUT ------------------ )")
                Zn = DD - Rpitch
                Xn = DD - Math.Sqrt(Math.Max(DD * DD - Zn * Zn, 0))
                N1 = Y - Xn
                Rcen = CornerRad - DD
                If Zu = 0 Then
                    zr = Fix((Depth - NokosiRyo) / Rpitch)
                    RR = Depth + DD - CornerRad
                    If Depth - NokosiRyo - zr * Rpitch > 0 Then
                        zr = zr + 1
                    End If
                Else
                    zr = Fix(Rcen / Rpitch)
                    RR = 0
                    If Rcen - zr * Rpitch > 0 Then
                        zr = zr + 1
                    End If
                End If


                ' When there is no straight section, the top passes are made at the arc's first
                ' level, where Z equals NokosiRyo. The tool is then placed at that arc start point
                ' for the trace that follows.
                If Zu <= 0 Then
                    Zn = RR / Rcen
                    Xn = Math.Sqrt(1 - Zn * Zn)
                    X = CornerRad - XHaba - Rcen * Xn + Xhosei
                    Z = CornerRad - Depth + Rcen * Zn - Corner            'コーナー半径の中心
                    '############################################################
                    '############################################################
                    N2 = N1 - X
                    xr = Fix(N2 / Xkirikomi)                          'ｘ軸間隔内の回数
                    If xr = 0 Then xr = 1
                    X2 = N2 / xr
                    If X2 > XMaxkiri Then
                        xr = xr + 1
                        X2 = N2 / xr
                    End If
                    j = 1
                    k = 1
                    Xn = N1 - X2
                    Do While Xn + 0.01 >= X
                        If way = 1 Then  '1way
                            sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                            sw.WriteLine("G01Z" & Format(Z, "0.000"))
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))

                            sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                        Else  '２way
                            If k = 1 Then
                                sw.WriteLine("G00X" & Format(Xn, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                                sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                                sw.WriteLine("G01Z" & Format(Z, "0.000"))
                            Else
                                sw.WriteLine("G01X" & Format(Xn, "0.000"))
                            End If
                            '１個づつ、開始Ｙの上にＸ.S.Yを・・・

                            If j > 0 Then
                                sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                            Else
                                sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                            End If

                            j = j * -1
                        End If
                        If xr = 1 Then Exit Do
                        k = k + 1
                        Xn = Xn - X2
                    Loop
                    If way = 2 Then
                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    End If
                    sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))  '早送り深さ１０上
                    sw.WriteLine("G00Z" & Format(Z + 10, "0.000"))  '早送り深さ１０上
                    sw.WriteLine("G01Z" & Format(Z, "0.000"))
                End If


                ' The arc is traced as straight G01 moves in X and Z, one for each pitch level.
                ' Its top point is not written again because the tool already sits there, either
                ' at the foot of the wall or at the start point placed above.
                For i = 1 To zr - 1
                    RR = RR - Rpitch                                  'コーナー半径の中心から本直線にピッタンコの場所のＲ方向距離(-)
                    '-------------------------------------------------------------------------------------------------------------
                    Zn = RR / Rcen
                    Xn = Math.Sqrt(1 - Zn * Zn)
                    X = CornerRad - XHaba - Rcen * Xn + Xhosei
                    Z = CornerRad - Depth + Rcen * Zn - Corner        'コーナー半径の中心
                    sw.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z, "0.000"))
                Next

                ' The last move goes to the arc's lowest point at -Depth + NokosiRyo, the same end
                ' point as the roughing program.
                X = CornerRad - XHaba + Xhosei

                Z = -Depth + NokosiRyo
                sw.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z, "0.000"))
            End If
            ' M01 is an optional stop. M03 is written again before the retract, home move and
            ' program end.
            sw.WriteLine("M01")
            sw.WriteLine("M03")
            sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            sw.WriteLine("G00X0Y0")                             '測定用一応移動
            sw.WriteLine("M05")
            sw.WriteLine("M02")
            sw.WriteLine("%")
            sw.Close()

            If English Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If

        Catch ex As Exception
            ' The writer open at the failure is closed so the file is released. The message from
            ' the exception is shown, whether it came from parsing or from writing.
            If sw IsNot Nothing Then sw.Close()
            MsgBox(ex.Message)
        End Try

    End Sub
#End Region
#Region " btnSelect_Click _(1)ディレクトリ選択 "
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The folder browser opens at the folder currently typed. The text changes only when the
        ' user confirms with OK.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
#End Region
#Region " btnCancel_Click (2)キャンセル "
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region
#Region " _FormClosing()keyの保存 "
    Private Sub FormInside_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' InRadiusFlag is cleared on close and set again in FormInside_Load.
        InRadiusFlag = False
        '------------------------------------------------------------------------------------------------------------------------
        Try
            Dim sw As StreamWriter
            ' Twenty-one lines are written in a fixed order: nineteen fields, then the G92 choice
            ' as 1 or 0, then the way choice as 1 or 2. FormInside_Load reads them back by
            ' position, so both lists must change together.
            sw = New StreamWriter(Curdr & "\RMenInside.ini")
            sw.WriteLine(txtDia.Text)       '工具径（実行）定数
            sw.WriteLine(txtCornerR.Text)   'コーナーＲ（実行）定数
            sw.WriteLine(txtFeed.Text)      '送り速度（実行）定数
            sw.WriteLine(txtSpeed.Text)     '回転数
            sw.WriteLine(txtZkirikomi.Text) 'Z切り込み量（実行）定数
            sw.WriteLine(txtMiniHaba.Text)         '標準切削幅（実行）定数
            sw.WriteLine(txtMaxHaba.Text)         '最大切削幅（実行）定数
            sw.WriteLine(txtRmenPitch.Text)         'Ｒ面ピッチ（実行）定数
            sw.WriteLine(txtNokosi.Text)         '残し量（実行）定数
            sw.WriteLine(txtZrapid.Text)    '早送り高さ（実行）定数
            sw.WriteLine(txtXHaba.Text)     '幅（実行）定数
            sw.WriteLine(txtDepth.Text)     '深さ（実行）定数
            sw.WriteLine(txtRad.Text)       'コーナー半径（実行）定数
            sw.WriteLine(txtYstart.Text)    'Ｙ軸開始座標（実行）定数
            sw.WriteLine(txtYend.Text)      'Ｙ軸終了座標（実行）定数
            sw.WriteLine(txtDir.Text)       '書き込みフォルダー
            sw.WriteLine(txtFile.Text)      'ファイル名
            sw.WriteLine(txtFile2.Text)      'チェックファイル名
            sw.WriteLine(txtFile3.Text)      '底面仕上名
            If RdoBtnYes.Checked = True Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("0")
            End If
            If RdoBtn1way.Checked = True Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("2")
            End If
            sw.Close()
        Catch ex As Exception
            ' A write failure is only reported. The close is not cancelled, so the form still
            ' closes.
            If English Then
                MsgBox(Curdr & "RMenInside.ini file is can't Write." & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox(Curdr & "RMenInside.iniファイルが書き込めません。" & vbCrLf & ex.Message, MsgBoxStyle.OkOnly, "エラー！")
            End If
        End Try
    End Sub
#End Region
#Region " FormInside_Load() Keyファイル "
    Private Sub FormInside_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '------------------------------------------------------------------------------------------------------------------------
        Curdr = Application.StartupPath
        InRadiusFlag = True
        '------------------------------------------------------------------------------------------------------------------------
        Try

            '------------------------------------------------------------------------------------------------------------------------
            If File.Exists(Curdr & "\RMenInside.ini") Then
                ' Lines are read in the order the close handler writes them. A failure at any
                ' point jumps to the Catch, which also skips the English relabelling below.
                Dim sr As StreamReader = New StreamReader(Curdr & "\RMenInside.ini")

                txtDia.Text = sr.ReadLine()       '工具径（実行）定数
                txtCornerR.Text = sr.ReadLine()   'コーナーＲ（実行）定数
                txtFeed.Text = sr.ReadLine()      '送り速度（実行）定数
                txtSpeed.Text = sr.ReadLine()     '回転数
                txtZkirikomi.Text = sr.ReadLine() 'Z切り込み量（実行）定数
                txtMiniHaba.Text = sr.ReadLine()         '標準切削幅（実行）定数
                txtMaxHaba.Text = sr.ReadLine()         '最大切削幅（実行）定数
                txtRmenPitch.Text = sr.ReadLine()         'Ｒ面ピッチ（実行）定数
                txtNokosi.Text = sr.ReadLine()         '残し量（実行）定数
                txtZrapid.Text = sr.ReadLine()    '早送り高さ（実行）定数
                txtXHaba.Text = sr.ReadLine()     '幅（実行）定数
                txtDepth.Text = sr.ReadLine()     '深さ（実行）定数
                txtRad.Text = sr.ReadLine()       'コーナー半径（実行）定数
                txtYstart.Text = sr.ReadLine()    'Ｙ軸開始座標（実行）定数
                txtYend.Text = sr.ReadLine()      'Ｙ軸終了座標（実行）定数
                txtDir.Text = sr.ReadLine()       '書き込みフォルダー
                txtFile.Text = sr.ReadLine()      'ファイル名
                txtFile2.Text = sr.ReadLine()      'チェックファイル名
                txtFile3.Text = sr.ReadLine()      '底面仕上名
                ' Any value other than 1 selects No here, and any way other than 1 selects 2way.
                G92 = CInt(sr.ReadLine())              'G92有無
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = CInt(sr.ReadLine())              '1way or 2way
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If
                sr.Close()
            End If

            ' In English mode the designer's captions are replaced. Otherwise they stay as
            ' designed.
            If English Then
                Me.Text = "INSIDE R CHAMFER  RADIUS TOOL"
                Label1.Text = "INSIDE R"
                Label3.Text = "RADIUS"
                Label2.Text = "A. Diameter:"
                Label4.Text = "B. Corner R"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "D1. Z Down Value1:"
                Label24.Text = "D2. Z Down Value2:"
                Label11.Text = "E. Std. Cutting Width:"
                Label13.Text = "F. Limit Cutting Width:"
                Label38.Text = "G. Remainder:"
                Label15.Text = "Y Axis Start Point is Free."
                Label19.Text = "I. Rapid Move Height"
                Label30.Text = "J. Width"
                Label34.Text = "K. Depth(+Value)"
                Label20.Text = "L. Inside R Chamfer"
                Label27.Text = "M. Y Start Point"
                Label18.Text = "N. Y End Point"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                RdoBtn1way.Text = "1way"
                RdoBtn2way.Text = "2way"

                Label37.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"
                Label33.Text = "Base Plane:"
                btnEditC.Text = "EDIT"
                btnEdit.Text = "EDIT"
                btnEditS.Text = "EDIT"
                BtnTimeA.Text = "TIME"
                btnSelect.Text = "SELECT"
                BtnDispCheck.Text = "NC CHECK"
                BtnDisp.Text = "NC DISPLAY"
                btnDispS.Text = "BASE DISP"
                btnExe.Text = "START"
                btnCancel.Text = "CANCEL"
            End If

        Catch ex As Exception
            If English Then
                MsgBox(Curdr & "\RMenInside.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr & "\RMenInside.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If
        End Try

    End Sub
#End Region
#Region " BtnDisp_Click () "
    ''' <summary>
    ''' analysis runs inside Try because CDbl throws on non-numeric text. It also rebuilds FilePath,
    ''' so the file shown is the one named by the current fields. The file is not regenerated here
    ''' and must already exist.
    ''' </summary>
    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        Dim dlg As New FormGraphMenInside
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' A result of 1 from ncplot2 stops with an error message. Any other result opens the plot
        ' dialog modally.
        If ncplot2(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        dlg.ShowDialog()
    End Sub
#End Region
#Region " BtnDispCheck_Click ()事前チェックＮＣ表示 "
    ''' <summary>
    ''' Shows the check program (FilePath2) in the same way as BtnDisp_Click shows the roughing
    ''' program.
    ''' </summary>
    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        Dim dlg As New FormGraphMenInside
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If File.Exists(FilePath2) = False Then
            If English Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot2(FilePath2) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        dlg.ShowDialog()
    End Sub
#End Region
#Region " btnDispS_Click ()"
    ''' <summary>
    ''' Shows the base-plane program (FilePath3) in the same way as BtnDisp_Click shows the roughing
    ''' program.
    ''' </summary>
    Private Sub btnDispS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispS.Click
        Dim dlg As New FormGraphMenInside
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If File.Exists(FilePath3) = False Then
            If English Then
                MessageBox.Show("There is no Base Plane Finish NC file.", "Confirmation")
            Else
                MessageBox.Show("底面仕上げＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ncplot2(FilePath3) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        dlg.ShowDialog()
    End Sub

#End Region
#Region " btnEditC_Click() "
    ''' <summary>
    ''' The edit buttons need only the folder and a file name, not a full analysis. Each builds its
    ''' own path and quotes it so that spaces survive. Shell starts UseEditor and returns without
    ''' waiting for it.
    ''' </summary>
    Private Sub btnEditC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        Shell(UseEditor & " " & Chr(34) & FilePath2 & Chr(34) & " ", AppWinStyle.NormalFocus)
    End Sub
#End Region
#Region " btnEdit_Click() "
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor & " " & Chr(34) & FilePath & Chr(34) & " ", AppWinStyle.NormalFocus)
    End Sub
#End Region
#Region " btnEditS_Click() "
    Private Sub btnEditS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditS.Click
        If txtDir.Text = "" Or txtFile3.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath3 = txtDir.Text & "\" & txtFile3.Text
        Shell(UseEditor & " " & Chr(34) & FilePath3 & Chr(34) & " ", AppWinStyle.NormalFocus)
    End Sub
#End Region
#Region " BtnTimeA_Click () "
    ''' <summary>
    ''' FormNcTime is shown only after the inputs pass analysis and the roughing file exists.
    ''' </summary>
    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim dlg As New FormNcTime
        Try
            If Not analysis() Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' Pmd(3) receives the rapid height before GetNcTime reads the roughing program. A result
        ' of 1 stops with an error message.
        Pmd(3) = RapidZ
        'マルチパス　DLL用Pmd()　Multi BPass DLL
        If GetNcTime(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        ' The dialog's label shows only the file name, not the folder.
        dlg.LblFile.Text = txtFile.Text
        dlg.ShowDialog()
    End Sub
#End Region
End Class
