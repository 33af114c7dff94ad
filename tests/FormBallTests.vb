''' <summary>
''' Drives FormBall through its buttons: most tests fill it with OpenFilled, click, then read the
''' files written to the start-up folder or the dialog texts and captions a ModalWatcher caught. The
''' Exe test traces the NC and check programs against worked geometry. Tests set shared globals such
''' as English and the rapid speeds before clicking, since those decide the messages and times.
''' </summary>
Public Class FormBallTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    ''' <summary>Opens the editor, as the main menu does after the licence check, and fills its fields.</summary>
    Private Shared Function OpenFilled() As FormBall
        ' English is shared state; setting it makes every checked message and caption the English
        ' one.
        English = True
        Dim f As New FormBall
        f.Show()
        f.txtDia.Text = "6" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000" : f.txtZkirikomi.Text = "0.5"
        f.txtNokosi.Text = "0.1" : f.txtZrapid.Text = "10" : f.txtCLen.Text = "5" : f.txtYstart.Text = "0"
        f.txtYend.Text = "30" : f.txtDir.Text = Dir : f.txtFile.Text = "ball.nc" : f.txtFile2.Text = "ballc.nc"
        f.RdoBtnYes.Checked = True : f.RdoBtn1way.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcAndCheckFiles()
        ' The watcher is opened before the form so it catches every dialog the click raises.
        Using w As New ModalWatcher, f As FormBall = OpenFilled()
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "ball.nc"))
        Assert.Equal({"%", "(R CHAMFER BALL)", "(R CHAMFER LENGTH 5.00)", "(BALL 6.00 PAI 0.10 REMAINDER)"}, nc.Take(4))
        ' The ball centre runs on radius 5 + 3 + 0.1 = 8.1 about X-5 Z-5 (tip: Z - 3); pitch 0.5 on
        ' radius 5 rounds to 16 steps of pi/32. First step: X = 8.1 sin(pi/32) - 5 = -4.206,
        ' Z = 8.1 cos(pi/32) - 8 = 0.061; the last, at 90 degrees: X 3.1, Z -8.
        Assert.Equal({"G90G92X0Y0Z10.000", "S1000", "F300", "M03", "G00X-5.000Y0.000", "G01X-4.206", "G01Z0.061",
                      "G01Y30.000", "G00Z10.000", "G00X-3.420Y0.000"}, nc.Skip(6).Take(10))
        ' The program ends with the 90-degree pass, returns to X0 Y0, then M05 and M02 end it.
        Assert.Equal({"G00X3.100Y0.000", "G01Z-8.000", "G01Y30.000", "G00Z10.000", "G00X0Y0", "M05", "M02", "%"},
                     nc.Skip(nc.Length - 8))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "ballc.nc"))
        Assert.Equal("(CHECK R CHAMFER BALL)", chk(1))
        ' The check cuts once at angle 0, where the tip is at the remainder height, then traces the profile.
        Assert.Equal({"G00X-5.000Y0.000", "G01Z0.100", "G01Y30.000"}, chk.Skip(10).Take(3))
        ' Index 16 is the first profile point: the main file's first step, written as one combined
        ' move.
        Assert.Equal("G01X-4.206Z0.061", chk(16))
        Assert.Equal({"G01X3.100Z-8.000", "M01", "M03", "G00Z10.000"}, chk.Skip(chk.Length - 8).Take(4))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        ' Deleted first so a file left by an earlier run cannot satisfy the final assertion.
        IO.File.Delete(IO.Path.Combine(Dir, "ballblank.nc"))
        Using w As New ModalWatcher, f As FormBall = OpenFilled()
            f.txtFile.Text = "ballblank.nc"
            f.txtZkirikomi.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            ' Exactly one dialog: the empty txtZkirikomi stops the run before any file is written.
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "ballblank.nc")))
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        ' Closing this form is what stores the changed values; the second form, opened without
        ' OpenFilled, must show them.
        Using f As FormBall = OpenFilled()
            f.txtCLen.Text = "7.5"
            f.RdoBtnNo.Checked = True : f.RdoBtn2way.Checked = True
            f.Close()
        End Using
        Using f As New FormBall
            f.Show()
            Assert.Equal({"6", "7.5", "ballc.nc"}, {f.txtDia.Text, f.txtCLen.Text, f.txtFile2.Text})
            Assert.True(f.RdoBtnNo.Checked And f.RdoBtn2way.Checked)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadDataTakesTheRadiusEditorsFields()
        ' RMentori.ini: Dia CornerR Feed Speed Zkirikomi MiniHaba MaxHaba Nokosi XNige, then Zrapid CLen Ystart Yend.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "RMentori.ini"),
                              {"10", "2", "300", "1000", "0.5", "1", "1.2", "0.2", "5", "12", "7.5", "-3", "45",
                               Dir, "rad.nc", "radc.nc", "1", "1", "0"})
        Using f As FormBall = OpenFilled()
            f.btnRead.PerformClick()
            Assert.Equal({"6", "12", "7.5", "-3", "45"},
                         {f.txtDia.Text, f.txtZrapid.Text, f.txtCLen.Text, f.txtYstart.Text, f.txtYend.Text})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        ' Exe runs first so the NC and check files exist for the display buttons.
        Using w As New ModalWatcher, f As FormBall = OpenFilled()
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.Close()
            Assert.Equal(2, w.Captions.Where(Function(c) c.StartsWith("Outside Radial Chamfer")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonTimesTheMainFile()
        ' The tool starts at the rapid height 20: 20 down at F100 is 0.2 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "balltime.nc"), {"%", "G01Z0.000F100", "%"})
        ' With all rapid speeds 1000 and both factors 1 the times are predictable; the file has no
        ' G00 line, so rapid shows 0.00.
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 1 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormBall = OpenFilled()
            f.txtFile.Text = "balltime.nc" : f.txtZrapid.Text = "20"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            ' FastZ at 0 makes the second click fail, so the last dialog is the error message.
            FastZ = 0
            f.BtnTimeA.PerformClick()
            f.Close()
            Assert.Equal({"balltime.nc", "0.00 min", "0.20 min", "0.20 min"}, shown)
            Assert.Equal("Ther is an Error. and Can't Excecute.", w.Texts.Last())
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonsRunTheEditorWithTheFiles()
        Using f As FormBall = OpenFilled()
            ' Each EDIT button runs the editor with the folder and its own file name joined by a
            ' backslash.
            Assert.Equal({Dir & "\ball.nc", Dir & "\ballc.nc"},
                         {Edited(f.btnEdit), Edited(f.btnEditC)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormBall = OpenFilled()
            f.txtDia.Text = "6mm"
            ' Each of the three buttons must give one message containing 6mm.
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

End Class
