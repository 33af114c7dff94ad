''' <summary>
''' Drives FormInside2B through its buttons: most tests fill it with OpenFilled, click, then read
''' the files in the start-up folder or the dialogs a ModalWatcher caught. The Exe test checks the
''' wall passes on both sides and the corner bottom of the NC and check programs against worked
''' numbers. Other tests cover a blank or zero field, values kept through the ini file, reading
''' RMenInside2.ini, and the graph, time and editor buttons.
''' </summary>
Public Class FormInside2BTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    ''' <summary>Opens the editor, as the main menu does after the licence check, and fills its fields.</summary>
    Private Shared Function OpenFilled() As FormInside2B
        ' English is shared state; setting it makes every checked message and caption the English
        ' one.
        English = True
        Dim f As New FormInside2B
        f.Show()
        f.txtDia.Text = "6" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000" : f.txtZkirikomi.Text = "1"
        f.txtNokosi.Text = "0.5" : f.txtZrapid.Text = "10" : f.txtXHaba.Text = "31" : f.txtDepth.Text = "12.5"
        f.txtRad.Text = "8.5" : f.txtYstart.Text = "0" : f.txtYend.Text = "30" : f.txtDir.Text = Dir
        f.txtFile.Text = "in2b.nc" : f.txtFile2.Text = "in2bc.nc"
        f.RdoBtnYes.Checked = True : f.RdoBtn1way.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcAndCheckFiles()
        Using w As New ModalWatcher, f As FormInside2B = OpenFilled()
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2b.nc"))
        ' Wall pass at half width 15.5 - ball radius 3 - remainder 0.5, at Z 0.5 - 1; the opposite
        ' side mirrors X and runs from the Y end.
        Assert.Equal("(BOTH SIDE INNER CUT BALL)", nc(1))
        ' Each plunge rapids to 10 above its cut level before feeding down: 9.5 for Z -0.5 here,
        ' and -2 for Z -12 at the corner bottom.
        Assert.Equal({"( ----------------- VERTICAL CUT ------------------ )", "G00X12.000Y0.000", "G00Z9.500", "G01Z-0.500",
                      "G01Y30.000", "G00Z10.000"}, nc.Skip(9).Take(6))
        ' The opposite side is found by its header, so the check does not depend on how many lines
        ' precede it.
        Dim opp As Integer = Array.IndexOf(nc, "( ----------------- OPPOSITE SIDE ------------------ )")
        Assert.Equal({"G00X-12.000Y30.000", "G00Z9.500", "G01Z-0.500", "G01Y0.000"}, nc.Skip(opp + 2).Take(4))
        ' The corner's bottom: 15.5 - corner 8.5 = 7 from the middle, at depth 12.5 less the remainder.
        Assert.Equal({"G00X-7.000Y30.000", "G00Z-2.000", "G01Z-12.000", "G01Y0.000", "G00Z10.000", "G00X0Y0", "M05",
                      "M02", "%"}, nc.Skip(nc.Length - 9))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "in2bc.nc"))
        Assert.Equal("(CHECK BOTH SIDE INNER CUT BALL)", chk(1))
        ' The check program ends at the corner bottom on the positive side, X 7 Z -12, before the
        ' stop, restart and retract.
        Assert.Equal({"G01X7.000Z-12.000", "M01", "M03", "G00Z10.000", "G00X0Y0", "M05", "M02", "%"}, chk.Skip(chk.Length - 8))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        ' Both output names are redirected and deleted first, so neither can exist unless this
        ' click writes it.
        Dim names() As String = {"in2bblank.nc", "in2bblankc.nc"}
        For Each n As String In names
            IO.File.Delete(IO.Path.Combine(Dir, n))
        Next
        Using w As New ModalWatcher, f As FormInside2B = OpenFilled()
            f.txtFile.Text = names(0) : f.txtFile2.Text = names(1)
            f.txtRad.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            ' An empty txtRad gives exactly one dialog and stops the run.
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(names.Any(Function(n) IO.File.Exists(IO.Path.Combine(Dir, n))))
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        ' Closing this form is what stores the changed values; the second form, opened without
        ' OpenFilled, must show them.
        Using f As FormInside2B = OpenFilled()
            f.txtRad.Text = "9.5"
            f.RdoBtnNo.Checked = True : f.RdoBtn2way.Checked = True
            f.Close()
        End Using
        Using f As New FormInside2B
            f.Show()
            Assert.Equal("9.5", f.txtRad.Text)
            Assert.Equal("in2bc.nc", f.txtFile2.Text)
            Assert.True(f.RdoBtnNo.Checked And f.RdoBtn2way.Checked)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadDataTakesTheShapeFromTheInside2IniFile()
        ' RMenInside2.ini: ten tool lines (FeedD last), then Zrapid XHaba Depth Rad Ystart Yend, then
        ' the folder, three file names and G92.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "RMenInside2.ini"),
                              {"10", "2", "300", "1000", "2", "5", "6", "1", "0.5", "150",
                               "12", "40", "20", "9", "-5", "55", Dir, "a.nc", "b.nc", "c.nc", "1"})
        Using f As FormInside2B = OpenFilled()
            f.btnRead.PerformClick()
            Assert.Equal({"12", "40", "20", "9", "-5", "55", "6"},
                         {f.txtZrapid.Text, f.txtXHaba.Text, f.txtDepth.Text, f.txtRad.Text, f.txtYstart.Text,
                          f.txtYend.Text, f.txtDia.Text})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        Using w As New ModalWatcher, f As FormInside2B = OpenFilled()
            ' Exe runs first so both files exist for the display buttons.
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.Close()
            ' Both windows carry exactly this caption, two spaces included, so equality rather
            ' than a prefix is tested.
            Assert.Equal(2, w.Captions.Where(Function(c) c = "Radial Chamfer  ( Grid 10mm )").Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonTimesTheMainFile()
        ' From X0 Y0 at the rapid height 10, a cut to Z0 at F100 takes 0.1 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "in2btime.nc"), {"G01Z0.000F100"})
        ' Fixed speeds and factors of 1 make the times predictable; with no G00 line the rapid
        ' time is 0.00.
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 1 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormInside2B = OpenFilled()
            f.txtFile.Text = "in2btime.nc"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            f.Close()
            Assert.Equal({"in2btime.nc", "0.00 min", "0.10 min", "0.10 min"}, shown)
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonsRunTheEditorWithTheirFiles()
        Using f As FormInside2B = OpenFilled()
            ' Each EDIT button runs the editor with the folder and its own file name joined by a
            ' backslash.
            Assert.Equal({Dir & "\in2b.nc", Dir & "\in2bc.nc"},
                         {Edited(f.btnEdit), Edited(f.btnEditC)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormInside2B = OpenFilled()
            f.txtDia.Text = "6mm"
            ' Each of the three buttons must give one message containing 6mm.
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ZeroDepthIsRefused()
        IO.File.Delete(IO.Path.Combine(Dir, "in2bzero.nc"))
        Using w As New ModalWatcher, f As FormInside2B = OpenFilled()
            ' A depth of 0 is refused with a single message before the file is written.
            f.txtFile.Text = "in2bzero.nc" : f.txtDepth.Text = "0"
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal({"Cutting Depth of Material is 0 or Minus Value."}, w.Texts)
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "in2bzero.nc")))
    End Sub

End Class
