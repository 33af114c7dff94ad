''' <summary>
''' Drives the outside radial chamfer editor like a user: OpenFilled shows a form and fills every
''' field, and each test then clicks a button and checks the result. Exe writes the NC and check
''' files into the startup folder. Close saves the fields, which a new form reads back on Show. The
''' time, edit and display buttons act on the files those fields name. Message texts and window
''' captions come from the watcher, and the time test sets the shared rapid rate and correction
''' globals that the time calculation reads.
''' </summary>
Public Class FormRadiusTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    ''' <summary>Opens the editor, as the main menu does after the licence check, and fills its fields.</summary>
    Private Shared Function OpenFilled() As FormRadius
        English = True
        Dim f As New FormRadius
        f.Show()
        f.txtDia.Text = "10" : f.txtCornerR.Text = "2" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000"
        f.txtZkirikomi.Text = "0.5" : f.txtMiniHaba.Text = "1" : f.txtMaxHaba.Text = "1.2" : f.txtNokosi.Text = "0.2"
        f.txtXNige.Text = "5" : f.txtZrapid.Text = "10" : f.txtCLen.Text = "5" : f.txtYstart.Text = "0"
        f.txtYend.Text = "30" : f.txtDir.Text = Dir : f.txtFile.Text = "rad.nc" : f.txtFile2.Text = "radc.nc"
        f.RdoBtnYes.Checked = True : f.RdoBtn1way.Checked = True : f.RdoBtnRN.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcAndCheckFiles()
        Using w As New ModalWatcher, f As FormRadius = OpenFilled()
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "rad.nc"))
        ' Approach X = tool radius 5 + remainder 0.2 + X distance 5; the first level is one Z step
        ' under the top of the arc of radius 5 + 2 + 0.2, that is 6.7 - 7 = -0.3.
        Assert.Equal({"%", "(R CHAMFER RADIUS)", "(R CHAMFER LENGTH 5.00)"}, nc.Take(3))
        ' The rapid stops at 9.7, the first level -0.3 raised by the rapid height 10, before the
        ' feed down to that level.
        Assert.Equal({"G90G92X0Y0Z10.000", "S1000", "F300", "M03", "G00X10.200Y0.000", "G00Z9.700", "G01Z-0.300"},
                     nc.Skip(6).Take(7))
        Assert.Equal({"G00X0Y0", "M05", "M02", "%"}, nc.Skip(nc.Length - 4))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "radc.nc"))
        Assert.Equal("(CHECK R CHAMFER RADIUS)", chk(1))
        ' The check file includes an optional stop, M01.
        Assert.Contains("M01", chk)
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        IO.File.Delete(IO.Path.Combine(Dir, "blank.nc"))
        Using w As New ModalWatcher, f As FormRadius = OpenFilled()
            f.txtFile.Text = "blank.nc"
            ' Only the chamfer length is blanked, so the single blank message comes from it and no
            ' file is written.
            f.txtCLen.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "blank.nc")))
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        Using f As FormRadius = OpenFilled()
            f.txtCLen.Text = "7.5"
            ' Every radio group is flipped from the helper's choice, so the restore of each group
            ' is tested.
            f.RdoBtnNo.Checked = True : f.RdoBtn2way.Checked = True : f.RdoBtnRY.Checked = True
            f.Close()
        End Using
        Using f As New FormRadius
            f.Show()
            Assert.Equal("7.5", f.txtCLen.Text)
            Assert.Equal("radc.nc", f.txtFile2.Text)
            Assert.True(f.RdoBtnNo.Checked And f.RdoBtn2way.Checked And f.RdoBtnRY.Checked)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        Using w As New ModalWatcher, f As FormRadius = OpenFilled()
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.Close()
            Assert.Equal(2, w.Captions.Where(Function(c) c.StartsWith("Outside Radial Chamfer")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonShowsTheTimesOfTheFile()
        ' From X0 Y0 Z10: a rapid of 30, 40, 0 at 1000 mm/min takes 0.04 min, times 2; cutting 10 at
        ' F100 and 50 at F200 takes 0.1 + 0.25 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "time.nc"),
                              {"%", "G90G92X0Y0Z10.000", "F100", "M03", "G00X30.000Y40.000", "G01Z0.000", "G01X0Y0F200", "M02", "%"})
        ' The 0.04 min is the longest axis move, 40 over 1000, not the straight distance 50, and
        ' the cut of 50 runs back from X30 Y40 to the origin.
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 2 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormRadius = OpenFilled()
            f.txtFile.Text = "time.nc"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            ' A zero Y rate makes the calculation fail, so the second click shows the error
            ' message instead of times.
            FastY = 0
            f.BtnTimeA.PerformClick()
            f.Close()
            Assert.Equal({"time.nc", "0.08 min", "0.35 min", "0.43 min"}, shown)
            Assert.Equal("Ther is an Error. and Can't Excecute.", w.Texts.Last())
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonRunsTheEditorWithTheFile()
        Using f As FormRadius = OpenFilled()
            Assert.Equal({Dir & "\rad.nc"},
                         {Edited(f.btnEdit)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormRadius = OpenFilled()
            f.txtDia.Text = "6mm"
            ' The suffix leaves the diameter filled but not numeric, so every listed button meets
            ' the conversion error.
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

End Class
