''' <summary>
''' Drives FormInsideB through its buttons: most tests fill it with OpenFilled, click, then read the
''' files in the start-up folder or the dialogs a ModalWatcher caught. The Exe test traces the wall
''' passes and the arc of the NC and check programs against worked numbers. OpenFilled can also open
''' the form in Japanese, which the blank-field test uses for its message. Other tests cover the ini
''' file, RMenInside.ini, and the graph, time and editor buttons.
''' </summary>
Public Class FormInsideBTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    ''' <summary>Opens the editor, as the main menu does after the licence check, and fills its fields.</summary>
    Private Shared Function OpenFilled(Optional inEnglish As Boolean = True) As FormInsideB
        ' English is shared by every test; a caller passing False must set it back to True before
        ' its assertions.
        English = inEnglish
        Dim f As New FormInsideB
        f.Show()
        f.txtDia.Text = "6" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000" : f.txtZkirikomi.Text = "1"
        ' Remainder 0 puts the check file's first cut at Z 0 and the arc bottom at the full depth
        ' 15.
        f.txtNokosi.Text = "0" : f.txtZrapid.Text = "10" : f.txtXHaba.Text = "20" : f.txtDepth.Text = "15"
        f.txtRad.Text = "10" : f.txtYstart.Text = "0" : f.txtYend.Text = "30" : f.txtDir.Text = Dir
        f.txtFile.Text = "inb.nc" : f.txtFile2.Text = "inbc.nc"
        f.RdoBtnYes.Checked = True : f.RdoBtn1way.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcAndCheckFiles()
        Using w As New ModalWatcher, f As FormInsideB = OpenFilled()
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "inb.nc"))
        Assert.Equal({"%", "(INNER R CHAMFER BALL)", "(WIDTH 20.00 DEPTH 15.00 CORNER 10.00 R)"}, nc.Take(3))
        ' The ball centre (radius 3) runs down the wall at X = 3 - 20 = -17, tip from Z-1 by 1 to
        ' the arc start 15 - 10 + 3 = 8 deep: 8 passes of 5 lines. The arc, centre X-10 Z-5, radius
        ' 7, in 16 steps: first X = -10 - 7 cos(pi/32) = -16.966, Z = -5 - 7 sin(pi/32) - 3 = -8.686.
        Assert.Equal({"( ----------------- VERTICAL CUT ------------------ )", "G00X-17.000Y0.000", "G00Z9.000",
                      "G01Z-1.000", "G01Y30.000", "G00Z10.000"}, nc.Skip(9).Take(6))
        Assert.Equal({"G01Z-8.000", "G01Y30.000", "G00Z10.000", "( ----------------- R CUT ------------------ )",
                      "G00X-16.966Y0.000", "G00Z1.314", "G01Z-8.686"}, nc.Skip(47).Take(7))
        ' The last pass at the bottom of the arc: X -10, Z -15.
        Assert.Equal({"G00X-10.000Y0.000", "G00Z-5.000", "G01Z-15.000", "G01Y30.000", "G00Z10.000", "G00X0Y0", "M05", "M02", "%"},
                     nc.Skip(nc.Length - 9))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "inbc.nc"))
        Assert.Equal("(CHECK INNER R CHAMFER BALL)", chk(1))
        ' The check cuts once at the remainder height, steps down the wall and traces the arc.
        Assert.Equal({"G01Z0.000", "G01Y30.000"}, chk.Skip(12).Take(2))
        ' The check steps down the wall one Z line per level, so -7 and -8 sit just before the arc
        ' header at index 26.
        Assert.Equal({"G01Z-7.000", "G01Z-8.000", "( ----------------- R CUT ------------------ )", "G01X-16.966Z-8.686"},
                     chk.Skip(24).Take(4))
        Assert.Equal({"G01X-10.000Z-15.000", "M01", "M03", "G00Z10.000"}, chk.Skip(chk.Length - 8).Take(4))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        ' Deleted first so a file left by an earlier run cannot satisfy the final assertion.
        IO.File.Delete(IO.Path.Combine(Dir, "inbblank.nc"))
        Using w As New ModalWatcher, f As FormInsideB = OpenFilled()
            f.txtFile.Text = "inbblank.nc"
            f.txtDepth.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "inbblank.nc")))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesTheJapaneseMessage()
        Using w As New ModalWatcher, f As FormInsideB = OpenFilled(False)
            f.txtRad.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            ' Reset before the assertions so a failure cannot leave the shared flag False for
            ' later tests.
            English = True
            ' One Japanese message and one Japanese caption, and nothing else.
            Assert.Equal({"空白の項目があります。空白を埋めてください。"}, w.Texts)
            Assert.Equal({"エラー！"}, w.Captions)
        End Using
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        ' Closing this form is what stores the changed values; the second form, opened without
        ' OpenFilled, must show them.
        Using f As FormInsideB = OpenFilled()
            f.txtXHaba.Text = "25"
            f.RdoBtnNo.Checked = True : f.RdoBtn2way.Checked = True
            f.Close()
        End Using
        Using f As New FormInsideB
            f.Show()
            Assert.Equal({"6", "25", "10", "inbc.nc"}, {f.txtDia.Text, f.txtXHaba.Text, f.txtRad.Text, f.txtFile2.Text})
            Assert.True(f.RdoBtnNo.Checked And f.RdoBtn2way.Checked)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadDataTakesTheInsideEditorsFields()
        ' RMenInside.ini: Dia CornerR Feed Speed Zkirikomi MiniHaba MaxHaba RmenPitch Nokosi, then Zrapid
        ' XHaba Depth Rad Ystart Yend.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "RMenInside.ini"),
                              {"10", "2", "300", "1000", "0.5", "1", "1.2", "0.3", "0.2", "12", "40", "8", "4", "-3", "45",
                               Dir, "in.nc", "inc.nc", "in3.nc", "1", "1"})
        Using f As FormInsideB = OpenFilled()
            f.btnRead.PerformClick()
            Assert.Equal({"6", "12", "40", "8", "4", "-3", "45"},
                         {f.txtDia.Text, f.txtZrapid.Text, f.txtXHaba.Text, f.txtDepth.Text, f.txtRad.Text,
                          f.txtYstart.Text, f.txtYend.Text})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        ' Exe runs first so both files exist for the display buttons.
        Using w As New ModalWatcher, f As FormInsideB = OpenFilled()
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.Close()
            Assert.Equal(2, w.Captions.Where(Function(c) c.StartsWith("Inside Radial Chamfer")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonTimesTheMainFile()
        ' The tool starts at the rapid height 20: 20 down at F100 is 0.2 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "inbtime.nc"), {"%", "G01Z0.000F100", "%"})
        ' Fixed speeds and factors of 1 make the times predictable; with no G00 line the rapid
        ' time is 0.00.
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 1 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormInsideB = OpenFilled()
            f.txtFile.Text = "inbtime.nc" : f.txtZrapid.Text = "20"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            ' FastY at 0 makes the second click fail, so the last dialog is the error message.
            FastY = 0
            f.BtnTimeA.PerformClick()
            f.Close()
            Assert.Equal({"inbtime.nc", "0.00 min", "0.20 min", "0.20 min"}, shown)
            Assert.Equal("Ther is an Error. and Can't Excecute.", w.Texts.Last())
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonsRunTheEditorWithTheFiles()
        Using f As FormInsideB = OpenFilled()
            ' Each EDIT button runs the editor with the folder and its own file name joined by a
            ' backslash.
            Assert.Equal({Dir & "\inb.nc", Dir & "\inbc.nc"},
                         {Edited(f.btnEdit), Edited(f.btnEditC)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormInsideB = OpenFilled()
            f.txtDia.Text = "6mm"
            ' Each of the three buttons must give one message containing 6mm.
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

End Class
