' Turns the dimensions typed into this form for an inner cut with two walls, a depth and a corner
' radius into three G-code files in one folder: a layered roughing program, a single-level
' base-plane program, and a check program that traces the +X wall and arc profile. analysis
' range-checks every box into shared variables and builds the paths, and each handler that needs
' numbers calls it first. btnExe_Click then writes the main, base-plane and check files in that
' order, reusing one pass-planning pattern for each depth level. Values persist in
' RMenInside2.ini, written on closing and read back on loading in the same 21-line order.
Imports System.IO

Public Class FormInside2
    ''' <summary>
    ''' These hold the full paths of the main program, the check program and the base-plane program.
    ''' Each is built as txtDir plus "\" plus a file name box. analysis sets all three, and each
    ''' edit button rebuilds only its own path before launching the editor.
    ''' </summary>
    Dim FilePath As String
    Dim FilePath2 As String
    Dim FilePath3 As String

    ''' <summary>
    ''' Returns True only when every box is filled and each value passes its range rule. At the
    ''' first failing rule it shows a message in the language chosen by English and returns False,
    ''' leaving later values unread. CDbl and CInt throw on text that is not a number, so every
    ''' caller wraps the call in Try. With no As clause the result is an Object holding a Boolean,
    ''' which callers test with Not.
    ''' </summary>
    Private Function analysis()
        ' All twenty boxes, including the folder and the three file names, must be non-empty. A
        ' numeric box holding only spaces passes this test and then throws in its conversion
        ' below.
        If txtZrapid.Text = "" Or txtXHaba.Text = "" Or txtDepth.Text = "" Or _
           txtRad.Text = "" Or txtYstart.Text = "" Or txtYend.Text = "" Or _
           txtDia.Text = "" Or txtCornerR.Text = "" Or txtFeed.Text = "" Or _
           txtSpeed.Text = "" Or txtMiniHaba.Text = "" Or txtNokosi.Text = "" Or txtMaxHaba.Text = "" Or txtZkirikomi.Text = "" Or _
           txtRmenPitch.Text = "" Or txtFeedD.Text = "" Or txtDir.Text = "" Or txtFile.Text = "" Or txtFile2.Text = "" Or txtFile3.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Blank.", , "Error!")
            Else
                MsgBox("空白の項目があります。空白を埋めてください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' The diameter is checked before CutR2 is derived from it, because every later X offset in
        ' btnExe_Click is built from CutR2.
        CutterD = CDbl(txtDia.Text)
        If CutterD <= 0 Then
            If English = True Then
                MsgBox("Cutter Diameter is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("工具径が入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        CutR2 = CutterD / 2.0
        ' NokosiRyo may be zero but not negative. btnExe_Click adds it to CutR2 for every wall
        ' offset and lifts the last level to -Depth + NokosiRyo.
        NokosiRyo = CDbl(txtNokosi.Text)
        If NokosiRyo < 0 Then
            If English = True Then
                MsgBox("Remainder is Minus Value. Input Plus Value.", , "Error!")
            Else
                MsgBox("残し量に、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        Corner = CDbl(txtCornerR.Text)
        If Corner <= 0 Then
            If English = True Then
                MsgBox("Corner R is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("コーナーＲが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If
        ' CInt rounds rather than truncates, with halves going to the even neighbour. So "0.4"
        ' becomes 0 and is rejected below, while "2.5" becomes 2.
        Feed = CInt(txtFeed.Text)
        Speed = CInt(txtSpeed.Text)
        FeedD = CInt(txtFeedD.Text)
        If Feed <= 0 Or Speed <= 0 Or FeedD <= 0 Then
            If English = True Then
                MsgBox("Feed Rate or Spindle Speed is Zero, or Minus Value.", , "Error!")
            Else
                MsgBox("送り速度、または回転数が、０かマイナスです。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        Zkirikomi = CDbl(txtZkirikomi.Text)
        If Zkirikomi <= 0 Then
            If English = True Then
                MsgBox("Z Down Value is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("Ｚ切り込み量が、０かマイナスです。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' The standard width must be strictly positive and strictly below the limit width. The
        ' pass planner first divides by Xkirikomi and adds one extra pass only when the resulting
        ' step exceeds XMaxkiri.
        Xkirikomi = CDbl(txtMiniHaba.Text)
        XMaxkiri = CDbl(txtMaxHaba.Text)
        If Xkirikomi <= 0 Or Xkirikomi >= XMaxkiri Then
            If English = True Then
                MsgBox("Input  0 < Standard Cutting Width < Limit Cutting Width", , "Error!")
            Else
                MsgBox("０＜標準切削幅＜最大切削幅　で入力してください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        Rpitch = CDbl(txtRmenPitch.Text)
        If Rpitch <= 0 Then
            If English = True Then
                MsgBox("Divide Length of Corner circumference is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("Ｒ面ピッチが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        RapidZ = CDbl(txtZrapid.Text)
        If RapidZ <= 0 Then
            If English = True Then
                MsgBox("Rapid Move Z Height is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("早送り高さ＞０ で入力してください。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        XHaba = CDbl(txtXHaba.Text)
        If XHaba <= 0 Then
            If English = True Then
                MsgBox("Width Length is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("幅の長さが入っていないか、マイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        Depth = CDbl(txtDepth.Text)
        If Depth <= 0 Then
            If English = True Then
                MsgBox("Cutting Depth of Material is 0 or Minus Value.", , "Error!")
            Else
                MsgBox("切削深さが入っていないか、マイナス値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        CornerRad = CDbl(txtRad.Text)
        ' Unlike Corner, CornerRad may be zero. That value falls into the Corner >= CornerRad
        ' branch in btnExe_Click and produces only vertical passes.
        If CornerRad < 0 Then
            If English = True Then
                MsgBox("Corner Radius is Minus Value.", , "Error!")
            Else
                MsgBox("コーナー半径にマイナスの値が入っています。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' The width must exceed the cutter diameter and be at least CutterD - 2*Corner +
        ' 2*CornerRad. For CutterD 10, Corner 2 and CornerRad 5 that bound is 16, so a width of 15
        ' is refused even though it exceeds the diameter.
        If XHaba < (CutterD - Corner * 2) + (CornerRad * 2) Or XHaba <= CutterD Then
            If English = True Then
                MsgBox("This cutter can't cut for Input Width and Corer R.", , "Error!")
            Else
                MsgBox("この工具では、指定された幅とコーナー半径の切削ができません。", , "エラー！")
            End If
            analysis = False
            Exit Function
        End If

        ' The Y limits are not ordered. Every pass planner tests EndY > StartY to pick its
        ' directions, so the programs can run in either Y sense.
        StartY = CDbl(txtYstart.Text)
        EndY = CDbl(txtYend.Text)

        ' With G92 = 1 every program opens with a G92 coordinate set at X0Y0 and the rapid height.
        ' Otherwise each program rapids to that height and then to X0Y0.
        If RdoBtnYes.Checked = True Then
            G92 = 1
        Else
            G92 = 0
        End If

        ' Acorner is the larger of CornerRad and Corner. It drives the angle step below and the X
        ' extent of the base-plane program.
        If CornerRad > Corner Then
            Acorner = CornerRad
        Else
            Acorner = Corner
        End If

        ' The angle step is rounded so that a quarter turn splits into a whole number nx of steps.
        ' With Rpitch 0.5 and Acorner 5, AngR starts at 0.1, pi / 0.2 = 15.71 rounds to nx = 16,
        ' and AngR becomes pi / 32 = 0.0982 before SinG and CosG are taken.
        AngR = Rpitch / Acorner
        pai = Math.PI
        nx = CInt(pai / (2.0 * AngR))
        AngR = pai / (2 * nx)
        SinG = Math.Sin(AngR)
        CosG = Math.Cos(AngR)

        ' These paths are rebuilt on every call. The display and time buttons therefore use the
        ' names currently typed, not those in place when the files were written.
        FilePath = txtDir.Text + "\" + txtFile.Text
        FilePath2 = txtDir.Text + "\" + txtFile2.Text
        FilePath3 = txtDir.Text + "\" + txtFile3.Text

        ' Kozai spans the width plus 30 on each side in X, and StartY to EndY in Y. It is the last
        ' value set, so it is replaced only when every check has passed.
        Kozai = New Box(-XHaba / 2 - 30.0, StartY, XHaba / 2 + 30.0, EndY)
        analysis = True
    End Function

    ''' <summary>
    ''' Generates all three programs from the values analysis leaves in the shared variables. Any
    ''' exception, from number conversion or from file I/O, lands in the Catch. Files already
    ''' finished before the failure stay on disk.
    ''' </summary>
    Private Sub btnExe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExe.Click

        Dim i As Integer
        Dim j1 As Double
        Dim j2 As Double
        Dim x1 As Double
        Dim x0 As Double
        Dim Xrad As Double
        Dim ak0 As Double
        Dim ak00 As Double
        Dim yb As Double
        Dim zp As Double
        Dim Zvert As Double
        Dim len1 As Double
        Dim SA As Double
        Dim DZ As Double
        Dim NumK As Integer
        Dim NumR As Integer
        Dim F As Integer
        Dim Ysign As Integer
        Dim CutR As Integer
        Dim Zstop As Integer
        ' X(1) to X(6) are filled and read only by the R revision block. XA(1) to XA(NumK) are
        ' refilled for every level by the ordering loops and then read by the pass loops.
        Dim X(6) As Double
        Dim XA(20) As Double
        Dim YFeed As Double
        ' Declared outside Try so that the Catch can close whichever of the three files is open
        ' when an exception occurs.
        Dim writer As StreamWriter = Nothing
        Try

            ' analysis also sets FilePath, FilePath2 and FilePath3 used below. When it returns
            ' False it has already shown its own message.
            If Not analysis() Then

                Exit Sub


            End If

            ' One confirmation covers all three files. Cancel stops before any file is opened, and
            ' OK lets StreamWriter replace every existing one.
            If File.Exists(FilePath) = True Or File.Exists(FilePath2) = True Or File.Exists(FilePath3) = True Then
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

            Dim lastx As Double
            Dim thisx0 As Double

            writer = New StreamWriter(FilePath)


            ' CutterR = CutR2 + NokosiRyo is the distance every wall position keeps from a wall,
            ' and YFeed is twice that. len1 is Corner + NokosiRyo and x1 is CutR2 - Corner. With
            ' CutterD 10, NokosiRyo 0.2 and Corner 2 these give CutterR 5.2, YFeed 10.4, len1 2.2
            ' and x1 3.
            CutterR = CutR2 + NokosiRyo
            YFeed = CutterR * 2.0
            len1 = Corner + NokosiRyo
            x1 = CutR2 - Corner
            ' Splits the depth into a straight part Zvert and an arc part flagged by Xrad. If
            ' Corner >= CornerRad, only vertical passes run, down to Depth - NokosiRyo. With Depth
            ' 20, CornerRad 5 and Corner 2 the straight part is 20 - 5 + 2 = 17. With Depth 4 and
            ' the same radii it is 2 - 1 = 1. With CornerRad 10 and Depth 4, Zvert is 0 and Xrad
            ' is 6, so the arc covers the whole depth.
            If Depth >= CornerRad Or Corner >= CornerRad Then
                If Corner >= CornerRad Then
                    Zvert = Depth - NokosiRyo
                    Xrad = 0
                Else
                    Zvert = Depth - CornerRad + Corner
                    Xrad = CornerRad
                End If
            Else
                If (CornerRad - Depth) < Corner Then
                    Zvert = Corner - (CornerRad - Depth)
                    Xrad = CornerRad
                Else
                    Zvert = 0.0
                    Xrad = Depth + Corner
                End If
            End If

            ' Each program starts with % and parenthesised comment lines recording the input
            ' values. The main and check files write the same header apart from the title.
            writer.WriteLine("%")
            writer.WriteLine("(BOTH SIDE INNER CUT)")
            writer.WriteLine("(" & "WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & Format(CornerRad, "0.00") & " R" & ")")
            writer.WriteLine("(" & "RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R" & ")")
            writer.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER " & " Z DOWN " & Format(Zkirikomi, "0.00") & " R DOWN " & Format(Rpitch, "0.00") & ")")
            writer.WriteLine("(" & "Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                writer.WriteLine("G90G92" + "X0Y0" + "Z" + Format(RapidZ, "0.000"))
            Else
                writer.WriteLine("G90G00" + "Z" + Format(RapidZ, "0.000"))
                writer.WriteLine("G00" + "X0Y0")
            End If
            ' Spindle speed and feed are set before M03 starts the spindle.
            writer.WriteLine("S" + Format(Speed, "0"))
            writer.WriteLine("F" + Format(Feed, "0"))
            writer.WriteLine("M03")

            ' Straight wall section, cut in Z levels from one step under NokosiRyo down to -Zvert.
            ' It is skipped when Zvert is 0.
            If Zvert > 0 Then
                writer.WriteLine("( ----------------- VERTICAL CUT ------------------ )")

                ' j2 is the span between the two wall positions of the tool centre, ak00 - CutterR
                ' and its mirror. For a width of 30 and CutterR 5.2 it is 19.6.
                j2 = XHaba - YFeed
                ak00 = XHaba / 2.0
                ak0 = -ak00
                ' The first level is one Zkirikomi below NokosiRyo, clamped so that it never lies
                ' below the section bottom DZ = -Zvert.
                zp = NokosiRyo - Zkirikomi
                DZ = -Zvert
                If zp < DZ Then
                    zp = DZ
                End If
                ' NumK starts as the number of Xkirikomi-wide intervals in j2, with a minimum of
                ' 1. If the even step yb exceeds XMaxkiri, one interval is added. NumK then
                ' becomes the number of positions, one more than the intervals. For j2 19.6,
                ' Xkirikomi 4 and XMaxkiri 6 this gives Fix(4.9) = 4 intervals, yb 4.9 and 5
                ' positions. NumK is therefore at least 2.
                NumK = Fix(j2 / Xkirikomi)
                If NumK = 0 Then NumK = 1
                yb = j2 / NumK
                If yb > XMaxkiri Then
                    NumK = NumK + 1
                    yb = j2 / NumK
                End If
                NumK = NumK + 1

                ' The parity of NumK and the Y sense pick which wall is taken first. The result is
                ' that the +X wall pass always moves in +Y and the -X wall pass in -Y, whichever
                ' way StartY and EndY are ordered.
                CutR = NumK Mod 2
                If EndY > StartY Then
                    If CutR = 0 Then
                        Ysign = -1
                    Else
                        Ysign = 1
                    End If
                Else
                    If CutR = 0 Then
                        Ysign = 1
                    Else
                        Ysign = -1
                    End If
                End If
                ' Fills XA from the outside in. Going from i = NumK down, each step takes the next
                ' position alternately from the -X side (ak0 + CutterR, then ak0 moves in by yb)
                ' and from the +X side. XA(1) receives the one position left between the two
                ' converging bounds. With the 5 positions above and EndY > StartY, XA is 0, -4.9,
                ' 4.9, -9.8, 9.8, so cutting starts in the middle and ends on the walls.
                For i = NumK To 1 Step -1
                    If i = 1 And NumK > 2 Then
                        XA(i) = (ak00 + ak0) / 2.0
                    Else
                        If Ysign < 0 Then
                            XA(i) = ak0 + CutterR
                            ak0 = ak0 + yb
                        Else
                            XA(i) = ak00 - CutterR
                            ak00 = ak00 - yb
                        End If
                        Ysign = Ysign * -1
                    End If
                Next

                ' Zstop = -1 means the bottom has not been reached yet. It becomes 1 once a level
                ' has been clamped to DZ.
                Zstop = -1

                ' Each iteration cuts one level: rapid to XA(1) at StartY, rapid to 10 above the
                ' level, feed down, zig-zag across all positions, then rapid up to RapidZ.
                Do
                    Ysign = 1
                    For F = 1 To NumK
                        ' Only the first traverse of a level uses FeedD. The F word on the
                        ' following line restores Feed for the rest of the level.
                        If F = 1 Then
                            writer.WriteLine("G00" + "X" + Format(XA(F), "0.000") + "Y" + Format(StartY, "0.000"))
                            writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                            writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                            writer.WriteLine("G01" + "Y" + Format(EndY, "0.000") + "F" + Format(FeedD, "0"))
                            writer.WriteLine("F" + Format(Feed, "0"))
                        Else
                            writer.WriteLine("G01" + "X" + Format(XA(F), "0.000"))
                            If Ysign > 0.0 Then
                                writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                            Else
                                writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                            End If
                        End If
                        ' Ysign flips after every pass, so odd passes end at EndY and even passes
                        ' end at StartY.
                        Ysign = Ysign * -1.0
                    Next F
                    writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))
                    ' Steps down by Zkirikomi while more than one step remains above DZ. Otherwise
                    ' the next level is DZ itself, and Zstop ends the loop after that level. With
                    ' NokosiRyo 0.2, Zkirikomi 3 and Zvert 7 the levels are -2.8, -5.8 and -7.
                    If Zstop > 0 Or (zp - DZ) > Zkirikomi Then
                        zp = zp - Zkirikomi
                    Else
                        zp = DZ
                        Zstop = 1
                    End If
                Loop Until (zp < DZ)


            End If 'Vertical Cut

            ' Arc section. Its levels follow a circular profile starting at the bottom of the
            ' straight part, or at the top when Zvert is 0, and ending at -Depth + NokosiRyo.
            If Xrad > 0 Then

                writer.WriteLine("( ----------------- R CUT ------------------ )")
                ' SA = CornerRad - Corner - NokosiRyo is the radius of the circle that the level
                ' positions follow. CornerRad 5, Corner 2 and NokosiRyo 0.2 give SA 2.8.
                SA = CornerRad - len1
                ak00 = XHaba / 2.0

                ' NumR is the number of arc levels, rounded up. It is (Depth - NokosiRyo) / Rpitch
                ' when the arc covers the whole depth, otherwise SA / Rpitch: for example, 2.8 /
                ' 0.5 gives Fix 5, plus one for the remainder 0.3, making 6. Depth + len1 -
                ' CornerRad equals Depth - SA, which puts the starting height of the circle at zp
                ' = NokosiRyo.
                If Zvert = 0 Then
                    NumR = Fix((Depth - NokosiRyo) / Rpitch)
                    DZ = Depth + len1 - CornerRad
                    If Depth - NokosiRyo - NumR * Rpitch > 0 Then
                        NumR = NumR + 1
                    End If
                Else
                    NumR = Fix((SA) / Rpitch)
                    DZ = 0
                    If SA - NumR * Rpitch > 0 Then
                        NumR = NumR + 1
                    End If
                End If

                ' Covers levels 1 to NumR - 1. The bottom level, with j1 = 0, is written after the
                ' loop.
                For F = 1 To NumR - 1

                    DZ = DZ - Rpitch
                    ' Each level lowers DZ by Rpitch. x0 = DZ / SA runs from 0 toward -1, while j1
                    ' = sqrt(1 - x0²) runs from 1 toward 0. With SA 2.8 the first level has DZ
                    ' -0.5, x0 -0.179 and j1 0.984.
                    x0 = DZ / SA

                    j1 = Math.Sqrt(1 - x0 * x0)

                    ' lastx and ak0 are the -X and +X extreme tool-centre positions at this level.
                    ' At j1 = 1, ak0 equals ak00 - CutterR, the straight wall position, and at j1
                    ' = 0 it equals the bottom value used after the loop. Width 30, CutterD 10,
                    ' Corner 2, CornerRad 5, NokosiRyo 0.2 and j1 0.984 give lastx = 5 - 15 -
                    ' 2.755 + 3 = -9.755.
                    lastx = CornerRad - ak00 - SA * j1 + x1

                    ak0 = -lastx
                    ' Because SA * x0 equals DZ, zp is -Zvert + DZ. The first arc level therefore
                    ' continues straight on from the vertical part: -17.5 after a vertical bottom
                    ' of -17.
                    zp = CornerRad - Depth + SA * x0 - Corner
                    ' The positions are symmetric about X0, so the span is twice ak0 and the same
                    ' pass planning as the vertical section applies.
                    j2 = ak0 * 2
                    NumK = Fix(j2 / Xkirikomi)
                    If NumK = 0 Then NumK = 1
                    yb = j2 / NumK
                    If yb > XMaxkiri Then
                        NumK = NumK + 1
                        yb = j2 / NumK
                    End If
                    NumK = NumK + 1

                    CutR = NumK Mod 2
                    If EndY > StartY Then
                        If CutR = 0 Then
                            Ysign = -1
                        Else
                            Ysign = 1
                        End If
                    Else
                        If CutR = 0 Then
                            Ysign = 1
                        Else
                            Ysign = -1
                        End If
                    End If


                    ' Same outside-in ordering as the vertical section. Here lastx and ak0 are
                    ' already tool-centre positions, so no CutterR offset is added.
                    For i = NumK To 1 Step -1
                        If i = 1 And NumK > 2 Then
                            XA(i) = (ak0 + lastx) / 2.0
                        Else
                            If Ysign < 0 Then
                                XA(i) = lastx
                                lastx = lastx + yb
                            Else
                                XA(i) = ak0
                                ak0 = ak0 - yb
                            End If
                            Ysign = Ysign * -1
                        End If
                    Next

                    ' Same zig-zag pattern as the vertical section, with one retract to RapidZ
                    ' after each level.
                    Ysign = 1
                    For i = 1 To NumK
                        If i = 1 Then
                            writer.WriteLine("G00" + "X" + Format(XA(i), "0.000") + "Y" + Format(StartY, "0.000"))
                            writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                            writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                            writer.WriteLine("G01" + "Y" + Format(EndY, "0.000") + "F" + Format(FeedD, "0"))
                            writer.WriteLine("F" + Format(Feed, "0"))
                        Else
                            writer.WriteLine("G01" + "X" + Format(XA(i), "0.000"))
                            If Ysign > 0.0 Then
                                writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                            Else
                                writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                            End If
                        End If
                        Ysign = Ysign * -1.0
                    Next i
                    writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))

                Next F

                ' Bottom of the arc, where j1 = 0: lastx = CornerRad - ak00 + x1, which is -7 with
                ' the example values, at Z = -Depth + NokosiRyo, here -19.8.
                lastx = CornerRad - ak00 + x1

                ak0 = -lastx
                zp = -Depth + NokosiRyo
                j2 = ak0 * 2
                NumK = Fix(j2 / Xkirikomi)
                If NumK = 0 Then NumK = 1
                yb = j2 / NumK
                If yb > XMaxkiri Then
                    NumK = NumK + 1
                    yb = j2 / NumK
                End If
                NumK = NumK + 1
                CutR = NumK Mod 2
                If EndY > StartY Then
                    If CutR = 0 Then
                        Ysign = -1
                    Else
                        Ysign = 1
                    End If
                Else
                    If CutR = 0 Then
                        Ysign = 1
                    Else
                        Ysign = -1
                    End If
                End If


                For i = NumK To 1 Step -1
                    If i = 1 And NumK > 2 Then
                        XA(i) = (ak0 + lastx) / 2.0
                    Else
                        If Ysign < 0 Then
                            XA(i) = lastx
                            lastx = lastx + yb
                        Else
                            XA(i) = ak0
                            ak0 = ak0 - yb
                        End If
                        Ysign = Ysign * -1
                    End If
                Next

                Ysign = 1
                For F = 1 To NumK
                    If F = 1 Then
                        writer.WriteLine("G00" + "X" + Format(XA(F), "0.000") + "Y" + Format(StartY, "0.000"))
                        writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                        writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                        writer.WriteLine("G01" + "Y" + Format(EndY, "0.000") + "F" + Format(FeedD, "0"))
                        writer.WriteLine("F" + Format(Feed, "0"))
                    Else
                        writer.WriteLine("G01" + "X" + Format(XA(F), "0.000"))
                        If Ysign > 0.0 Then
                            writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                        Else
                            writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                        End If
                    End If
                    Ysign = Ysign * -1.0
                Next F
                writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))

                'REVISION

                writer.WriteLine("( ----------------- R REVISION ----------------- )")
                ' Six extra levels just above the arc bottom, at 0.1, 0.2, 0.3, 0.5, 0.75 and 1.5
                ' pitches up, cut in rising order, up to the top of the arc.
                X(1) = (Rpitch * 0.1) - SA
                X(2) = (Rpitch * 0.2) - SA
                X(3) = (Rpitch * 0.3) - SA
                X(4) = (Rpitch * 0.5) - SA
                X(5) = (Rpitch * 0.75) - SA
                X(6) = (Rpitch * 1.5) - SA

                ' DZ = k*Rpitch - SA places each level k*Rpitch above -Depth + NokosiRyo, e.g.
                ' from -19.75 up to -19.05 for Rpitch 0.5 and Depth 20. The loop stops at the
                ' first positive DZ, so with SA 0.12 and Rpitch 0.5 only the first two levels run.
                For F = 1 To 6
                    DZ = X(F)
                    If DZ > 0 Then Exit For
                    x0 = DZ / SA

                    j1 = Math.Sqrt(1 - x0 * x0)

                    lastx = CornerRad - ak00 - SA * j1 + x1

                    ak0 = -lastx
                    zp = CornerRad - Depth + SA * x0 - Corner
                    ' Only the first level rapids in and plunges. Later levels feed straight down
                    ' from the end of the previous loop and then feed across to the start side at
                    ' StartY.
                    If F = 1 Then
                        If EndY > StartY Then
                            writer.WriteLine("G00" + "X" + Format(ak0, "0.000") + "Y" + Format(StartY, "0.000"))
                        Else
                            writer.WriteLine("G00" + "X" + Format(lastx, "0.000") + "Y" + Format(StartY, "0.000"))
                        End If

                        writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                        writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                    Else
                        writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                        ' Each level is one closed loop. When EndY > StartY it runs along the +X
                        ' side toward EndY, across to the -X side and back to StartY, keeping the
                        ' +X side moving in +Y as in the zig-zag passes.
                        If EndY > StartY Then
                            writer.WriteLine("G01" + "X" + Format(ak0, "0.000") + "Y" + Format(StartY, "0.000"))
                        Else
                            writer.WriteLine("G01" + "X" + Format(lastx, "0.000") + "Y" + Format(StartY, "0.000"))
                        End If
                    End If
                    writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                    If EndY > StartY Then
                        writer.WriteLine("G01" + "X" + Format(lastx, "0.000"))
                    Else
                        writer.WriteLine("G01" + "X" + Format(ak0, "0.000"))
                    End If
                    writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                Next F
                writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))


            End If

            ' Every program ends by returning to X0Y0, stopping the spindle with M05, ending with
            ' M02 and closing with %.
            writer.WriteLine("G00" + "X0Y0")
            writer.WriteLine("M05")
            writer.WriteLine("M02")
            writer.WriteLine("%")
            writer.Close()


            ' Floor-finish program. It uses x1 as the main program left it and the half-width, giving
            ' the same X extent as the R cut's bottom level. Acorner keeps a tool corner larger than
            ' the inside radius off the walls.
            writer = New StreamWriter(FilePath3)
            ' Written whether or not an arc section exists. It uses the same opening block as the
            ' main file minus the NokosiRyo line.
            writer.WriteLine("%")
            writer.WriteLine("(BOTH SIDE INNER CUT -- BASE PLANE FINISH)")
            writer.WriteLine("(" & "WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & Format(CornerRad, "0.00") & " R" & ")")
            writer.WriteLine("(" & "RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R" & ")")
            writer.WriteLine("(" & "Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                writer.WriteLine("G90G92" + "X0Y0" + "Z" + Format(RapidZ, "0.000"))
            Else
                writer.WriteLine("G90G00" + "Z" + Format(RapidZ, "0.000"))
                writer.WriteLine("G00" + "X0Y0")
            End If
            writer.WriteLine("S" + Format(Speed, "0"))
            writer.WriteLine("F" + Format(Feed, "0"))
            writer.WriteLine("M03")

            ' Cuts one level across the floor between -(Acorner - ak00 + x1) and its mirror. Width
            ' 30, Acorner 5, CutterD 10 and Corner 2 give ±7. Split by Xkirikomi 4, that is 3
            ' steps of 4.667 and four positions, ordered 2.333, -2.333, 7, -7 when EndY > StartY.
            ak00 = XHaba / 2.0
            lastx = Acorner - ak00 + x1

            ak0 = -lastx
            ' Unlike the last arc level at -Depth + NokosiRyo, this level is at the full -Depth.
            zp = -Depth
            j2 = ak0 * 2
            NumK = Fix(j2 / Xkirikomi)
            If NumK = 0 Then NumK = 1
            yb = j2 / NumK
            If yb > XMaxkiri Then
                NumK = NumK + 1
                yb = j2 / NumK
            End If
            NumK = NumK + 1
            CutR = NumK Mod 2
            If EndY > StartY Then
                If CutR = 0 Then
                    Ysign = -1
                Else
                    Ysign = 1
                End If
            Else
                If CutR = 0 Then
                    Ysign = 1
                Else
                    Ysign = -1
                End If
            End If


            For i = NumK To 1 Step -1
                If i = 1 And NumK > 2 Then
                    XA(i) = (ak0 + lastx) / 2.0
                Else
                    If Ysign < 0 Then
                        XA(i) = lastx
                        lastx = lastx + yb
                    Else
                        XA(i) = ak0
                        ak0 = ak0 - yb
                    End If
                    Ysign = Ysign * -1
                End If
            Next

            Ysign = 1
            For F = 1 To NumK
                If F = 1 Then
                    writer.WriteLine("G00" + "X" + Format(XA(F), "0.000") + "Y" + Format(StartY, "0.000"))
                    writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                    writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                    writer.WriteLine("G01" + "Y" + Format(EndY, "0.000") + "F" + Format(FeedD, "0"))
                    writer.WriteLine("F" + Format(Feed, "0"))
                Else
                    writer.WriteLine("G01" + "X" + Format(XA(F), "0.000"))
                    If Ysign > 0.0 Then
                        writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                    Else
                        writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                    End If
                End If
                Ysign = Ysign * -1.0
            Next F
            writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))

            writer.WriteLine("G00" + "X0Y0")
            writer.WriteLine("M05")
            writer.WriteLine("M02")
            writer.WriteLine("%")
            writer.Close()


            'ＮＣファイル作成（チェック用）
            writer = New StreamWriter(FilePath2)

            ' The check program opens like the main program, then traces the shape with single
            ' passes instead of repeating every level.
            writer.WriteLine("%")
            writer.WriteLine("(CHECK BOTH SIDE INNER CUT)")
            writer.WriteLine("(" & "WIDTH " & Format(XHaba, "0.00") & " DEPTH " & Format(Depth, "0.00") & " CORNER " & Format(CornerRad, "0.00") & " R" & ")")
            writer.WriteLine("(" & "RADIUS " & Format(CutterD, "0.00") & " PAI CORNER " & Format(Corner, "0.00") & " R" & ")")
            writer.WriteLine("(" & Format(NokosiRyo, "0.00") & " REMAINDER " & " Z DOWN " & Format(Zkirikomi, "0.00") & " R DOWN " & Format(Rpitch, "0.00") & ")")
            writer.WriteLine("(" & "Y START " & Format(StartY, "0.00") & "  Y END " & Format(EndY, "0.00") & ")")
            If G92 = 1 Then
                writer.WriteLine("G90G92" + "X0Y0" + "Z" + Format(RapidZ, "0.000"))
            Else
                writer.WriteLine("G90G00" + "Z" + Format(RapidZ, "0.000"))
                writer.WriteLine("G00" + "X0Y0")
            End If
            writer.WriteLine("S" + Format(Speed, "0"))
            writer.WriteLine("F" + Format(Feed, "0"))
            writer.WriteLine("M03")

            If Zvert > 0 Then
                writer.WriteLine("( ----------------- VERTICAL CUT ------------------ )")

                ' Same positions as the main vertical section, but the zig-zag below runs only
                ' once, at Z = NokosiRyo.
                j2 = XHaba - YFeed
                ak00 = XHaba / 2.0
                ak0 = -ak00
                ' DZ temporarily holds the +X wall position ak00 - CutterR, taken before the
                ' ordering loop moves ak00. It is overwritten with -Zvert after the top pass.
                DZ = ak00 - CutterR
                NumK = Fix(j2 / Xkirikomi)
                If NumK = 0 Then NumK = 1
                yb = j2 / NumK
                If yb > XMaxkiri Then
                    NumK = NumK + 1
                    yb = j2 / NumK
                End If
                NumK = NumK + 1
                CutR = NumK Mod 2
                If EndY > StartY Then
                    If CutR = 0 Then
                        Ysign = -1
                    Else
                        Ysign = 1
                    End If
                Else
                    If CutR = 0 Then
                        Ysign = 1
                    Else
                        Ysign = -1
                    End If
                End If
                For i = NumK To 1 Step -1
                    If i = 1 And NumK > 2 Then
                        XA(i) = (ak00 + ak0) / 2.0
                    Else
                        If Ysign < 0 Then
                            XA(i) = ak0 + CutterR
                            ak0 = ak0 + yb
                        Else
                            XA(i) = ak00 - CutterR
                            ak00 = ak00 - yb
                        End If
                        Ysign = Ysign * -1
                    End If
                Next
                zp = NokosiRyo
                Ysign = 1
                For F = 1 To NumK
                    If F = 1 Then
                        writer.WriteLine("G00" + "X" + Format(XA(F), "0.000") + "Y" + Format(StartY, "0.000"))
                        writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                        writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                        writer.WriteLine("G01" + "Y" + Format(EndY, "0.000") + "F" + Format(FeedD, "0"))
                        writer.WriteLine("F" + Format(Feed, "0"))
                    Else
                        writer.WriteLine("G01" + "X" + Format(XA(F), "0.000"))
                        If Ysign > 0.0 Then
                            writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                        Else
                            writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                        End If
                    End If
                    Ysign = Ysign * -1.0
                Next F
                writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))
                ' After the top pass the tool returns to the +X wall at StartY, drops to NokosiRyo
                ' and then descends in Z alone.
                writer.WriteLine("G00" + "X" + Format(DZ, "0.000") + "Y" + Format(StartY, "0.000"))
                writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))

                zp = NokosiRyo - Zkirikomi
                DZ = -Zvert
                If zp < DZ Then
                    zp = DZ
                End If

                Zstop = -1

                ' Same level sequence as the main program's vertical section, written as plain Z
                ' moves at the +X wall, so the trace ends at -Zvert.
                Do
                    writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                    If Zstop > 0 Or (zp - DZ) > Zkirikomi Then
                        zp = zp - Zkirikomi
                    Else
                        zp = DZ
                        Zstop = 1
                    End If
                Loop Until (zp < DZ)


            End If 'Vertical Cut

            If Xrad > 0 Then

                writer.WriteLine("( ----------------- R CUT ------------------ )")

                SA = CornerRad - len1
                ak00 = XHaba / 2.0

                If Zvert = 0 Then
                    NumR = Fix((Depth - NokosiRyo) / Rpitch)
                    DZ = Depth + len1 - CornerRad
                    If Depth - NokosiRyo - NumR * Rpitch > 0 Then
                        NumR = NumR + 1
                    End If
                Else
                    NumR = Fix((SA) / Rpitch)
                    DZ = 0
                    If SA - NumR * Rpitch > 0 Then
                        NumR = NumR + 1
                    End If
                End If

                ' When the arc covers the whole depth, there is no vertical part to come down
                ' from. One full zig-zag level is therefore written at the start of the circle, at
                ' zp = NokosiRyo, before the profile trace.
                If Zvert <= 0 Then
                    x0 = DZ / SA

                    j1 = Math.Sqrt(1 - x0 * x0)

                    lastx = CornerRad - ak00 - SA * j1 + x1

                    ak0 = -lastx
                    ' thisx0 keeps the +X extreme of this level, because the ordering loop below
                    ' changes ak0. The tool returns to that point after the level.
                    thisx0 = ak0
                    zp = CornerRad - Depth + SA * x0 - Corner
                    j2 = ak0 * 2
                    NumK = Fix(j2 / Xkirikomi)

                    If NumK = 0 Then NumK = 1
                    yb = j2 / NumK
                    If yb > XMaxkiri Then
                        NumK = NumK + 1
                        yb = j2 / NumK
                    End If
                    NumK = NumK + 1
                    CutR = NumK Mod 2
                    If EndY > StartY Then
                        If CutR = 0 Then
                            Ysign = -1
                        Else
                            Ysign = 1
                        End If
                    Else
                        If CutR = 0 Then
                            Ysign = 1
                        Else
                            Ysign = -1
                        End If
                    End If
                    For i = NumK To 1 Step -1
                        If i = 1 And NumK > 2 Then
                            XA(i) = (ak0 + lastx) / 2.0
                        Else
                            If Ysign < 0 Then
                                XA(i) = lastx
                                lastx = lastx + yb
                            Else
                                XA(i) = ak0
                                ak0 = ak0 - yb
                            End If
                            Ysign = Ysign * -1
                        End If
                    Next

                    Ysign = 1
                    For F = 1 To NumK
                        If F = 1 Then
                            writer.WriteLine("G00" + "X" + Format(XA(F), "0.000") + "Y" + Format(StartY, "0.000"))
                            writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                            writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))
                            writer.WriteLine("G01" + "Y" + Format(EndY, "0.000") + "F" + Format(FeedD, "0"))
                            writer.WriteLine("F" + Format(Feed, "0"))
                        Else
                            writer.WriteLine("G01" + "X" + Format(XA(F), "0.000"))
                            If Ysign > 0.0 Then
                                writer.WriteLine("G01" + "Y" + Format(EndY, "0.000"))
                            Else
                                writer.WriteLine("G01" + "Y" + Format(StartY, "0.000"))
                            End If
                        End If
                        Ysign = Ysign * -1.0
                    Next F
                    writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))
                    writer.WriteLine("G00" + "X" + Format(thisx0, "0.000") + "Y" + Format(StartY, "0.000"))
                    writer.WriteLine("G00" + "Z" + Format(zp + 10.0, "0.000"))
                    writer.WriteLine("G01" + "Z" + Format(zp, "0.000"))


                End If

                ' Writes one G01 move per arc level along the +X side, moving X and Z together and
                ' stopping one step short of the bottom. The bottom point follows the loop.
                For F = 1 To NumR - 1

                    DZ = DZ - Rpitch
                    x0 = DZ / SA

                    j1 = Math.Sqrt(1 - x0 * x0)

                    lastx = CornerRad - ak00 - SA * j1 + x1

                    ak0 = -lastx
                    zp = CornerRad - Depth + SA * x0 - Corner
                    writer.WriteLine("G01" + "X" + Format(ak0, "0.000") + "Z" + Format(zp, "0.000"))
                Next F

                ' Final +X point at Z = -Depth + NokosiRyo, matching the main program's bottom arc
                ' level.
                lastx = CornerRad - ak00 + x1
                ak0 = -lastx
                zp = -Depth + NokosiRyo
                writer.WriteLine("G01" + "X" + Format(ak0, "0.000") + "Z" + Format(zp, "0.000"))

            End If 'R cut

            ' M01 is the optional stop. The spindle is started again with M03 before the retract,
            ' the home move and the program end.
            writer.WriteLine("M01")
            writer.WriteLine("M03")
            writer.WriteLine("G00" + "Z" + Format(RapidZ, "0.000"))
            writer.WriteLine("G00" + "X0Y0")
            writer.WriteLine("M05")
            writer.WriteLine("M02")
            writer.WriteLine("%")
            writer.Close()

            If English = True Then
                MessageBox.Show("finished!", "Confirmation")
            Else
                MessageBox.Show("完了！", "確認")
            End If

        Catch ex As Exception
            ' Closing here releases whichever file was open, keeping what was written to it before
            ' the failure.
            If writer IsNot Nothing Then writer.Close()
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the folder dialog at the current folder text and replaces that text only when the user
    ''' confirms with OK.
    ''' </summary>
    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        FolderBrowserDialog1.SelectedPath = txtDir.Text
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtDir.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub

    ''' <summary>
    ''' Closing the form raises FormClosing, which saves all field values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the form to RMenInside2.ini in Curdr, the startup folder set in FormInside2_Load. It
    ''' writes the twenty text boxes in a fixed order, then 1 or 0 for the G92 choice. This order
    ''' must match the ReadLine sequence in FormInside2_Load, or values land in the wrong boxes on
    ''' the next start. In2RadiusFlag is cleared before the Try, so it is cleared even if writing
    ''' fails.
    ''' </summary>
    Private Sub FormInside2_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        In2RadiusFlag = False
        Try

            ' StreamWriter replaces the previous file on every close of the form.
            Dim writer As New System.IO.StreamWriter(Curdr + "\RMenInside2.ini")
            'Write a line of text
            writer.WriteLine(txtDia.Text)
            writer.WriteLine(txtCornerR.Text)
            writer.WriteLine(txtFeed.Text)
            writer.WriteLine(txtSpeed.Text)
            writer.WriteLine(txtZkirikomi.Text)
            writer.WriteLine(txtMiniHaba.Text)
            writer.WriteLine(txtMaxHaba.Text)

            writer.WriteLine(txtRmenPitch.Text)
            writer.WriteLine(txtNokosi.Text)
            writer.WriteLine(txtFeedD.Text)
            writer.WriteLine(txtZrapid.Text)
            writer.WriteLine(txtXHaba.Text)
            writer.WriteLine(txtDepth.Text)
            writer.WriteLine(txtRad.Text)
            writer.WriteLine(txtYstart.Text)
            writer.WriteLine(txtYend.Text)
            writer.WriteLine(txtDir.Text)
            writer.WriteLine(txtFile.Text)
            writer.WriteLine(txtFile2.Text)
            writer.WriteLine(txtFile3.Text)
            If RdoBtnYes.Checked = True Then
                writer.WriteLine("1")
            Else
                writer.WriteLine("0")
            End If
            'Close the file
            writer.Close()

        Catch e1 As Exception
            If English = True Then
                MsgBox(Curdr + "RMenInside2.ini file is can't Write." + vbCrLf + e1.Message, , "Error!")
            Else
                MsgBox(Curdr + "RMenInside2.iniファイルが書き込めません。" + vbCrLf + e1.Message, , "エラー！")
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Sets Curdr to the startup folder, raises In2RadiusFlag, restores the saved values and, when
    ''' English is set, replaces the label and button texts. A read failure shows a message and also
    ''' skips the English relabelling, because both sit in the same Try.
    ''' </summary>
    Private Sub FormInside2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Curdr = Application.StartupPath
        In2RadiusFlag = True
        Try
            ' Without the file the designer defaults stay. If the file has fewer than 21 lines,
            ' ReadLine returns Nothing: the later boxes are left empty and CInt gives 0, so No is
            ' selected.
            If File.Exists(Curdr + "\RMenInside2.ini") = True Then

                Dim reader As StreamReader = New StreamReader(Curdr + "\RMenInside2.ini")

                txtDia.Text = reader.ReadLine
                txtCornerR.Text = reader.ReadLine
                txtFeed.Text = reader.ReadLine
                txtSpeed.Text = reader.ReadLine
                txtZkirikomi.Text = reader.ReadLine
                txtMiniHaba.Text = reader.ReadLine
                txtMaxHaba.Text = reader.ReadLine

                txtRmenPitch.Text = reader.ReadLine
                txtNokosi.Text = reader.ReadLine
                txtFeedD.Text = reader.ReadLine
                txtZrapid.Text = reader.ReadLine
                txtXHaba.Text = reader.ReadLine
                txtDepth.Text = reader.ReadLine
                txtRad.Text = reader.ReadLine
                txtYstart.Text = reader.ReadLine
                txtYend.Text = reader.ReadLine
                txtDir.Text = reader.ReadLine
                txtFile.Text = reader.ReadLine
                txtFile2.Text = reader.ReadLine
                txtFile3.Text = reader.ReadLine

                G92 = CInt(reader.ReadLine)
                If G92 = 1 Then
                    RdoBtnYes.Checked = True
                Else
                    RdoBtnNo.Checked = True
                End If
                reader.Close()
            End If
            If English = True Then
                Me.Text = "BOTH INSIDE R  RADIUS TOOL"
                Label1.Text = "BOTH IN R"
                Label3.Text = "RADIUS TOOL"

                Label2.Text = "A. Diameter:"
                Label4.Text = "B. Corner R"
                Label7.Text = "Feed Rate:"
                Label25.Text = "Spindle Speed:"
                Label9.Text = "D1. Z Down Value1:"
                Label11.Text = "E. Std. Cutting Width:"
                Label13.Text = "F. Limit Cutting Width:"
                Label24.Text = "D2. Z Down Value2:"
                Label39.Text = "G. Remainder:"

                Label36.Text = "Cutter D Feed"

                Label15.Text = "Y Axis Start Point is Free."
                Label19.Text = "I. Rapid Move Height"
                Label30.Text = "J. Width"
                Label34.Text = "K. Depth"
                Label20.Text = "L. Inside R"
                Label27.Text = "M. Y Start Point"
                Label18.Text = "N. Y End Point"
                RdoBtnYes.Text = "Yes"
                RdoBtnNo.Text = "No"
                Label38.Text = "Check File:"
                Label16.Text = "File Name:"
                Label17.Text = "Write Folder:"
                Label41.Text = "Base Plane:"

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
            If English = True Then
                MsgBox(Curdr + "\RMenInside2.ini can't read." + vbCrLf + ex.Message)
            Else
                MsgBox(Curdr + "\RMenInside2.iniファイルが読めません。" + vbCrLf + ex.Message)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Re-runs analysis so that FilePath reflects the current boxes, and catches its conversion
    ''' errors here. The FormGraphMenInside2 dialog is shown only when that file exists and ncplot2
    ''' returns something other than 1.
    ''' </summary>
    Private Sub BtnDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisp.Click
        Dim F2 As New FormGraphMenInside2
        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not File.Exists(FilePath) Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If

        If ncplot2(FilePath) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        F2.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same steps as BtnDisp_Click, applied to the check program at FilePath2.
    ''' </summary>
    Private Sub BtnDispCheck_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDispCheck.Click
        Dim F2 As New FormGraphMenInside2
        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not File.Exists(FilePath2) Then
            If English = True Then
                MessageBox.Show("There is no Check NC file.", "Confirmation")
            Else
                MessageBox.Show("チェックＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If

        If ncplot2(FilePath2) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        F2.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same steps again, applied to the base-plane program at FilePath3.
    ''' </summary>
    Private Sub btnDispS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDispS.Click
        Dim F2 As New FormGraphMenInside2
        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not File.Exists(FilePath3) Then
            If English = True Then
                MessageBox.Show("There is no Base Plane Finish NC file.", "Confirmation")
            Else
                MessageBox.Show("底面仕上げＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If

        If ncplot2(FilePath3) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Display.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので描画できません。", "確認")
            End If
            Exit Sub
        End If
        F2.ShowDialog()
    End Sub


    ''' <summary>
    ''' The edit buttons skip analysis and need only the folder and their own file name. A file can
    ''' therefore be opened even while other boxes hold invalid values, and each button rebuilds
    ''' only its own path.
    ''' </summary>
    Private Sub btnEditC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditC.Click
        If txtDir.Text = "" Or txtFile2.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If

        FilePath2 = txtDir.Text + "\" + txtFile2.Text

        ' The path is wrapped in quotes so that a folder with spaces reaches UseEditor as one
        ' argument. Shell returns without waiting for the editor to close.
        Shell(UseEditor + " """ + FilePath2 + """ ", AppWinStyle.NormalFocus, False, -1)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        If txtDir.Text = "" Or txtFile.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If

        FilePath = txtDir.Text + "\" + txtFile.Text
        Shell(UseEditor + " """ + FilePath + """ ", AppWinStyle.NormalFocus, False, -1)
    End Sub

    Private Sub btnEditS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditS.Click
        If txtDir.Text = "" Or txtFile3.Text = "" Then
            If English = True Then
                MsgBox("Fill out the Directory & FileName.", , "Error!")
            Else
                MsgBox("ディレクトリとファイル名を埋めてください。", , "エラー！")
            End If
            Exit Sub
        End If

        FilePath3 = txtDir.Text + "\" + txtFile3.Text
        Shell(UseEditor + " """ + FilePath3 + """ ", AppWinStyle.NormalFocus, False, -1)
    End Sub

    ''' <summary>
    ''' Applies the same existence checks as BtnDisp_Click to the main program. RapidZ is stored in
    ''' Pmd(3) before GetNcTime reads the file, and a result of 1 stops with a message. Otherwise
    ''' the FormNcTime dialog opens with the file name in its label.
    ''' </summary>
    Private Sub BtnTimeA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTimeA.Click
        Dim F3 As New FormNcTime
        Try
            If Not analysis() Then
                Exit Sub
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        If Not File.Exists(FilePath) Then
            If English = True Then
                MessageBox.Show("There is no NC file.", "Confirmation")
            Else
                MessageBox.Show("ＮＣファイル名が存在しません。", "確認")
            End If
            Exit Sub
        End If


        Pmd(3) = RapidZ

        If GetNcTime(FilePath) = 1 Then
            If English = True Then
                MessageBox.Show("Ther is an Error. and Can't Excecute.", "Confirmation")
            Else
                MessageBox.Show("エラーがあるので実行できません。", "確認")
            End If
            Exit Sub
        End If
        F3.LblFile.Text = txtFile.Text
        F3.ShowDialog()

    End Sub

End Class
