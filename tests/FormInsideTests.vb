Public Class FormInsideTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    ''' <summary>Opens the editor, as the main menu does after the licence check, and fills its fields.</summary>
    Private Shared Function OpenFilled() As FormInside
        English = True
        Dim f As New FormInside
        f.Show()
        f.txtDia.Text = "12" : f.txtCornerR.Text = "4.8" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000"
        f.txtZkirikomi.Text = "1" : f.txtMiniHaba.Text = "7" : f.txtMaxHaba.Text = "8" : f.txtRmenPitch.Text = "1"
        f.txtNokosi.Text = "0.2" : f.txtZrapid.Text = "10" : f.txtXHaba.Text = "30" : f.txtDepth.Text = "15"
        f.txtRad.Text = "10" : f.txtYstart.Text = "0" : f.txtYend.Text = "30" : f.txtDir.Text = Dir
        f.txtFile.Text = "ins.nc" : f.txtFile2.Text = "insc.nc" : f.txtFile3.Text = "insp.nc"
        f.RdoBtnYes.Checked = True : f.RdoBtn1way.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcBasePlaneAndCheckFiles()
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "ins.nc"))
        ' Tool corner 4.8 + remainder 0.2 = 5; one Z step (1) under its top it is 3 in from the wall
        ' line, so the span runs from 6.2 - (5 - 3) = 4.2 to the far wall 6.2 - 30 = -23.8, 28 wide:
        ' four passes of 7, the first at -2.8, at Z 0.2 - 1.
        Assert.Equal("(INNER R CHAMFER)", nc(1))
        Assert.Equal({"G90G92X0Y0Z10.000", "S1000", "F300", "M03", "( ----------------- VERTICAL CUT ------------------ )",
                      "G00X-2.800Y0.000", "G00Z9.200", "G01Z-0.800", "G01Y30.000", "G00Z10.000"}, nc.Skip(6).Take(10))
        ' The arc's bottom level: corner 10 - width 30 + (tool radius 6 - corner 4.8) = -18.8, at depth
        ' 15 less the remainder.
        Dim rev As Integer = Array.IndexOf(nc, "( ----------------- R REVISION ----------------- )")
        Assert.Equal({"G00X-18.800Y0.000", "G00Z-4.800", "G01Z-14.800", "G01Y30.000", "G00Z10.000"}, nc.Skip(rev - 5).Take(5))
        Assert.Equal({"G00X0Y0", "M05", "M02", "%"}, nc.Skip(nc.Length - 4))
        Dim pl() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "insp.nc"))
        ' Floor at the full depth from 4.2 to -18.8: 23 in three passes, the first at 4.2 - 23 / 3.
        Assert.Equal("(INNER R CHAMFER --- BASE PLANE FINISH)", pl(1))
        Assert.Equal({"G00X-3.467Y0.000", "G00Z-5.000", "G01Z-15.000"}, pl.Skip(9).Take(3))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "insc.nc"))
        ' The arc of radius 10 - 5 = 5 traced at 3 and 4 under its centre: X = -18.8 - 5 * 0.8 and
        ' -18.8 - 5 * 0.6, Z = 10 - 15 - 3 - 4.8 and 10 - 15 - 4 - 4.8.
        Assert.Equal("(CHECK INNER R CHAMFER)", chk(1))
        Assert.Equal({"G01X-22.800Z-12.800", "G01X-21.800Z-13.800", "G01X-18.800Z-14.800", "M01", "M03", "G00Z10.000",
                      "G00X0Y0", "M05", "M02", "%"}, chk.Skip(chk.Length - 10))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        Dim names() As String = {"insblank.nc", "insblankc.nc", "insblankp.nc"}
        For Each n As String In names
            IO.File.Delete(IO.Path.Combine(Dir, n))
        Next
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            f.txtFile.Text = names(0) : f.txtFile2.Text = names(1) : f.txtFile3.Text = names(2)
            f.txtRmenPitch.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(names.Any(Function(n) IO.File.Exists(IO.Path.Combine(Dir, n))))
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        Using f As FormInside = OpenFilled()
            f.txtRmenPitch.Text = "0.7"
            f.RdoBtnNo.Checked = True : f.RdoBtn2way.Checked = True
            f.Close()
        End Using
        Using f As New FormInside
            f.Show()
            Assert.Equal("0.7", f.txtRmenPitch.Text)
            Assert.Equal("insp.nc", f.txtFile3.Text)
            Assert.True(f.RdoBtnNo.Checked And f.RdoBtn2way.Checked)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.btnDispS.PerformClick()
            f.Close()
            Assert.Equal(3, w.Captions.Where(Function(c) c = "Inside Radial Chamfer  ( Grid 10mm )").Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonTimesTheMainFile()
        ' From X0 Y0 at the rapid height 10, a cut to Z0 at F100 takes 0.1 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "instime.nc"), {"G01Z0.000F100"})
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 1 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            f.txtFile.Text = "instime.nc"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            FastX = 0
            f.BtnTimeA.PerformClick()
            f.Close()
            Assert.Equal({"instime.nc", "0.00 min", "0.10 min", "0.10 min"}, shown)
            Assert.Equal("Ther is an Error. and Can't Excecute.", w.Texts.Last())
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonsRunTheEditorWithTheirFiles()
        Using f As FormInside = OpenFilled()
            Assert.Equal({Dir & "\ins.nc", Dir & "\insc.nc", Dir & "\insp.nc"},
                         {Edited(f.btnEdit), Edited(f.btnEditC), Edited(f.btnEditS)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            f.txtDia.Text = "6mm"
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.btnDispS, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ZStepLongerThanTheToolCornerWritesTheFiles()
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            f.txtCornerR.Text = "1" : f.txtZkirikomi.Text = "3"
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        ' Three under the top of the corner 1 + 0.2 is past its bottom, so the whole 1.2 is in from
        ' the wall line: the span runs from 5 to -23.8, four passes of 7.2, at Z 0.2 - 3.
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "ins.nc"))
        Assert.Equal({"G00X-2.200Y0.000", "G00Z7.200", "G01Z-2.800"}, nc.Skip(11).Take(3))
        Assert.DoesNotContain(IO.File.ReadAllLines(IO.Path.Combine(Dir, "insc.nc")), Function(l) l.Contains("NaN"))
    End Sub

    <Fact>
    Public Sub ToolCornerCloseToTheInsideRadius()
        Using w As New ModalWatcher, f As FormInside = OpenFilled()
            ' The arc of the corner 5.5 less 5 is shorter than the R revision's upper levels.
            f.txtRad.Text = "5.5"
            f.btnExe.PerformClick()
            Assert.DoesNotContain(IO.File.ReadAllLines(IO.Path.Combine(Dir, "ins.nc")), Function(l) l.Contains("NaN"))
            ' A tool corner 4.8 over the corner 4 of a 3 deep cut: one wall down to the depth less
            ' the remainder, and no R cut.
            f.txtRad.Text = "4" : f.txtDepth.Text = "3"
            f.btnExe.PerformClick()
            f.Close()
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "ins.nc"))
        Assert.Equal(-2.8, nc.Where(Function(l) l.StartsWith("G01Z")).Min(Function(l) CDbl(l.Substring(4))), 3)
        Assert.DoesNotContain("( ----------------- R CUT ------------------ )", nc)
        ' The floor's last pass keeps the tool's corner 4.8 off the wall: 4.8 - 30 + (6 - 4.8).
        Assert.Contains("G00X-24.000Y0.000", IO.File.ReadAllLines(IO.Path.Combine(Dir, "insp.nc")))
    End Sub

End Class
