' Windows form that turns the entered tool, feed and groove dimensions into two NC programs for a
' ball end mill: a main program that cuts the inside corner radius on both side walls of a groove
' running along Y, and a check program that traces the profile of one wall. Every action that
' needs numbers (generate, display, time) first calls analysis, which validates the text boxes and
' fills the shared module-level values that btnExe_Click and the plot and time routines read. The
' main program cuts an optional vertical wall section in Z steps and then a quarter-circle arc in
' angle steps. It cuts one side, then mirrors X and reverses Y for the other side. Box contents
' and radio choices are saved to an ini file on close and read back on load, line by line, in the
' same order.
Option Explicit On

#Region " Ｉｎｉｔｉａｌ Ｉｍｐｏｒｔ_宣言 "
Imports System.IO
#End Region

Public Class FormInside2B
    ''' <summary>
    ''' Paths of the main and check NC programs, joined from the folder box and the two file-name
    ''' boxes. analysis rebuilds both, and each edit button rebuilds its own.
    ''' </summary>
    Dim FilePath, FilePath2 As String

#Region " Ｆｕｎｃｔｉｏｎ_解析 "
    ''' <summary>
    ''' Returns False after showing a message in the current language when a box is empty or a value
    ''' is out of range. Returns True once all shared values are set. Text that is present but not
    ''' numeric makes CDbl/CInt throw instead, so every caller wraps this call in Try.
    ''' </summary>
    Private Function analysis()
        ' All fourteen input boxes must be non-empty, including the folder and both file names,
        ' before any value is converted.
        If txtZrapid.Text = "" Or txtXHaba.Text = "" Or txtDepth.Text = "" Or txtRad.Text = "" Or txtYstart.Text = "" Or txtYend.Text = "" Or _
           txtDia.Text = "" Or txtFeed.Text = "" Or txtSpeed.Text = "" Or txtNokosi.Text = "" Or txtZkirikomi.Text = "" Or _
           txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        CutterD = CDbl(txtDia.Text)
        If CutterD <= 0 Then
            If English Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' CutR2 is the ball radius. The toolpath Z values later subtract it to turn a ball-centre
        ' height into a tip height.
        CutR2 = CutterD / 2.0#

        NokosiRyo = CDbl(txtNokosi.Text)
        ' A remainder of zero is allowed and means the final wall is cut to size. Only negative
        ' values are rejected.
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        Feed = CInt(txtFeed.Text)
        Speed = CInt(txtSpeed.Text)
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        Zkirikomi = CDbl(txtZkirikomi.Text)
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        RapidZ = CDbl(txtZrapid.Text)
        If RapidZ <= 0 Then
            If English Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        XHaba = CDbl(txtXHaba.Text)
        If XHaba <= 0 Then
            If English Then
                MsgBox("Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        Depth = CDbl(txtDepth.Text)
        If Depth <= 0 Then
            If English Then
                MsgBox("Cutting Depth of Material is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("切削深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        CornerRad = CDbl(txtRad.Text)
        If CornerRad < 0 Then
            If English Then
                MsgBox("Corner Radius is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径にマイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        ElseIf CornerRad < CutR2 + NokosiRyo Then
            If English Then
                MsgBox("Corner Radius is less than Cutter R + Remainder.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径が、工具半径＋残し量 より小さいです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If
        ' Both walls must leave room for the ball plus remainder. A 6 ball with 0.2 remainder
        ' needs a width of at least 6 + 0.4 = 6.4.
        If XHaba < CutterD + 2.0# * NokosiRyo Then
            If English Then
                MsgBox("This cutter added remainder can't enter the Width.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("工具に残し量を加えると、指定された幅に入りません。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Return False
        End If

        ' No order is imposed on StartY and EndY. btnExe_Click takes the first side's X sign from
        ' whether EndY is greater than StartY.
        StartY = CDbl(txtYstart.Text)
        EndY = CDbl(txtYend.Text)

        If RdoBtn1way.Checked = True Then
            way = 1
        Else
            way = 2
        End If

        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If

        ' AngR is the angular step that makes the arc length between passes on the corner about
        ' Zkirikomi. For Zkirikomi 0.5 and CornerRad 10 it starts at 0.05 rad, and nx, the number
        ' of steps in a quarter turn, is about 31.4.
        Acorner = CornerRad
        AngR = Zkirikomi / CornerRad
        pai = Math.PI
        nx = pai / (2.0# * AngR)
        ' AngR is rebuilt from nx so that nx steps of AngR span exactly a quarter turn. SinG and
        ' CosG then hold the per-step rotation used by the arc loops.
        AngR = pai / (2 * nx)
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)

        FilePath = txtDir.Text + "\" + txtFile.Text
        FilePath2 = txtDir.Text + "\" + txtFile2.Text

        ' Kozai gets a Box whose X span is the groove width widened by 30 on each side and whose Y
        ' span runs from the start to the end point.
        Kozai = New Box(-XHaba / 2.0# - 30.0#, StartY, XHaba / 2.0# + 30.0#, EndY)
        Return True

    End Function
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『実行』 "
    ''' <summary>
    ''' Writes the main program to FilePath, then the check program to FilePath2, from the values
    ''' analysis just set. Any exception closes the open writer and shows its message. This method
    ''' reassigns AngR, SinG and CosG on the Vdepth = 0 path and swaps StartY and EndY, so it relies
    ''' on analysis being called at its start.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click

        Dim X, Z1, Zmax, rc, cosA, sinA, px, py, pyn, pzn, RMen, Vdepth, CutR As Double
        Dim ju, k, ns, CutS, Yju, jn, r As Integer

        ' Starting as Nothing lets the Catch block close the writer only when one was actually
        ' opened.
        Dim sw As StreamWriter = Nothing
        Try
            If analysis() = False Then
                Exit Sub
            End If
            ' A single confirmation covers both files. Cancelling leaves both untouched.
            If File.Exists(FilePath) Or File.Exists(FilePath2) Then
                If English Then
                    If (MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", _
                                MessageBoxButtons.OKCancel) = DialogResult.Cancel) Then
                        Exit Sub
                    End If
                Else
                    If (MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", _
                                   MessageBoxButtons.OKCancel) = DialogResult.Cancel) Then
                        Exit Sub
                    End If
                End If
            End If

            sw = New StreamWriter(FilePath)
            ' CutterR is the ball radius plus the stock left, so every pass is offset by the
            ' remainder from the finished wall and corner.
            CutterR = CutR2 + NokosiRyo

            ' Vdepth is the tip depth of the ball at the point where the arc meets the vertical
            ' wall. The vertical section runs down to -Vdepth. With Depth 10, CornerRad 5 and a 6
            ' ball, Vdepth = 10 - 5 + 3 = 8. With Depth 2 and CornerRad 10, CornerRad - Depth is
            ' 8, which is not below CutR2 = 3, so there is no vertical section. In that case RMen
            ' = 2 + CutterR, and it fixes where the arc starts.
            If Depth >= CornerRad Then
                Vdepth = Depth - CornerRad + CutR2
                RMen = CornerRad
            ElseIf (CornerRad - Depth) < CutR2 Then
                Vdepth = CutR2 - (CornerRad - Depth)
                RMen = CornerRad
            Else
                Vdepth = 0.0#
                RMen = Depth + CutterR
            End If

            ' Yju is the X sign of the first side. Cutting from Y 0 to Y 100 puts the first wall
            ' at +X, and the second side then runs from 100 back to 0 at -X.
            If EndY > StartY Then
                Yju = 1
            Else
                Yju = -1
            End If

            '！ＮＣファイル
            sw.WriteLine("%")
            sw.WriteLine("(BOTH SIDE INNER CUT BALL)")
            sw.WriteLine("(WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & _
                                Format(CornerRad, "0.00") & " R)")
            sw.WriteLine("(BALL " & Format(CutterD, "0.00") & " PAI  " & _
                                Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & ")")
            sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")

            ' With G92 the current spot is declared as X0 Y0 at the rapid height. Without it, the
            ' program moves to that height and to X0 Y0 in absolute mode.
            If G92 = 1 Then
                sw.WriteLine("G90G92" & "X0Y0" & "Z" & Format(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00" & "Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If
            sw.WriteLine("S" & Format(Speed, "0"))
            sw.WriteLine("F" & Format(Feed, "0"))
            sw.WriteLine("M03")

            '！開始
            For ns = 1 To 2
                If Vdepth > 0.0# Then
                    sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                    X = XHaba / 2.0# - CutterR
                    X = X * Yju
                    ' The first vertical pass is one Z step below the remainder level, but never
                    ' deeper than -Vdepth.
                    Z1 = NokosiRyo - Zkirikomi
                    Zmax = -Vdepth
                    If (Z1 < Zmax) Then
                        Z1 = Zmax
                    End If
                    k = 1
                    jn = 1
                    ' r turns to 1 once a pass has been placed exactly at Zmax. The following step
                    ' then drops below Zmax and ends the loop.
                    r = -1
                    Do
                        ' In one-way mode every pass rapids to the start of Y, comes down rapidly
                        ' to 10 above the pass depth, feeds the last 10, feeds along Y and
                        ' retracts. In two-way mode only the first pass positions this way, and
                        ' later passes plunge in place and alternate direction by the sign of k.
                        If way = 1 Then
                            sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                            sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                            sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                            sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                        Else
                            If jn = 1 Then
                                sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                                sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                                sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                            Else
                                sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                            End If
                            If k > 0 Then
                                sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                            Else
                                sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                            End If
                            k = k * -1
                        End If
                        jn = jn + 1
                        ' Take another full step while more than one step remains above Zmax,
                        ' otherwise finish exactly at Zmax. For remainder 0.1, step 1 and Vdepth
                        ' 2.5, the passes run at -0.9, -1.9 and -2.5.
                        If (r > 0) Or (Z1 - Zmax) > Zkirikomi Then
                            Z1 = Z1 - Zkirikomi
                        Else
                            Z1 = Zmax
                            r = 1
                        End If
                    Loop Until Z1 < Zmax
                    ' In two-way mode the retract comes once, after the last vertical pass.
                    If way = 2 Then
                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    End If
                End If

                '！円弧部
                sw.WriteLine("( ----------------- R CUT ------------------ )")
                ' rc is the radius of the circle the ball follows around the corner centre. px is
                ' the X of that centre and py is its Z. At angle 0 the path meets the vertical
                ' wall at X = XHaba/2 - CutterR and tip Z = -Vdepth. At a quarter turn it reaches
                ' X = px and tip Z = -Depth + NokosiRyo.
                rc = CornerRad - CutterR
                px = XHaba / 2.0# - CornerRad
                py = CornerRad - Depth
                If Vdepth = 0.0# Then
                    ' With no vertical section, the arc starts at angle CutR, where the tip height
                    ' works out to NokosiRyo, the top surface plus remainder. CutS is the number
                    ' of steps left to the quarter turn, and AngR is then re-divided so those
                    ' steps end exactly on it.
                    CutR = Math.Asin((CornerRad - RMen) / rc)
                    CutS = CInt(((pai / 2.0#) - CutR) / AngR)
                    AngR = (pai / 2.0#) - CutR
                    AngR = AngR / CutS
                    SinG = Math.Sin(AngR)
                    CosG = Math.Cos(AngR)
                    pyn = Math.Sin(CutR)
                    pzn = Math.Cos(CutR)
                Else
                    ' With a vertical section, the arc starts at angle 0 (sine 0, cosine 1) and
                    ' takes nx steps.
                    CutS = nx
                    pyn = 0.0#
                    pzn = 1.0#
                End If

                'Ｋ中間部
                k = 1
                jn = 1
                ' Emits the CutS - 1 interior arc points. The bottom point at the quarter turn is
                ' written after the loop, so a CutS of 1 or less writes only that point.
                For ju = 1 To CutS - 1
                    ' These are the angle-addition formulas for one step. cosA receives the sine
                    ' of the new angle and sinA its cosine, which is why X uses sinA and Z uses
                    ' cosA. The pair is carried into pyn and pzn for the next step.
                    cosA = pyn * CosG + pzn * SinG
                    sinA = pzn * CosG - pyn * SinG
                    X = px + rc * sinA
                    X = X * Yju
                    ' The ball-centre Z on the arc, minus the ball radius, gives the tip height
                    ' that is written.
                    Z1 = py - rc * cosA - CutR2
                    If way = 1 Then
                        sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                        sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                        sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                        sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                        sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    Else
                        If jn = 1 Then
                            sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                            sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                            sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                        Else
                            ' In two-way mode, moves after the first one feed X and Z together
                            ' along the arc before the next Y stroke.
                            sw.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z1, "0.000"))
                        End If
                        If k > 0 Then
                            sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If
                        k = k * -1
                    End If
                    jn = jn + 1
                    pyn = cosA
                    pzn = sinA
                Next ju
                ' The final pass sits at the corner centre's X at the floor depth plus remainder.
                ' This is the quarter-turn point.
                X = XHaba / 2.0# - CornerRad
                X = X * Yju
                Z1 = -Depth + NokosiRyo
                If way = 1 Then
                    sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                    sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                    sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                    sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Else
                    sw.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z1, "0.000"))
                    If k > 0 Then
                        sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                    Else
                        sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                    End If
                End If
                If way = 2 Then
                    sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                End If

                If ns = 1 Then
                    sw.WriteLine("( ----------------- OPPOSITE SIDE ------------------ )")
                End If
                Dim bb As Double
                ' Swapping twice over the two sides returns StartY and EndY to their entered
                ' order. The check program below relies on that.
                bb = StartY
                StartY = EndY
                EndY = bb
                Yju = Yju * -1
            Next ns

            ' Returns to X0 Y0, stops the spindle and ends the program.
            sw.WriteLine("G00X0Y0")
            sw.WriteLine("M05")
            sw.WriteLine("M02")
            sw.WriteLine("%")
            sw.Close()

            '！チェックＮＣ
            sw = New StreamWriter(FilePath2)

            ' Because the Y ends are back in their entered order, this sign matches the first side
            ' of the main program.
            If EndY > StartY Then
                Yju = 1
            Else
                Yju = -1
            End If

            sw.WriteLine("%")
            sw.WriteLine("(CHECK BOTH SIDE INNER CUT BALL)")
            sw.WriteLine("(WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & _
                                Format(CornerRad, "0.00") & " R)")
            sw.WriteLine("(BALL " & Format(CutterD, "0.00") & " PAI  " & _
                                Format(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format(Zkirikomi, "0.00") & ")")
            sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                sw.WriteLine("G90G92" & "X0Y0" & "Z" & Format(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00" & "Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If
            sw.WriteLine("S" & Format(Speed, "0"))
            sw.WriteLine("F" & Format(Feed, "0"))
            sw.WriteLine("M03")

            ' Makes one Y stroke at the remainder level, returns to the start, then feeds straight
            ' down to -Vdepth in Z steps with no Y movement.
            If Vdepth > 0.0# Then
                sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                X = XHaba / 2.0# - CutterR
                X = X * Yju
                Z1 = NokosiRyo
                Zmax = -Vdepth
                sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                Z1 = NokosiRyo - Zkirikomi
                If (Z1 < Zmax) Then
                    Z1 = Zmax
                End If
                r = -1
                ' Uses the same step-and-finish rule as the main program's vertical loop, but
                ' writes only the Z moves.
                Do
                    sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                    If (r > 0) Or (Z1 - Zmax) > Zkirikomi Then
                        Z1 = Z1 - Zkirikomi
                    Else
                        Z1 = Zmax
                        r = 1
                    End If
                Loop Until Z1 < Zmax
            End If

            sw.WriteLine("( ----------------- R CUT ------------------ )")
            rc = CornerRad - CutterR
            px = XHaba / 2.0# - CornerRad                      '水平中間座標
            py = CornerRad - Depth
            ' With no vertical section, the check starts at the arc's top point. It makes a Y
            ' stroke there at the remainder level and returns before following the arc.
            If Vdepth = 0.0# Then
                CutR = Math.Asin((CornerRad - RMen) / rc)
                CutS = CInt(((pai / 2.0#) - CutR) / AngR)
                AngR = (pai / 2.0#) - CutR
                AngR = AngR / CutS
                SinG = Math.Sin(AngR)
                CosG = Math.Cos(AngR)
                pyn = Math.Sin(CutR)
                pzn = Math.Cos(CutR)
                'Ｋ始点部
                X = px + rc * pzn
                X = X * Yju
                Z1 = NokosiRyo
                Zmax = -Vdepth
                sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                sw.WriteLine("G00X" & Format(X, "0.000") & "Y" & Format(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format(Z1 + 10.0#, "0.000"))
                sw.WriteLine("G01Z" & Format(Z1, "0.000"))
            Else
                CutS = nx
                pyn = 0.0#
                pzn = 1.0#
            End If

            'Ｋ中間部
            For ju = 1 To CutS - 1
                cosA = pyn * CosG + pzn * SinG
                sinA = pzn * CosG - pyn * SinG
                X = px + rc * sinA
                X = X * Yju
                Z1 = py - rc * cosA - CutR2
                sw.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z1, "0.000"))
                pyn = cosA
                pzn = sinA
            Next ju

            'Ｋ終点部
            X = px
            X = X * Yju
            Z1 = -Depth + NokosiRyo
            sw.WriteLine("G01X" & Format(X, "0.000") & "Z" & Format(Z1, "0.000"))
            ' Adds an optional stop and a spindle-on command at the bottom point, before the
            ' retract and program end.
            sw.WriteLine("M01")
            sw.WriteLine("M03")

            sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            sw.WriteLine("G00X0Y0")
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
            If sw IsNot Nothing Then sw.Close()
            Call MsgBox(ex.Message)
        End Try
    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ ディレクトリー選択 "
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The dialog opens at the folder currently typed in the box, and the box is updated only
        ' on OK.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『キャンセル』 "
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
#End Region

#Region " Ｆｏｒｍ 終了時処理 "
    ''' <summary>
    ''' Clears In2BallFlag and saves every box and both radio choices to RMenInside2B.ini next to
    ''' the executable. A write failure is reported and does not stop the form from closing.
    ''' </summary>
    Private Sub FormInside2B_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        In2BallFlag = False
        Dim sw As StreamWriter
        Try
            ' The line order here must stay identical to the reads in FormInside2B_Load: eleven
            ' numeric boxes, folder, two file names, the G92 flag (1/0) and the way flag (1/2).
            sw = New StreamWriter(Curdr + "\RMenInside2B.ini")
            sw.WriteLine(txtDia.Text)
            sw.WriteLine(txtFeed.Text)
            sw.WriteLine(txtSpeed.Text)
            sw.WriteLine(txtZkirikomi.Text)
            sw.WriteLine(txtNokosi.Text)
            sw.WriteLine(txtZrapid.Text)
            sw.WriteLine(txtXHaba.Text)
            sw.WriteLine(txtDepth.Text)
            sw.WriteLine(txtRad.Text)
            sw.WriteLine(txtYstart.Text)
            sw.WriteLine(txtYend.Text)

            sw.WriteLine(txtDir.Text)
            sw.WriteLine(txtFile.Text)
            sw.WriteLine(txtFile2.Text)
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
            If English Then
                MsgBox(Curdr & "RMenInside2B.ini file is can't Write." + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox(Curdr & "RMenInside2B.iniファイルが書き込めません。" + vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "エラー！")
            End If
        End Try
    End Sub
#End Region

#Region " ＦＯＲＭ_Ｌｏａｄ時処理 "
    ''' <summary>
    ''' Sets the startup folder and In2BallFlag. If the ini file exists, its sixteen lines refill
    ''' the boxes and radio buttons in the order FormInside2B_FormClosing writes them.
    ''' </summary>
    Private Sub FormInside2B_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Curdr = Application.StartupPath
        In2BallFlag = True

        'ＲＭｅｎＩｎｓｉｄｅ2B.ini ファイルの読み込み
        Try
            If File.Exists(Curdr + "\RMenInside2B.ini") Then
                Dim sr As New StreamReader(Curdr + "\RMenInside2B.ini")
                txtDia.Text = sr.ReadLine
                txtFeed.Text = sr.ReadLine
                txtSpeed.Text = sr.ReadLine
                txtZkirikomi.Text = sr.ReadLine
                txtNokosi.Text = sr.ReadLine
                txtZrapid.Text = sr.ReadLine
                txtXHaba.Text = sr.ReadLine
                txtDepth.Text = sr.ReadLine
                txtRad.Text = sr.ReadLine
                txtYstart.Text = sr.ReadLine
                txtYend.Text = sr.ReadLine
                txtDir.Text = sr.ReadLine
                txtFile.Text = sr.ReadLine
                txtFile2.Text = sr.ReadLine
                ' The line is converted implicitly into G92 and then way. A line that does not
                ' convert throws, and the Catch reports the file as unreadable.
                G92 = sr.ReadLine                               'Ｇ92の有無
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If

                way = sr.ReadLine                               '１方向か往復か
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If
                sr.Close()
            End If

            ''READ LANGUAGE FLAG
            If English Then
                Me.Text = "BOTH INSIDE R  BALL ENDMILL"
                Label1.Text = "BOTH IN R"
                Label3.Text = "BALL"
                Label9.Text = "A. Diameter:"
                Label8.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label12.Text = "C. Surface Interval:"
                Label7.Text = "G. Remainder:"
                Label15.Text = "Y Axis Start Point is Free."
                Label19.Text = "I. Rapid Move Height"
                Label30.Text = "J. Width"
                Label34.Text = "K. Depth"
                Label20.Text = "L. Inside R"
                Label27.Text = "M. Y Start Point"
                Label18.Text = "N. Y End Point"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                RdoBtn1way.Text = "1way"
                RdoBtn2way.Text = "2way"
                Label38.Text = "Check File:"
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
                MsgBox(Curdr & "\RMenInside2B.ini can't read." + vbCrLf + ex.Message)
            Else
                MsgBox(Curdr & "\RMenInside2B.iniファイルが読めません。" + vbCrLf + ex.Message)
            End If
        End Try
    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『ＮＣ表示』 "
    ''' <summary>
    ''' Calls analysis to refresh the shared values and FilePath, then requires the main program to
    ''' exist. It shows the graph form only when ncplot2 does not return 1.
    ''' </summary>
    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        Dim Frm As New FormGraphMenInside2          'オブジェクト変数の宣言と代入
        Try
            If analysis() = False Then
                Exit Sub
            End If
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
        If ncplot2(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        Frm.ShowDialog()
    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『チェック表示』 "
    ''' <summary>
    ''' Same as the display button, but plots the check program at FilePath2.
    ''' </summary>
    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        Dim Frm As New FormGraphMenInside2          'オブジェクト変数の宣言と代入
        Try
            If analysis() = False Then
                Exit Sub
            End If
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
        Frm.ShowDialog()
    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『編集』 チェックＮＣファイル "
    ''' <summary>
    ''' Needs only the folder and check-file name, not the full validation. The editor is started
    ''' without waiting, with the path in quotes so spaces survive.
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
        FilePath2 = txtDir.Text + "\" + txtFile2.Text
        Shell(UseEditor + " """ + FilePath2 + """ ", AppWinStyle.NormalFocus, False, -1)

    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『編集』 ＮＣファイル "
    ''' <summary>
    ''' Builds FilePath directly from the boxes and opens it in the configured editor without
    ''' waiting.
    ''' </summary>
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English Then
                MsgBox("Fill out the Directory & FileName.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            Exit Sub
        End If
        FilePath = txtDir.Text + "\" + txtFile.Text
        Shell(UseEditor + " """ + FilePath + """ ", AppWinStyle.NormalFocus, False, -1)


    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『時間計算』 "
    ''' <summary>
    ''' Validates the inputs, requires the main program to exist and stores the rapid height in
    ''' Pmd(3) before GetNcTime reads the file. The time form opens only when GetNcTime does not
    ''' return 1.
    ''' </summary>
    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim Frm As New FormNcTime          'オブジェクト変数の宣言と代入
        Try
            If analysis() = False Then
                Exit Sub
            End If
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
        Pmd(3) = RapidZ                     '早送り高さ
        If GetNcTime(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        Frm.LblFile.Text = txtFile.Text
        Frm.ShowDialog()
    End Sub
#End Region

#Region " Ｂｕｔｔｏｎ_Ｃｌｉｃｋ 『データ読込み』 "
    ''' <summary>
    ''' Copies only the shape fields from RMenInside2.ini if that file exists. The tool, feed,
    ''' folder and file boxes keep their current values.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        If File.Exists(Curdr + "\RMenInside2.ini") Then
            Dim i As Integer
            Dim sr As New StreamReader(Curdr + "\RMenInside2.ini")
            For i = 1 To 10
                sr.ReadLine()
            Next
            txtZrapid.Text = sr.ReadLine
            txtXHaba.Text = sr.ReadLine
            txtDepth.Text = sr.ReadLine
            txtRad.Text = sr.ReadLine
            txtYstart.Text = sr.ReadLine
            txtYend.Text = sr.ReadLine
            sr.Close()
        End If
    End Sub
#End Region

End Class
