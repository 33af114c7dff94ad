Public Class FormInside2Tests

    Private Shared ReadOnly Dir As String = Application.StartupPath
    Private Const Graph As String = "Radial Chamfer  ( Grid 10mm )"

    ''' <summary>Opens the editor, as the main menu does after the licence check, and fills its fields.</summary>
    Private Shared Function OpenFilled() As FormInside2
        English = True
        Dim f As New FormInside2
        f.Show()
        f.txtDia.Text = "10" : f.txtCornerR.Text = "2" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000"
        f.txtZkirikomi.Text = "2" : f.txtMiniHaba.Text = "5" : f.txtMaxHaba.Text = "6" : f.txtRmenPitch.Text = "1"
        f.txtNokosi.Text = "0.5" : f.txtFeedD.Text = "150" : f.txtZrapid.Text = "10" : f.txtXHaba.Text = "31"
        f.txtDepth.Text = "12.5" : f.txtRad.Text = "7.5" : f.txtYstart.Text = "0" : f.txtYend.Text = "30"
        f.txtDir.Text = Dir : f.txtFile.Text = "in2.nc" : f.txtFile2.Text = "in2c.nc" : f.txtFile3.Text = "in2p.nc"
        f.RdoBtnYes.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcBasePlaneAndCheckFiles()
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2.nc"))
        ' Tool radius 5 + remainder 0.5 off each wall of the 31 width leaves X -10 to 10: four steps
        ' of 5, cut from the middle out, the first at full tool width with FeedD; Z 0.5 - 2.
        Assert.Equal("(BOTH SIDE INNER CUT)", nc(1))
        Assert.Equal({"( ----------------- VERTICAL CUT ------------------ )", "G00X0.000Y0.000", "G00Z8.500", "G01Z-1.500",
                      "G01Y30.000F150", "F300", "G01X-5.000", "G01Y0.000"}, nc.Skip(10).Take(8))
        ' The arc's bottom level: the corner-R centre at 7.5 - 15.5 + (5 - 2) = -5, so X -5 to 5, at
        ' depth 12.5 less the remainder.
        Dim rev As Integer = Array.IndexOf(nc, "( ----------------- R REVISION ----------------- )")
        Assert.Equal({"G01Z-12.000", "G01Y30.000F150", "F300", "G01X-5.000", "G01Y0.000", "G01X5.000", "G01Y30.000",
                      "G00Z10.000"}, nc.Skip(rev - 8).Take(8))
        Assert.Equal({"G00X0Y0", "M05", "M02", "%"}, nc.Skip(nc.Length - 4))
        Dim pl() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2p.nc"))
        ' The same X -5 to 5 at the full depth.
        Assert.Equal("(BOTH SIDE INNER CUT -- BASE PLANE FINISH)", pl(1))
        Assert.Equal({"G00X0.000Y0.000", "G00Z-2.500", "G01Z-12.500", "G01Y30.000F150", "F300", "G01X-5.000"},
                     pl.Skip(9).Take(6))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2c.nc"))
        ' The right wall's arc of radius 7.5 - 2.5 = 5 at 3 and 4 under its centre: X = 15.5 - 7.5 - 3
        ' + 5 * 0.8 and + 5 * 0.6, Z = 7.5 - 12.5 - 3 - 2 and 7.5 - 12.5 - 4 - 2.
        Assert.Equal("(CHECK BOTH SIDE INNER CUT)", chk(1))
        Assert.Equal({"G01X9.000Z-10.000", "G01X8.000Z-11.000", "G01X5.000Z-12.000", "M01", "M03", "G00Z10.000",
                      "G00X0Y0", "M05", "M02", "%"}, chk.Skip(chk.Length - 10))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        Dim names() As String = {"in2blank.nc", "in2blankc.nc", "in2blankp.nc"}
        For Each n As String In names
            IO.File.Delete(IO.Path.Combine(Dir, n))
        Next
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            f.txtFile.Text = names(0) : f.txtFile2.Text = names(1) : f.txtFile3.Text = names(2)
            f.txtFeedD.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(names.Any(Function(n) IO.File.Exists(IO.Path.Combine(Dir, n))))
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        Using f As FormInside2 = OpenFilled()
            f.txtFeedD.Text = "120"
            f.RdoBtnNo.Checked = True
            f.Close()
        End Using
        Using f As New FormInside2
            f.Show()
            Assert.Equal("120", f.txtFeedD.Text)
            Assert.Equal("in2p.nc", f.txtFile3.Text)
            Assert.True(f.RdoBtnNo.Checked)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.btnDispS.PerformClick()
            f.Close()
            Assert.Equal(3, w.Captions.Where(Function(c) c = Graph).Count())
        End Using
    End Sub

    <Fact>
    Public Sub MissingBasePlaneFileHasItsOwnMessageInBothLanguages()
        IO.File.Delete(IO.Path.Combine(Dir, "in2none.nc"))
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            f.txtFile3.Text = "in2none.nc"
            Try
                f.btnDispS.PerformClick()
                English = False
                f.btnDispS.PerformClick()
            Finally
                English = True
            End Try
            f.Close()
            Assert.Equal({"There is no Base Plane Finish NC file.", "底面仕上げＮＣファイル名が存在しません。"}, w.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonTimesTheMainFile()
        ' From X0 Y0 at the rapid height 10, a cut to Z0 at F100 takes 0.1 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "in2time.nc"), {"G01Z0.000F100"})
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 1 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            f.txtFile.Text = "in2time.nc"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            f.Close()
            Assert.Equal({"in2time.nc", "0.00 min", "0.10 min", "0.10 min"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonsRunTheEditorWithTheirFiles()
        Using f As FormInside2 = OpenFilled()
            Assert.Equal({Dir & "\in2.nc", Dir & "\in2c.nc", Dir & "\in2p.nc"},
                         {Edited(f.btnEdit), Edited(f.btnEditC), Edited(f.btnEditS)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            f.txtDia.Text = "6mm"
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.btnDispS, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ToolCornerCloseToTheInsideRadius()
        Using w As New ModalWatcher, f As FormInside2 = OpenFilled()
            ' The arc of the corner 3 less 2.5 is shorter than the R revision's upper levels.
            f.txtRad.Text = "3"
            f.btnExe.PerformClick()
            Assert.DoesNotContain(IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2.nc")), Function(l) l.Contains("NaN"))
            ' Tool corner 2 in a sharp corner: no R cut, and the floor from wall to wall, 15.5 - 5 each
            ' side.
            f.txtRad.Text = "0"
            f.btnExe.PerformClick()
            Dim pl() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2p.nc"))
            Assert.Equal({"G01X-10.500", "G01X10.500"}, {pl(18), pl(20)})
            ' On the corner 2 of a cut 1.5 deep the wall goes down to the depth less the remainder.
            f.txtRad.Text = "2" : f.txtDepth.Text = "1.5"
            f.btnExe.PerformClick()
            f.Close()
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2.nc"))
        Assert.Equal(-1.0, nc.Where(Function(l) l.StartsWith("G01Z")).Min(Function(l) CDbl(l.Substring(4))), 3)
        Assert.DoesNotContain("( ----------------- R CUT ------------------ )", nc)
    End Sub

End Class
