''' <summary>
''' A Windows form that turns a width, a depth, an inside corner radius and ball-cutter settings
''' into two NC programs. The first is a machining program that steps a ball end mill down a
''' vertical wall and round a quarter-circle corner, with one Y pass per step. The second is a check
''' program that traces the same profile once at the Y start. Generation, display and timing each
''' first call analysis, which validates the text boxes and fills shared values (cutter radius, step
''' angle, file paths and so on) that the rest of the form reads. The inputs are saved to
''' RMenInsideB.ini in the startup folder on closing and restored from it on loading, in the same
''' line order. The display, check and time buttons only work on files that btnExe_Click has already
''' written.
''' </summary>
Public Class FormInsideB
    ''' <summary>
    ''' These are the full paths of the machining file and the check file. analysis rebuilds them
    ''' from txtDir plus the file name boxes, and so do the two edit buttons.
    ''' </summary>
    Dim FilePath, FilePath2 As String

    ''' <summary>
    ''' Validates the inputs and fills the shared globals, returning False after the first error
    ''' message. Non-numeric text is not caught here: CDbl/CInt raise an exception, which btnExe
    ''' and the display and time buttons catch in their Try.
    ''' </summary>
    Private Function analysis()

        ' The test uses Or rather than OrElse, so every box is checked. Any single empty box, the
        ' file name boxes included, stops validation before any conversion is tried.
        If txtZrapid.Text = "" Or txtXHaba.Text = "" Or txtDepth.Text = "" Or _
                   txtRad.Text = "" Or txtYstart.Text = "" Or txtYend.Text = "" Or _
                    txtDia.Text = "" Or txtFeed.Text = "" Or _
                   txtSpeed.Text = "" Or txtNokosi.Text = "" Or txtZkirikomi.Text = "" Or _
                   txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Then
            If English Then
                MsgBox("Fill out the Blank.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' Each value is converted and range-checked in turn, so only the first bad value is
        ' reported. Globals after it keep whatever they held before.
        CutterD = CDbl(txtDia.Text)
        If CutterD <= 0 Then
            If English Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' CutR2 is the ball radius. Adding the remainder to it later gives the distance from the
        ' finished surface to the tool centre.
        CutR2 = CutterD / 2
        NokosiRyo = CDbl(txtNokosi.Text)
        If NokosiRyo < 0 Then
            If English Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' CInt rounds a fractional feed or speed to a whole number, sending .5 to the even
        ' neighbour (2.5 becomes 2).
        Feed = CInt(txtFeed.Text)
        Speed = CInt(txtSpeed.Text)
        If Feed <= 0 Or Speed <= 0 Then
            If English Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        Zkirikomi = CDbl(txtZkirikomi.Text)
        If Zkirikomi <= 0 Then
            If English Then
                MsgBox("Z Down Value is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        RapidZ = CDbl(txtZrapid.Text)
        If RapidZ <= 0 Then
            If English Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        XHaba = CDbl(txtXHaba.Text)
        If XHaba <= 0 Then
            If English Then
                MsgBox("Width Length is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("幅の長さが入っていないか、マイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        Depth = CDbl(txtDepth.Text)
        If Depth <= 0 Then
            If English Then
                MsgBox("Cutting Depth of Material is 0 or Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("切削深さが入っていないか、マイナス値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        CornerRad = CDbl(txtRad.Text)
        If CornerRad < 0 Then
            If English Then
                MsgBox("Corner Radius is Minus Value.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径にマイナスの値が入っています。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' Because CutR2 is positive, this also guarantees CornerRad is above zero, so the division
        ' by CornerRad below cannot divide by zero. It keeps the radius of the ball-centre path
        ' (CornerRad minus CutR2 minus NokosiRyo) at zero or more.
        If CornerRad < CutR2 + NokosiRyo Then
            If English Then
                MsgBox("Corner Radius is less than Cutter R + Remainder.", MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox("コーナー半径が、工具半径＋残し量 より小さいです。", MsgBoxStyle.OkOnly, "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' StartY and EndY are not range-checked, so either order is accepted. Passes run from
        ' StartY toward EndY first.
        StartY = CDbl(txtYstart.Text)
        EndY = CDbl(txtYend.Text)

        'カット方向
        If RdoBtn1way.Checked Then
            way = 1
        Else
            way = 2
        End If
        'G92
        If RdoBtnYes.Checked Then
            G92 = 1
        Else
            G92 = 0
        End If

        ' 円弧半径
        Acorner = CornerRad
        '円弧分割数
        AngR = Zkirikomi / CornerRad
        pai = Math.PI
        ' AngR starts as the angle whose arc on the corner radius equals one Z step. nx rounds the
        ' quarter turn to whole steps, and AngR is then reset so that nx steps span exactly pi/2.
        ' Example: a Z step of 0.5 and a radius of 5 give 0.1 rad; pi/0.2 = 15.7, so nx = 16 and
        ' AngR = pi/32 ≈ 0.0982.
        nx = CInt(pai / (2 * AngR))
        AngR = pai / (2 * nx)
        ' SinG and CosG hold the sine and cosine of one step for the rotation recurrence in
        ' btnExe_Click. That method may overwrite AngR, SinG and CosG for a shorter arc, so
        ' analysis has to run again before each generation, which btnExe_Click does.
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)

        FilePath = txtDir.Text & "\" & txtFile.Text
        FilePath2 = txtDir.Text & "\" & txtFile2.Text

        '切削用境界
        Kozai = New Box(-XHaba - 20, StartY, 0, EndY)

        analysis = True

    End Function

    ''' <summary>
    ''' Writes the machining file and then the check file from the globals set by analysis. The wall
    ''' is at X = -XHaba, the top face at Z = 0 and the floor at Z = -Depth. The ball centre follows
    ''' a circle of radius rr about (dx, dz), and every output Z is the ball tip, one CutR2 below
    ''' the centre.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click
        Dim b, x, z, i, j, k, dx, dz, rr, hr As Double
        Dim y, nc, ia, code, nx2 As Integer
        Dim SinA, CosA, NewSin, NewCos As Double

        Dim sw As System.IO.StreamWriter = Nothing
        Try
            If Not analysis() Then
                Exit Sub
            End If
            ' If either file exists, one prompt covers both. Cancel leaves both untouched because
            ' nothing has been opened yet.
            If IO.File.Exists(FilePath) = True Or IO.File.Exists(FilePath2) = True Then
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
            ' Opening a StreamWriter on a path with no append flag replaces any existing content.
            sw = New System.IO.StreamWriter(FilePath)

            '縦切エリア幅
            i = CutR2 + NokosiRyo
            ' i is the tool-centre offset from the wall and floor. j is how far below Z = 0 the
            ' tip sits when the centre reaches the start of the arc (the negative of dz - CutR2);
            ' when j is positive, a vertical section is cut first, down to -j. Both first branches
            ' compute the same j, for example depth 10, radius 5 and ball 4 give j = 7. The last
            ' branch has no vertical section, and k = Depth + i sets where the arc begins.
            If Depth >= CornerRad Then
                j = Depth - CornerRad + CutR2
                k = CornerRad
            ElseIf (CornerRad - Depth) < CutR2 Then
                j = CutR2 - (CornerRad - Depth)
                k = CornerRad
            Else
                j = 0
                k = Depth + i
            End If

            sw.WriteLine("%")
            sw.WriteLine("(INNER R CHAMFER BALL)")
            sw.WriteLine("(WIDTH " & Format$(XHaba, "0.00") & " DEPTH " & Format$(Depth, "0.00") & " CORNER " & Format$(CornerRad, "0.00") & " R)")

            sw.WriteLine("(BALL " & Format$(CutterD, "0.00") & " PAI  " _
                         & Format$(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format$(Zkirikomi, "0.00") & ")")

            sw.WriteLine("(Y START " & Format$(StartY, "0.00") & "  Y END " & _
                                       Format$(EndY, "0.00") & ")")

            ' In G92 mode the current position is declared as X0 Y0 at the rapid height. Otherwise
            ' the program moves in absolute coordinates to the rapid height and then to X0 Y0.
            If G92 = 1 Then
                sw.WriteLine("G90G92X0Y0Z" & Format$(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00Z" & Format$(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If

            sw.WriteLine("S" & Format$(Speed, "0"))
            sw.WriteLine("F" & Format$(Feed, "0"))
            sw.WriteLine("M03")
            If j > 0 Then
                sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                ' x keeps the ball centre one radius plus the remainder off the wall. The first
                ' pass is one Z step below the remainder level, clamped to the bottom b = -j.
                x = i - XHaba
                z = NokosiRyo - Zkirikomi
                b = -j
                If z < b Then
                    z = b
                End If
                y = 1
                nc = 1
                code = -1
                ' Each pass is written before z steps down. Once one step or less is left above b,
                ' z is set to b and code is raised, so the last pass runs exactly at b and the
                ' next step falls below b and ends the loop. Example: remainder 0, Z step 2 and j
                ' = 5 give passes at -2, -4 and -5.
                Do
                    ' In one-way mode every pass approaches at StartY, rapids to 10 above the pass
                    ' depth, feeds down, cuts to EndY and retracts to the rapid height.
                    If way = 1 Then
                        sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                        sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                        sw.WriteLine("G01Z" & Format$(z, "0.000"))
                        sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                        sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
                    Else
                        ' In zigzag mode only the first pass approaches from above. Later passes
                        ' feed straight down at the Y end the previous pass reached, and y flips
                        ' sign so the cut direction alternates.
                        If nc = 1 Then
                            sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                            sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                            sw.WriteLine("G01Z" & Format$(z, "0.000"))
                        Else
                            sw.WriteLine("G01Z" & Format$(z, "0.000"))
                        End If
                        If y > 0 Then
                            sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                        Else
                            sw.WriteLine("G01Y" & Format$(StartY, "0.000"))
                        End If
                        y = y * -1
                    End If
                    nc = nc + 1
                    If code > 0 Or z - b > Zkirikomi Then
                        z = z - Zkirikomi
                    Else
                        z = b
                        code = 1
                    End If
                Loop While (z >= b)
                ' Zigzag passes never retract, so a single retract follows the last one.
                If way = 2 Then
                    sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
                End If
            End If
            sw.WriteLine("( ----------------- R CUT ------------------ )")
            ' rr is the radius of the circle the ball centre follows: the corner radius less the
            ' ball radius and the remainder.
            rr = CornerRad - i

            dx = CornerRad - XHaba  ' X方向中心位置
            dz = CornerRad - Depth

            ' With no vertical section, the arc starts at angle hr, chosen so the centre height dz
            ' - rr*sin(hr) equals i, which puts the tip at NokosiRyo. Example: radius 10, depth 3,
            ' ball 4 and remainder 0.5 give i = 2.5, rr = 7.5 and sin(hr) = 4.5/7.5 = 0.6, so hr ≈
            ' 0.644 rad. With a vertical section the arc starts at angle 0, where the centre sits
            ' at the last vertical pass.
            If j = 0 Then
                hr = Math.Asin((CornerRad - k) / rr)
                ' nx2 is worked out from the AngR that analysis left. AngR is then reset so that
                ' nx2 equal steps run from hr to pi/2, and the step sine and cosine are recomputed
                ' to match.
                nx2 = CInt((pai / 2 - hr) / AngR)
                AngR = (pai / 2 - hr) / nx2
                SinG = Math.Sin(AngR)
                CosG = Math.Cos(AngR)
                SinA = Math.Sin(hr)
                CosA = Math.Cos(hr)
            Else
                nx2 = nx
                SinA = 0
                CosA = 1
            End If

            y = 1 : nc = 1
            ' Each iteration advances the angle by one step, applying the angle-addition formulas
            ' to the previous sine and cosine instead of calling a trig function per point. Points
            ' run from one step past the start to one step short of pi/2. The start point is not
            ' cut here, and the pi/2 end point is written separately below.
            For ia = 1 To nx2 - 1
                NewSin = SinA * CosG + CosA * SinG
                NewCos = CosA * CosG - SinA * SinG
                ' These are the centre X and tip Z at the new angle: X moves from the wall offset
                ' toward dx, and Z moves down toward the floor.
                x = dx - rr * NewCos
                z = dz - rr * NewSin - CutR2
                If way = 1 Then
                    sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                    sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                    sw.WriteLine("G01Z" & Format$(z, "0.000"))
                    sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                    sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
                Else
                    If nc = 1 Then
                        sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                        sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                        sw.WriteLine("G01Z" & Format$(z, "0.000"))
                    Else
                        ' Later zigzag passes feed diagonally to the next arc point at the current
                        ' Y end without lifting.
                        sw.WriteLine("G01X" & Format$(x, "0.000") & "Z" & Format$(z, "0.000"))
                    End If
                    If y > 0 Then
                        sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                    Else
                        sw.WriteLine("G01Y" & Format$(StartY, "0.000"))
                    End If
                    y = y * -1
                End If
                nc = nc + 1
                SinA = NewSin
                CosA = NewCos
            Next
            ' The end point is set exactly at angle pi/2 rather than by the recurrence, so
            ' rounding cannot leave the floor short. Centre X is dx and tip Z is dz - rr - CutR2 =
            ' -Depth + NokosiRyo.
            x = dx
            z = -Depth + NokosiRyo
            If way = 1 Then
                sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                sw.WriteLine("G01Z" & Format$(z, "0.000"))
                sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
            Else
                ' Zigzag mode carries on from the last arc pass without an approach move.
                sw.WriteLine("G01X" & Format$(x, "0.000") & "Z" & Format$(z, "0.000"))
                If y > 0 Then
                    sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                Else
                    sw.WriteLine("G01Y" & Format$(StartY, "0.000"))
                End If
            End If
            If way = 2 Then
                sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
            End If

            ' The program returns to X0 Y0 at the rapid height, stops the spindle with M05 and
            ' ends with M02.
            sw.WriteLine("G00X0Y0")
            sw.WriteLine("M05")

            sw.WriteLine("M02")
            sw.WriteLine("%")
            ' The first file is closed before the second is opened, so sw holds only one open file
            ' at a time.
            sw.Close()

            '   check -----------------------
            sw = New System.IO.StreamWriter(FilePath2)
            ' The check program has the same header and start-up, but it traces the cross-section
            ' once at StartY instead of cutting it pass by pass.
            sw.WriteLine("%")
            sw.WriteLine("(CHECK INNER R CHAMFER BALL)")
            sw.WriteLine("(WIDTH " & Format$(XHaba, "0.00") & " DEPTH " & Format$(Depth, "0.00") & " CORNER " & Format$(CornerRad, "0.00") & " R)")

            sw.WriteLine("(BALL " & Format$(CutterD, "0.00") & " PAI  " _
                         & Format$(NokosiRyo, "0.00") & " REMAINDER  Z DOWN " & Format$(Zkirikomi, "0.00") & ")")

            sw.WriteLine("(Y START " & Format$(StartY, "0.00") & "  Y END " & _
                                       Format$(EndY, "0.00") & ")")

            If G92 = 1 Then
                sw.WriteLine("G90G92X0Y0Z" & Format$(RapidZ, "0.000"))
            Else
                sw.WriteLine("G90G00Z" & Format$(RapidZ, "0.000"))
                sw.WriteLine("G00X0Y0")
            End If

            sw.WriteLine("S" & Format$(Speed, "0"))
            sw.WriteLine("F" & Format$(Feed, "0"))

            sw.WriteLine("M03")
            ' Feeds one Y pass at the remainder level to show the Y extent, returns to StartY and
            ' drops to that level again. It then descends the wall in Z-only steps, using the same
            ' clamp-and-final-pass rule as the machining loop.
            If j > 0 Then
                sw.WriteLine("( ----------------- VERTICAL CUT ------------------ )")
                x = i - XHaba
                z = NokosiRyo
                b = -j
                sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                sw.WriteLine("G01Z" & Format$(z, "0.000"))
                sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
                sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                sw.WriteLine("G01Z" & Format$(z, "0.000"))
                z = NokosiRyo - Zkirikomi
                If z < b Then
                    z = b
                End If
                code = -1
                Do
                    sw.WriteLine("G01Z" & Format$(z, "0.000"))
                    If code > 0 Or (z - b > Zkirikomi) Then
                        z = z - Zkirikomi
                    Else
                        z = b
                        code = 1
                    End If
                Loop While (z >= b)
            End If
            sw.WriteLine("( ----------------- R CUT ------------------ )")

            rr = CornerRad - i

            dx = CornerRad - XHaba  ' X方向中心位置
            dz = CornerRad - Depth

            ' Without a vertical section, the Y pass and return are made at the arc start hr,
            ' where the tip is at the remainder level. AngR still holds the value the machining
            ' section set, so nx2 comes out the same.
            If j = 0 Then
                hr = Math.Asin((CornerRad - k) / rr)
                nx2 = CInt((pai / 2 - hr) / AngR)
                AngR = (pai / 2 - hr) / nx2
                SinG = Math.Sin(AngR)
                CosG = Math.Cos(AngR)
                SinA = Math.Sin(hr)
                CosA = Math.Cos(hr)

                ' This is the centre X at angle hr, the first point of the traced arc.
                x = dx - rr * CosA
                z = NokosiRyo
                b = -j
                sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                sw.WriteLine("G01Z" & Format$(z, "0.000"))
                sw.WriteLine("G01Y" & Format$(EndY, "0.000"))
                sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
                sw.WriteLine("G00X" & Format$(x, "0.000") & "Y" & Format$(StartY, "0.000"))
                sw.WriteLine("G00Z" & Format$(z + 10, "0.000"))
                sw.WriteLine("G01Z" & Format$(z, "0.000"))
            Else
                nx2 = nx
                SinA = 0
                CosA = 1
            End If

            ' The arc points are fed as one continuous X-Z contour at StartY, ending on the exact
            ' floor point below.
            For ia = 1 To nx2 - 1
                NewSin = SinA * CosG + CosA * SinG
                NewCos = CosA * CosG - SinA * SinG
                x = dx - rr * NewCos
                z = dz - rr * NewSin - CutR2

                sw.WriteLine("G01X" & Format$(x, "0.000") & "Z" & Format$(z, "0.000"))
                SinA = NewSin
                CosA = NewCos

            Next
            x = dx
            z = -Depth + NokosiRyo
            sw.WriteLine("G01X" & Format$(x, "0.000") & "Z" & Format$(z, "0.000"))

            ' M01 is an optional stop. It comes before the M03, the retract and the program end.
            sw.WriteLine("M01")
            sw.WriteLine("M03")
            sw.WriteLine("G00Z" & Format$(RapidZ, "0.000"))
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
            ' Closes whichever file was open when the exception happened; a file already finished
            ' stays written. The message also reports conversion errors raised inside analysis.
            If sw IsNot Nothing Then sw.Close()
            MsgBox(ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' The dialog opens at the current folder, and the box stays unchanged on Cancel.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()


    End Sub


    ''' <summary>
    ''' Saves sixteen values, one per line, in the order FormInsideB_Load reads them back. The radio
    ''' buttons are stored as 1/0 for G92 and 1/2 for direction. InBallFlag is cleared here and set
    ''' on load.
    ''' </summary>
    Private Sub FormInsideB_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        InBallFlag = False

        Try
            ' A write failure is reported, but the form still closes.
            Dim sw As New System.IO.StreamWriter(Curdr & "\RMenInsideB.ini")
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
            If RdoBtnYes.Checked Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("0")
            End If
            If RdoBtn1way.Checked Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("2")
            End If
            sw.Close()
        Catch ex As Exception
            If English Then
                MsgBox(Curdr & "RMenInsideB.ini file is can't Write." & vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "Error!")
            Else
                MsgBox(Curdr & "RMenInsideB.iniファイルが書き込めません。" & vbCrLf + ex.Message, MsgBoxStyle.OkOnly, "エラー！")
            End If
        End Try
    End Sub

    Private Sub FormInsideB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Curdr is set first because the ini read here, FormClosing and btnRead_Click all build
        ' their paths from it.
        Curdr = Application.StartupPath
        InBallFlag = True
        Try
            ' Lines are read in the order FormInsideB_FormClosing writes them. In a shorter file,
            ' the boxes after the last line are left empty, because ReadLine returns Nothing at
            ' the end of the file.
            If IO.File.Exists(Curdr & "\RMenInsideB.ini") Then
                Dim sr As New System.IO.StreamReader(Curdr & "\RMenInsideB.ini")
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

                ' Any stored value other than 1 selects No for G92; likewise, any direction value
                ' other than 1 selects two-way.
                G92 = CInt(sr.ReadLine)
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                way = CInt(sr.ReadLine)
                If way = 1 Then
                    RdoBtn1way.Checked = True
                Else
                    RdoBtn2way.Checked = True
                End If
                sr.Close()
            End If

            ' Labels switch to English only when the English flag is set. Because this sits in the
            ' same Try as the ini read, a read error skips the relabelling.
            If English Then

                Me.Text = "INSIDE R CHAMFER  BALL ENDMILL"
                Label1.Text = "INSIDE R"
                Label3.Text = "BALL"
                Label10.Text = "A. Diameter:"
                Label9.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label13.Text = "C. Surface Interval:"
                Label8.Text = "D. Remainder:"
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
                MsgBox(Curdr & "\RMenInsideB.ini can't read." & vbCrLf + ex.Message)
            Else
                MsgBox(Curdr & "\RMenInsideB.iniファイルが読めません。" & vbCrLf + ex.Message)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' analysis runs here only to validate the inputs and rebuild FilePath, and a conversion error
    ''' is shown and stops the click. A return of 1 from ncplot2 is treated as a failure; otherwise
    ''' the graph form opens modally.
    ''' </summary>
    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        Dim form2 As New FormGraphMenInside

        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
                Exit Sub
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
                Exit Sub
            End If
        End If
        If ncplot2(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
                Exit Sub
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
                Exit Sub
            End If
        End If
        form2.ShowDialog()

    End Sub

    ''' <summary>
    ''' Works like BtnDisp_Click, but for the check file in FilePath2.
    ''' </summary>
    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        Dim form2 As New FormGraphMenInside

        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If IO.File.Exists(FilePath2) = False Then
            If English Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
                Exit Sub
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
                Exit Sub
            End If
        End If
        If ncplot2(FilePath2) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
                Exit Sub
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
                Exit Sub
            End If
        End If
        form2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Only the folder and the check file name are needed here. The path is quoted so the editor
    ''' receives it as one argument even when it contains spaces.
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
        Shell(UseEditor & " " & """" & FilePath2 & """" & " ", AppWinStyle.NormalFocus)

    End Sub

    ''' <summary>
    ''' Only the folder and the machining file name are needed, and the path is quoted for the same
    ''' reason as in btnEditC_Click.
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

        FilePath = txtDir.Text & "\" & txtFile.Text
        Shell(UseEditor & " " & """" & FilePath & """" & " ", AppWinStyle.NormalFocus)

    End Sub

    ''' <summary>
    ''' The rapid height goes into Pmd(3) before GetNcTime runs on the file. A return of 1 is
    ''' treated as a failure; on success the file name is shown on the timing form.
    ''' </summary>
    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim form2 As New FormNcTime

        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If IO.File.Exists(FilePath) = False Then
            If English Then
                MessageBox.Show("There is no NC file.", "Confirmation")
                Exit Sub
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
                Exit Sub
            End If
        End If
        Pmd(3) = RapidZ
        If GetNcTime(FilePath) = 1 Then
            If English Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
                Exit Sub
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
                Exit Sub
            End If
        End If

        form2.LblFile.Text = txtFile.Text
        form2.ShowDialog()
    End Sub

    Private Sub Label25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label25.Click

    End Sub

    ''' <summary>
    ''' Imports part geometry from RMenInside.ini: the first nine lines are skipped, and lines ten
    ''' to fifteen fill the rapid height, width, depth, corner radius and Y range. If the file is
    ''' missing, nothing happens.
    ''' </summary>
    Private Sub btnRead_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRead.Click
        If IO.File.Exists(Curdr & "\RMenInside.ini") = True Then
            Dim ii As Integer
            Dim sr As New System.IO.StreamReader(Curdr & "\RMenInside.ini")
            For ii = 1 To 9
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

    Private Sub Label36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label36.Click

    End Sub

End Class
