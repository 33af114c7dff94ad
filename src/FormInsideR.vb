' Builds two NC programs for cutting a round-bottomed slot along Y with a ball cutter, and keeps
' the form's fields between sessions. FormInsideR_Load refills the text boxes and radio buttons
' from RMenInsideR.ini, and FormInsideR_FormClosing writes them back in the same line order.
' analysis checks the fields and fills shared variables such as cutter radius, arc radius, angle
' step and both file paths. btnExe_Click, BtnDisp_Click, BtnDispCheck_Click and BtnTimeA_Click
' each call it first and stop when it returns False. btnExe_Click then writes the cutting program
' to FilePath and a profile-tracing check program to FilePath2, which the display, time and edit
' buttons open afterwards.
Imports Rmen_UserMath.CMath

Partial Public Class FormInsideR
    ''' <summary>
    ''' Full path of the cutting program; analysis and btnEdit_Click each rebuild it from txtDir and
    ''' txtFile.
    ''' </summary>
    Dim FilePath As String
    ''' <summary>
    ''' Full path of the check program; analysis and btnEditC_Click each rebuild it from txtDir and
    ''' txtFile2.
    ''' </summary>
    Dim FilePath2 As String

    ''' <summary>
    ''' Checks the fields one at a time and returns False after the first failure, with its message
    ''' in English or Japanese by the English flag; only when every check passes does it derive the
    ''' shared values and return True. Text that CDbl or CInt cannot convert throws instead of
    ''' returning False, so every caller wraps the call in a Try. The order matters because later
    ''' checks use earlier results; the radius check needs CutR2.
    ''' </summary>
    Private Function analysis()
        With Me
            ' A blank field stops everything before any conversion, and both file names are
            ' included, so even the display and time buttons need the check file name filled in.
            If ((.txtDia.Text = "") Or (.txtNokosi.Text = "") Or (.txtFeed.Text = "") Or (.txtSpeed.Text = "") Or (.txtZrapid.Text = "") Or (.txtCenZ.Text = "") Or (.txtRad.Text = "") Or (.txtYstart.Text = "") Or (.txtYend.Text = "") _
            Or (.txtMiniHaba.Text = "") Or (.txtMaxHaba.Text = "") Or (.txtFeedD.Text = "") Or (.txtZkirikomi.Text = "") Or (.txtDir.Text = "") Or (.txtFile.Text = "") Or (.txtFile2.Text = "")) Then
                If English = True Then
                    MsgBox("Fill out the Blank.", , "Error!")
                Else
                    MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If

            ' CutR2 is half the cutter diameter; the radius check below and the tool-tip heights
            ' in btnExe_Click both use it.
            CutterD = CDbl(.txtDia.Text) '工具径
            If CutterD <= 0 Then
                If English = True Then
                    MsgBox("Cutter Diameter is 0 or Minus Value.", , "Error!")
                Else
                    MsgBox("工具径が入っていないか、マイナスの値が入っています。", , "エラー！")
                End If
                analysis = False
                Exit Function
            Else
                CutR2 = CutterD / 2
            End If
            ' A remainder of 0 is allowed; NokosiRyo is added to CutR2 to form CutterR further
            ' down.
            NokosiRyo = CDbl(.txtNokosi.Text) '残し量
            If NokosiRyo < 0 Then
                If English = True Then
                    MsgBox("Remainder is Minus Value. Input Plus Value.", , "Error!")
                Else
                    MsgBox("残し量に、マイナスの値が入っています。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            CentZ = CDbl(.txtCenZ.Text)
            LengX = CDbl(.txtRad.Text) 'Ｒ
            ' The arc must be larger than the cutter radius plus remainder: with diameter 10 and
            ' NokosiRyo 0.2, LengX must exceed 5.2, otherwise RR below would be zero or negative.
            If LengX <= (CutR2 + NokosiRyo) Then
                If English = True Then
                    MsgBox("Radius is same or less than cutter diameter.", , "Error!")
                Else
                    MsgBox("円の半径が工具径と等しいか、または小さいです。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            ' Rejects an arc whose lowest point, CentZ - LengX, is at or above Z0: CentZ 30 with
            ' LengX 25 fails because 25 - 30 <= 0.
            If LengX - CentZ <= 0 Then
                If English = True Then
                    MsgBox("Radius is over the material.", , "Error!")
                Else
                    MsgBox("円が鋼材の上に浮いていて、切削する場所がありません。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            ' RapidZ must be above 0; every layer retracts to it.
            RapidZ = CDbl(.txtZrapid.Text) '早送り高さ
            If (RapidZ <= 0) Then
                If English = True Then
                    MsgBox("Rapid Move Z Height is 0 or Minus Value.", , "Error!")
                Else
                    MsgBox("早送り高さ＞０ で入力してください。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            ' CInt rounds, so a feed of 0.4 becomes 0 and fails the check below; FeedD is the feed
            ' of the first Y pass on each layer.
            Feed = CInt(.txtFeed.Text)
            Speed = CInt(.txtSpeed.Text)
            FeedD = CInt(.txtFeedD.Text)
            If Feed <= 0 Or Speed <= 0 Or FeedD <= 0 Then
                If English = True Then
                    MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", , "Error!")
                Else
                    MsgBox("送り速度、または回転数が、０かマイナスです。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            ' StartY and EndY may come in either order; btnExe_Click picks the pass order and the
            ' traced side from which one is larger.
            StartY = CDbl(.txtYstart.Text)
            EndY = CDbl(.txtYend.Text) 'Y終了位置
            Zkirikomi = CDbl(.txtZkirikomi.Text)
            If Zkirikomi <= 0 Then
                If English = True Then
                    MsgBox("Interval of Surface is 0 or Minus Value.", , "Error!")
                Else
                    MsgBox("表面ピッチが入っていないか、マイナスの値が入っています。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            Xkirikomi = CDbl(.txtMiniHaba.Text)
            XMaxkiri = CDbl(.txtMaxHaba.Text)
            ' The standard width must lie strictly between 0 and the limit width; btnExe_Click
            ' divides by Xkirikomi and raises the pass count only when a pitch exceeds XMaxkiri.
            If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
                If English = True Then
                    MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", , "Error!")
                Else
                    MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", , "エラー！")
                End If
                analysis = False
                Exit Function
            End If
            ' G92 = 1 makes both programs start with G92 declaring the current point as X0 Y0 at
            ' RapidZ instead of moving there.
            If RdoBtnYes.Checked = True Then
                G92 = 1
            Else
                G92 = 0
            End If
            ' all = 1 gives each layer its full set of X positions; all = 0 cuts only the two
            ' outermost positions on every layer.
            If rdbAll.Checked = True Then
                all = 1
            Else
                all = 0
            End If
            FilePath = .txtDir.Text & "\" & .txtFile.Text
            FilePath2 = .txtDir.Text & "\" & .txtFile2.Text
            pai = Math.PI
            ' CutterR is the distance the tool centre keeps from the arc, so RR is the radius the
            ' tool centre travels on. AngR turns the surface interval into an angle step:
            ' Zkirikomi 1 over LengX 20 gives 0.05 rad. btnExe_Click later rounds AngR so that a
            ' whole number of steps fits.
            CutterR = CutR2 + NokosiRyo  '半径
            AngR = Zkirikomi / LengX  '中心角
            SinG = Math.Sin(AngR)
            CosG = Math.Cos(AngR)
            RR = LengX - CutterR
            Kozai = New Box(-LengX - 20, StartY, LengX + 20, EndY)
        End With
        analysis = True
    End Function

    ''' <summary>
    ''' Writes the cutting program and then the check program, reusing one StreamWriter in turn. The
    ''' cutting program cuts straight wall layers when the arc centre lies low enough, then arc
    ''' layers from the start angle toward the bottom, each layer a zigzag of Y passes at several X
    ''' positions, and ends with one pass at X0 on the bottom. The check program reuses Angle, nx,
    ''' SinG and CosG set while writing the first file, so the two parts must stay in this order.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim X1, Z1, Z2, ZC2, Xpitch As Double
        ' Holds the pass X positions XX(1)..XX(k). A k over 100 raises an index exception, which
        ' the Catch below reports.
        Dim XX(100) As Double
        Dim i, j, k, jj, all2, all3 As Integer
        Dim OrgR2, NewR2, OrgX, NewCos As Double
        Dim Angle, NewSin, CosA, SinA As Double
        Dim Sw As System.IO.StreamWriter = Nothing
        Try
            ' analysis must run first: it sets every shared value and both paths used below.
            If analysis() = False Then Exit Sub
            ' One confirmation covers both files; OK lets both be overwritten.
            If System.IO.File.Exists(FilePath) Or System.IO.File.Exists(FilePath2) Then
                If English = True Then
                    If MessageBox.Show("File Name is already exist.  Over Write? ", "Confirmation", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                Else
                    If MessageBox.Show("ファイル名が既に存在します。上書きしますか？", "確認", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                        Exit Sub
                    End If
                End If
            End If
            '=====================================================================
            Sw = New System.IO.StreamWriter(FilePath)
            ' The parenthesised lines are NC comments that record the inputs in the program
            ' header.
            Sw.WriteLine("%")
            Sw.WriteLine("(U SLOT BALL)")
            Sw.WriteLine("(BALL " & Format(CutterD, "0.00") & " PAI " & Format(NokosiRyo, "0.00") & " REMAINDER)")
            Sw.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  ARC CENTER HEIGHT " & Format(CentZ, "0.00") & ")")
            Sw.WriteLine("(ARC RADIUS " & Format(LengX, "0.00") & "  SURFACE INTERVAL " & Format(Zkirikomi, "0.00") & ")")
            Sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                Sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                Sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                Sw.WriteLine("G00X0Y0")
            End If
            ' Spindle speed, feed and M03 spindle start follow the positioning; M05 and M02 close
            ' the program at the end.
            Sw.WriteLine("S" & Format(Speed, "0"))
            Sw.WriteLine("F" & Format(Feed, "0"))
            Sw.WriteLine("M03")
            ' jj marks whether the tool has plunged yet: the first approach stops 10 above
            ' NokosiRyo, later ones 10 above the layer height.
            jj = 0
            ' Wall layers run only when CentZ - CutterR is negative; at exactly 0 neither this
            ' block nor the upper arc branch runs, and the arc simply starts at angle 0.
            If (CentZ - CutterR < 0) Then
                '   Ｚ座標下限が円の中心より小さい時 （＋の時は縦切削は無し）
                Sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                ' X1 is the span between the two wall positions of the tool centre: LengX 20 and
                ' CutterR 5.2 give 29.6. Z2 is the first layer, one interval below NokosiRyo, and
                ' ZC2, the tool-tip height at the arc centre, is the last; the first layer is
                ' clamped to ZC2 if it would go deeper.
                X1 = (LengX - CutterR) * 2
                OrgR2 = LengX
                NewR2 = -OrgR2
                Z2 = NokosiRyo - Zkirikomi
                ZC2 = CentZ - CutR2
                If Z2 < ZC2 Then Z2 = ZC2
                ' Splits the span into pieces of at least the standard width and adds one piece if
                ' the pitch then exceeds the limit: 29.6 / 8 gives 3 pieces of 9.87, and a limit
                ' of 9 makes that 4 pieces of 7.4. The +1 after that turns pieces into positions,
                ' here 5.
                k = Fix(X1 / Xkirikomi)
                If k = 0 Then k = 1
                Xpitch = X1 / k
                If Xpitch > XMaxkiri Then
                    k = k + 1
                    Xpitch = X1 / k
                End If
                k = k + 1
                If all = 0 Then k = 2
                ' The parity of k and the Y direction pick the starting sign so that XX(2) lands
                ' on the -X side when EndY > StartY, and on the +X side otherwise.
                all3 = k Mod 2
                If EndY > StartY Then
                    If all3 = 0 Then
                        all2 = -1
                    Else
                        all2 = 1
                    End If
                Else
                    If all3 = 0 Then
                        all2 = 1
                    Else
                        all2 = -1
                    End If
                End If
                ' Fills XX from k down, alternately taking the next position inward from the +X
                ' and -X walls, and puts the middle of what remains at XX(1). With k = 5 and pitch
                ' 7.4 this gives XX(1..5) = 0, -7.4, 7.4, -14.8, 14.8, so cutting starts at the
                ' centre and widens to alternate sides; with all = 0, k = 2 gives just the two
                ' walls.
                For j = k To 1 Step -1
                    If j = 1 And k > 2 Then
                        XX(j) = (OrgR2 + NewR2) / 2
                    Else
                        If all2 < 0 Then
                            XX(j) = NewR2 + CutterR
                            NewR2 = NewR2 + Xpitch
                        Else
                            XX(j) = OrgR2 - CutterR
                            OrgR2 = OrgR2 - Xpitch
                        End If
                        all2 = all2 * -1
                    End If
                Next j
                ' Each loop pass cuts one layer at Z2. i stays -1 until the depth left above ZC2
                ' is no more than one interval; the next layer then snaps to ZC2 and i = 1 makes
                ' the following step go below ZC2 and end the loop. Z2 -0.8, ZC2 -3 and interval 1
                ' give layers -0.8, -1.8, -2.8 and -3.
                i = -1
                Do
                    all2 = 1
                    For j = 1 To k
                        ' The first position of a layer gets a rapid approach, a plunge and the
                        ' first Y pass at FeedD, after which F restores Feed. all2 flips after
                        ' each position, so later passes alternate toward EndY and back to StartY.
                        If j = 1 Then
                            Sw.WriteLine("G00X" & Format(XX(j), "0.000") & "Y" & Format(StartY, "0.000"))
                            If jj = 0 Then
                                Sw.WriteLine("G00Z" & Format(NokosiRyo + 10, "0.000"))
                                jj = 1
                            Else
                                Sw.WriteLine("G00Z" & Format(Z2 + 10, "0.000"))
                            End If
                            Sw.WriteLine("G01Z" & Format(Z2, "0.000"))
                            Sw.WriteLine("G01Y" & Format(EndY, "0.000") & "F" & Format(FeedD, "0"))
                            Sw.WriteLine("F" & Format(Feed, "0"))
                        Else
                            Sw.WriteLine("G01X" & Format(XX(j), "0.000"))
                            If all2 > 0 Then
                                Sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                            Else
                                Sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                            End If
                        End If
                        all2 = all2 * -1
                    Next j

                    ' Retracts to the rapid height between layers.
                    Sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                    If i > 0 Or (Z2 - ZC2 > Zkirikomi) Then
                        Z2 = Z2 - Zkirikomi
                    Else
                        Z2 = ZC2
                        i = 1
                    End If
                Loop While Z2 >= ZC2
            End If
            Sw.WriteLine("( ----------------- ARC CUT ------------------ )")
            ' Angle is measured downward from the horizontal through the arc centre. When CentZ -
            ' CutterR > 0, Angle is where the tool tip, CentZ - RR·sin(a) - CutR2, reaches
            ' NokosiRyo, so arc layers start at the top surface; nx rounds the step count to the
            ' bottom and AngR is recomputed so that nx equal steps fit. CentZ 10, CutterR 5.2 and
            ' RR 14.8 give Angle about 0.330, nx 25 and AngR about 0.0496.
            If (CentZ - CutterR > 0) Then
                '   Ｚ座標下限が円の中心より大きい時
                Angle = Math.Asin((CentZ - CutterR) / RR)
                nx = CInt((pai / 2 - Angle) / AngR)
                AngR = (pai / 2 - Angle) / nx
                SinA = Math.Sin(Angle) : CosA = Math.Cos(Angle)
            Else
                ' Otherwise the arc starts at the horizontal, where the wall layers stopped, and
                ' covers a quarter turn: AngR 0.05 gives nx 31 and AngR becomes pi/62.
                nx = CInt(pai / (AngR * 2)) '切削回数
                AngR = pai / (nx * 2)    ' 1回の回転量
                SinA = 0 : CosA = 1
            End If
            SinG = Math.Sin(AngR) : CosG = Math.Cos(AngR)
            ' Steps 1 to nx-1 are the intermediate angles; the bottom, at angle pi/2, is cut after
            ' the loop.
            For i = 1 To nx - 1
                ' Angle addition gives NewSin = sin(a+g) and NewCos = cos(a+g), so the angle advances
                ' one step per pass without calling Sin and Cos each time.
                NewSin = SinA * CosG + CosA * SinG
                NewCos = CosA * CosG - SinA * SinG
                ' OrgR2 is the tool-centre X at this angle and Z1 the tool-tip height. X1, the
                ' span less a cutter radius on each side, sets the pass count; when it is not
                ' positive only the two positions ±OrgR2 are cut.
                OrgR2 = RR * NewCos
                NewR2 = -OrgR2
                X1 = (OrgR2 - CutterR) * 2
                Z1 = CentZ - RR * NewSin - CutR2
                ' Counts pieces as the wall layers do, but +2 turns pieces into positions: X1
                ' 17.6, width 5 and limit 9 give 3 pieces of 5.87 and k = 5, so with OrgR2 14 the
                ' positions are XX(1..5) = 0, -8.13, 8.13, -14, 14.
                k = Fix(X1 / Xkirikomi)
                If k = 0 And X1 > 0 Then k = 1
                If X1 > 0 Then
                    Xpitch = X1 / k
                    If Xpitch > XMaxkiri Then
                        k = k + 1
                        Xpitch = X1 / k
                    End If
                    k = k + 2
                Else
                    k = 2
                End If
                If all = 0 Then k = 2
                all3 = k Mod 2
                If EndY > StartY Then
                    If all3 = 0 Then
                        all2 = -1
                    Else
                        all2 = 1
                    End If
                Else
                    If all3 = 0 Then
                        all2 = 1
                    Else
                        all2 = -1
                    End If
                End If
                ' Positions start at ±OrgR2 itself, not set in by CutterR as in the wall layers,
                ' because OrgR2 is already the tool-centre X on the arc.
                For j = k To 1 Step -1
                    If j = 1 And k > 2 Then
                        XX(j) = (OrgR2 + NewR2) / 2
                    Else
                        If all2 < 0 Then
                            XX(j) = NewR2
                            NewR2 = NewR2 + Xpitch
                        Else
                            XX(j) = OrgR2
                            OrgR2 = OrgR2 - Xpitch
                        End If
                        all2 = all2 * -1
                    End If
                Next j
                all2 = 1
                For j = 1 To k
                    If j = 1 Then
                        Sw.WriteLine("G00X" & Format(XX(j), "0.000") & "Y" & Format(StartY, "0.000"))
                        If jj = 0 Then
                            Sw.WriteLine("G00Z" & Format(NokosiRyo + 10, "0.000"))
                            jj = 1
                        Else
                            Sw.WriteLine("G00Z" & Format(Z1 + 10, "0.000"))
                        End If
                        Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                        Sw.WriteLine("G01Y" & Format(EndY, "0.000") & "F" & Format(FeedD, "0"))
                        Sw.WriteLine("F" & Format(Feed, "0"))
                    Else
                        Sw.WriteLine("G01X" & Format(XX(j), "0.000"))
                        If all2 > 0 Then
                            Sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                        Else
                            Sw.WriteLine("G01Y" & Format(StartY, "0.000"))
                        End If
                    End If
                    all2 = all2 * -1
                Next j
                Sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                ' Carries the new angle into the next step.
                SinA = NewSin : CosA = NewCos
            Next i
            ' The bottom of the arc: CentZ - RR - CutR2 simplifies to CentZ - LengX + NokosiRyo,
            ' cut with a single Y pass at X0.
            Z1 = CentZ - LengX + NokosiRyo
            Sw.WriteLine("G00X0Y" & Format(StartY, "0.000"))
            Sw.WriteLine("G00Z" & Format(Z1 + 10, "0.000"))
            Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
            Sw.WriteLine("G01Y" & Format(EndY, "0.000"))
            Sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            ' Returns to X0 Y0 at the rapid height before the spindle stops.
            Sw.WriteLine("G00X0Y0")
            Sw.WriteLine("M05")
            Sw.WriteLine("M02")
            Sw.WriteLine("%")
            Sw.Close()
            '=================================================================================
            '=================================================================================
            Sw = New System.IO.StreamWriter(FilePath2)
            ' The check program traces the finished profile with single moves: one Y pass along
            ' the top edge on one side, then back to StartY and a path in XZ down the wall and
            ' along the arc to X0 at the bottom, ending with a rise to NokosiRyo.
            Sw.WriteLine("%")
            Sw.WriteLine("(CHECK U SLOT BALL)")
            Sw.WriteLine("(BALL " & Format(CutterD, "0.00") & " PAI " & Format(NokosiRyo, "0.00") & " REMAINDER)")
            Sw.WriteLine("(RAPID MOVE HEIGHT " & Format(RapidZ, "0.00") & "  ARC CENTER HEIGHT " & Format(CentZ, "0.00") & ")")
            Sw.WriteLine("(ARC RADIUS " & Format(LengX, "0.00") & "  SURFACE INTERVAL " & Format(Zkirikomi, "0.00") & ")")
            Sw.WriteLine("(Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                Sw.WriteLine("G90G92X0Y0Z" & Format(RapidZ, "0.000"))
            Else
                Sw.WriteLine("G90G00Z" & Format(RapidZ, "0.000"))
                Sw.WriteLine("G00X0Y0")
            End If
            Sw.WriteLine("S" & Format(Speed, "0"))
            Sw.WriteLine("F" & Format(Feed, "0"))
            Sw.WriteLine("M03")
            '   移動
            If (CentZ - CutterR > 0) Then
                '   Ｚ座標下限が円の中心より大きい時
                SinA = Math.Sin(Angle) : CosA = Math.Cos(Angle)
                ' The traced side is +X when EndY > StartY and -X otherwise.
                If EndY > StartY Then
                    OrgX = RR * CosA
                Else
                    OrgX = -RR * CosA
                End If
                Z1 = NokosiRyo
                Sw.WriteLine("G00X" & Format(OrgX, "0.000") & "Y" & Format(StartY, "0.000"))
                Sw.WriteLine("G00Z" & Format(Z1 + 10, "0.000"))
                Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                Sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                Sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Sw.WriteLine("G00X" & Format(OrgX, "0.000") & "Y" & Format(StartY, "0.000"))
                Sw.WriteLine("G00Z" & Format(Z1 + 10, "0.000"))
                Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                ' Walks the same angle steps as the arc layers, each as one G01 move in X and Z.
                For i = 1 To nx - 1
                    NewSin = SinA * CosG + CosA * SinG
                    NewCos = CosA * CosG - SinA * SinG
                    If EndY > StartY Then
                        OrgX = RR * NewCos
                    Else
                        OrgX = -RR * NewCos
                    End If
                    Z1 = CentZ - RR * NewSin - CutR2
                    Sw.WriteLine("G01X" & Format(OrgX, "0.000") & "Z" & Format(Z1, "0.000"))
                    SinA = NewSin : CosA = NewCos
                Next i
                ' Ends at the bottom centre, then rises straight to NokosiRyo.
                OrgX = 0
                Z1 = CentZ - LengX + NokosiRyo
                Sw.WriteLine("G01X" & Format(OrgX, "0.000") & "Z" & Format(Z1, "0.000"))
                Sw.WriteLine("G01Z" & Format(NokosiRyo, "0.000"))
            Else
                If EndY > StartY Then
                    OrgX = LengX - CutterR
                Else
                    OrgX = CutterR - LengX
                End If
                ' Z2 is the tool-tip height at the arc centre, where the wall ends and the arc
                ' begins.
                Z1 = NokosiRyo : Z2 = CentZ - CutR2
                '   Ｚ座標下限が円の中心より小さい時 （＋の時は縦切削は無し）
                Sw.WriteLine("G00X" & Format(OrgX, "0.000") & "Y" & Format(StartY, "0.000"))
                Sw.WriteLine("G00Z" & Format(Z1 + 10, "0.000"))
                Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                Sw.WriteLine("G01Y" & Format(EndY, "0.000"))
                Sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
                Sw.WriteLine("G00X" & Format(OrgX, "0.000") & "Y" & Format(StartY, "0.000"))
                Sw.WriteLine("G00Z" & Format(Z1 + 10, "0.000"))
                Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                ' Steps down the wall with the same snapping rule as the wall layers of the first
                ' file, so the last Z is exactly Z2.
                Z1 = Z1 - Zkirikomi
                If Z1 < Z2 Then Z1 = Z2
                i = -1
                Do
                    Sw.WriteLine("G01Z" & Format(Z1, "0.000"))
                    If i > 0 Or (Z1 - Z2 > Zkirikomi) Then
                        Z1 = Z1 - Zkirikomi
                    Else
                        Z1 = Z2
                        i = 1
                    End If
                Loop While Z1 >= Z2
                '       円切削
                SinA = 0 : CosA = 1
                ' Here the arc starts at the horizontal, angle 0.
                For i = 1 To nx - 1
                    NewSin = SinA * CosG + CosA * SinG
                    NewCos = CosA * CosG - SinA * SinG
                    If EndY > StartY Then
                        OrgX = RR * NewCos
                    Else
                        OrgX = -RR * NewCos
                    End If
                    Z1 = CentZ - RR * NewSin - CutR2
                    Sw.WriteLine("G01X" & Format(OrgX, "0.000") & "Z" & Format(Z1, "0.000"))
                    SinA = NewSin : CosA = NewCos
                Next i
                OrgX = 0
                Z1 = CentZ - LengX + NokosiRyo
                Sw.WriteLine("G01X" & Format(OrgX, "0.000") & "Z" & Format(Z1, "0.000"))
                Sw.WriteLine("G01Z" & Format(NokosiRyo, "0.000"))
            End If
            Sw.WriteLine("G00Z" & Format(RapidZ, "0.000"))
            Sw.WriteLine("G00X0Y0")
            Sw.WriteLine("M05")
            Sw.WriteLine("M02")
            Sw.WriteLine("%")
            Sw.Close()
            If English = True Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If
        Catch ex As Exception
            ' Closes whichever file was open; a file finished before the failure stays as written,
            ' and the one in progress may be cut short.
            If Sw IsNot Nothing Then Sw.Close()
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' The dialog opens at the current folder, and the text changes only on OK.
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub FormInsideR_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' UslotFlag is set True on load and cleared here.
        UslotFlag = False
        '   終了時データ記録
        Try
            ' Writes 18 lines in the exact order FormInsideR_Load reads them: 16 text fields, then
            ' 1 or 0 for RdoBtnYes and for rdbAll; changing either side means changing the other.
            ' A write failure only shows a message, and closing goes on.
            Dim Sw As New System.IO.StreamWriter(Curdr & "\RMenInsideR.ini")
            Sw.WriteLine(txtDia.Text)
            Sw.WriteLine(txtFeed.Text)
            Sw.WriteLine(txtSpeed.Text)
            Sw.WriteLine(txtZkirikomi.Text)
            Sw.WriteLine(txtNokosi.Text)
            Sw.WriteLine(txtMiniHaba.Text)
            Sw.WriteLine(txtMaxHaba.Text)
            Sw.WriteLine(txtFeedD.Text)
            Sw.WriteLine(txtZrapid.Text)
            Sw.WriteLine(txtCenZ.Text)
            Sw.WriteLine(txtRad.Text)
            Sw.WriteLine(txtYstart.Text)
            Sw.WriteLine(txtYend.Text)
            Sw.WriteLine(txtDir.Text)
            Sw.WriteLine(txtFile.Text)
            Sw.WriteLine(txtFile2.Text)
            If RdoBtnYes.Checked = True Then
                Sw.WriteLine("1")
            Else
                Sw.WriteLine("0")
            End If
            If rdbAll.Checked = True Then
                Sw.WriteLine("1")
            Else
                Sw.WriteLine("0")
            End If
            Sw.Close()
        Catch ex As Exception
            If English = True Then
                MsgBox(Curdr & "RMenInsideR.ini file is can't Write." & vbCrLf & ex.Message, , "Error!")
            Else
                MsgBox(Curdr & "RMenInsideR.iniファイルが書き込めません。" & vbCrLf & ex.Message, , "エラー！")
            End If
        End Try
    End Sub

    Private Sub FormInsideR_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' RMenInsideR.ini sits in the startup folder; it is read here and written on closing.
        Curdr = Application.StartupPath
        UslotFlag = True
        Try
            ' Without the file the fields keep their current values.
            If System.IO.File.Exists(Curdr & "\RMenInsideR.ini") = True Then
                '   データが残っている場合は読み込む。
                Dim Sr As New System.IO.StreamReader(Curdr & "\RMenInsideR.ini")
                txtDia.Text = Sr.ReadLine()
                txtFeed.Text = Sr.ReadLine()
                txtSpeed.Text = Sr.ReadLine()
                txtZkirikomi.Text = Sr.ReadLine()
                txtNokosi.Text = Sr.ReadLine()
                txtMiniHaba.Text = Sr.ReadLine()
                txtMaxHaba.Text = Sr.ReadLine()
                txtFeedD.Text = Sr.ReadLine()
                txtZrapid.Text = Sr.ReadLine()
                txtCenZ.Text = Sr.ReadLine()
                txtRad.Text = Sr.ReadLine()
                txtYstart.Text = Sr.ReadLine()
                txtYend.Text = Sr.ReadLine()
                txtDir.Text = Sr.ReadLine()
                txtFile.Text = Sr.ReadLine()
                txtFile2.Text = Sr.ReadLine()
                ' G92 and all are set here from the last two lines as well as the radio buttons.
                G92 = CInt(Sr.ReadLine())
                all = CInt(Sr.ReadLine())
                If G92 = 1 Then
                    Me.RdoBtnYes.Checked = True
                Else
                    Me.RdoBtnNo.Checked = True
                End If
                If all = 1 Then
                    Me.rdbAll.Checked = True
                Else
                    Me.rdbOutside.Checked = True
                End If
                Sr.Close()
            End If
            ' CInt rounds first, so a centre height of 0.4 counts as not above zero, as does a blank
            ' or non-numeric one, which a first start without RMenInsideR.ini leaves. This line
            ' shares the Try with the file read, so a failed read skips the English relabelling
            ' below.
            If IsNumeric(txtCenZ.Text) AndAlso CInt(txtCenZ.Text) > 0 Then
                Me.PictureBox1.Image = My.Resources.UslotBall2
            Else
                Me.PictureBox1.Image = My.Resources.Uslotball1
            End If
            ' Only the English setting relabels the controls; otherwise they are left as they are.
            If English = True Then
                Me.Text = "U SLOT BALL TOOL"
                Label1.Text = "U SLOT"
                Label3.Text = "BALL TOOL"
                Label2.Text = "A. Diameter:"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "C. Surface Interval:"
                Label31.Text = "D. Remainder:"

                Label35.Text = "Std. Cutting Width:"
                Label33.Text = "Limit Cutting Width:"
                Label36.Text = "Cutter D Feed"

                Label4.Text = "Y Axis Start Point is Free."
                Label19.Text = "H. Rapid Move Height"
                Label20.Text = "I. Arc Center Height"
                Label13.Text = "J. Radius"
                Label27.Text = "K. Y Start Point"
                Label18.Text = "L. Y End Point"

                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                Label15.Text = "Method"
                rdbAll.Text = "All"
                rdbOutside.Text = "Outside"

                Label11.Text = "Check File:"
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
            If English = True Then
                MsgBox(Curdr & "\RMenInsideR.ini can't read." & vbCrLf & ex.Message)
            Else
                MsgBox(Curdr & "\RMenInsideR.iniファイルが読めません。" & vbCrLf & ex.Message)
            End If
        End Try
    End Sub

    Private Sub BtnDisp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        ' Validation runs first so FilePath reflects the current fields; a return of 1 from
        ' ncplot1 is reported as an error and the graph form is not shown.
        Dim fgraph As New FormGraphUmizo

        Try
            If (analysis() = False) Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If (System.IO.File.Exists(FilePath) = False) Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ((ncplot1(FilePath)) = 1) Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        fgraph.ShowDialog()
    End Sub

    Private Sub BtnDispCheck_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        ' Same steps as BtnDisp_Click but for FilePath2, the check program.
        Dim fgraph As New FormGraphUmizo

        Try
            If (analysis() = False) Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If (System.IO.File.Exists(FilePath2) = False) Then
            If English = True Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        If ((ncplot1(FilePath2)) = 1) Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        fgraph.ShowDialog()
    End Sub

    Private Sub btnEditC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        ' Only folder and name are checked, not analysis, so the file opens even with other fields
        ' blank; the quotes keep a path with spaces as one argument.
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        FilePath2 = txtDir.Text & "\" & txtFile2.Text
        Shell(UseEditor & " " & """" & FilePath2 & """" & " ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        ' Same as btnEditC_Click but for the cutting program in FilePath.
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If
        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor & " " & """" & FilePath & """" & " ", AppWinStyle.NormalFocus)
    End Sub

    Private Sub BtnTimeA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim FormNcTime1 As New FormNcTime

        Try
            If (analysis() = False) Then Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If (System.IO.File.Exists(FilePath) = False) Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If
        ' RapidZ goes into Pmd(3) before GetNcTime runs on the cutting program; a return of 1 is
        ' reported as an error and the time form is not shown.
        Pmd(3) = RapidZ
        If (GetNcTime(FilePath) = 1) Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        FormNcTime1.LblFile.Text = txtFile.Text
        FormNcTime1.ShowDialog()
    End Sub

    Private Sub txtCenZ_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCenZ.LostFocus
        ' Same rule as FormInsideR_Load: UslotBall2 only for a numeric centre height that rounds
        ' above 0.
        If IsNumeric(txtCenZ.Text) AndAlso CInt(txtCenZ.Text) > 0 Then
            Me.PictureBox1.Image = My.Resources.UslotBall2
        Else
            Me.PictureBox1.Image = My.Resources.Uslotball1
        End If
    End Sub
End Class
