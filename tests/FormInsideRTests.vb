Imports System.Reflection

''' <summary>
''' Each test opens the U slot ball editor, clicks its buttons, then checks the files written to the
''' startup folder, the recorded message texts or captions, or the fields a later form restores.
''' </summary>
Public Class FormInsideRTests

    ''' <summary>
    ''' Every output and ini file of these tests lands in this one folder, so files persist between
    ''' tests, and a test deletes first any file it must prove absent.
    ''' </summary>
    Private Shared ReadOnly Dir As String = Application.StartupPath

    ''' <summary>
    ''' Opens the editor, as the main menu does after the licence check, and fills its fields.
    ''' </summary>
    Private Shared Function OpenFilled() As FormInsideR
        ' The language flag is global and is read by the form, so it is set before construction to
        ' get the English labels and messages the asserts expect.
        English = True
        Dim f As New FormInsideR
        ' Showing first runs the form's load step, and the values set below then replace whatever
        ' it filled in from its ini file.
        f.Show()
        f.txtDia.Text = "6" : f.txtFeed.Text = "300" : f.txtSpeed.Text = "1000" : f.txtZkirikomi.Text = "1"
        f.txtNokosi.Text = "0" : f.txtMiniHaba.Text = "4" : f.txtMaxHaba.Text = "5" : f.txtFeedD.Text = "100"
        f.txtZrapid.Text = "10" : f.txtCenZ.Text = "0" : f.txtRad.Text = "10" : f.txtYstart.Text = "0"
        f.txtYend.Text = "30" : f.txtDir.Text = Dir : f.txtFile.Text = "inr.nc" : f.txtFile2.Text = "inrc.nc"
        f.RdoBtnYes.Checked = True : f.rdbAll.Checked = True
        Return f
    End Function

    <Fact>
    Public Sub ExeWritesTheNcAndCheckFiles()
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            ' The click handler runs on this thread, so both files are complete by the time they
            ' are read below.
            f.btnExe.PerformClick()
            f.Close()
            Assert.Equal("finished!", w.Texts.Last())
        End Using
        Dim nc() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "inr.nc"))
        Assert.Equal({"%", "(U SLOT BALL)", "(BALL 6.00 PAI 0.00 REMAINDER)"}, nc.Take(3))
        ' Wall: the ball centre (radius 3) spans X -7..7; 14 / width 4 gives 3 steps of 4.667, so passes
        ' at 2.333, -2.333, 7, -7, one pitch down at Z-1, the first one at FeedD.
        Assert.Equal({"( ----------------- VERTICAL CUT ------------------ )", "G00X2.333Y0.000", "G00Z10.000",
                      "G01Z-1.000", "G01Y30.000F100", "F300", "G01X-2.333", "G01Y0.000", "G01X7.000", "G01Y30.000",
                      "G01X-7.000", "G01Y0.000", "G00Z10.000"}, nc.Skip(10).Take(13))
        ' The bottom pass at X0 lies at the centre height 0 - radius 10.
        Assert.Equal({"G00X0Y0.000", "G00Z0.000", "G01Z-10.000", "G01Y30.000", "G00Z10.000", "G00X0Y0", "M05", "M02", "%"},
                     nc.Skip(nc.Length - 9))
        Dim chk() As String = IO.File.ReadAllLines(IO.Path.Combine(Dir, "inrc.nc"))
        Assert.Equal("(CHECK U SLOT BALL)", chk(1))
        ' The check steps down the +X wall to the centre height (tip -3), then follows the arc of
        ' radius 7 in 16 steps: first X = 7 cos(pi/32) = 6.966, Z = -7 sin(pi/32) - 3 = -3.686.
        Assert.Equal({"G00X7.000Y0.000", "G00Z10.000", "G01Z0.000", "G01Y30.000"}, chk.Skip(10).Take(4))
        ' The wall descent starts at Z 0 and drops by the Z step 1 to the tip height -3, where the
        ' arc takes over.
        Assert.Equal({"G01Z0.000", "G01Z-1.000", "G01Z-2.000", "G01Z-3.000", "G01X6.966Z-3.686"}, chk.Skip(17).Take(5))
        ' The trace ends at the arc's bottom, X 0 at Z -10 (centre 0 less radius 10), then rises
        ' back to Z 0 and retracts to the rapid height 10.
        Assert.Equal({"G01X0.000Z-10.000", "G01Z0.000", "G00Z10.000"}, chk.Skip(chk.Length - 7).Take(3))
    End Sub

    <Fact>
    Public Sub BlankFieldGivesItsMessageAndWritesNothing()
        IO.File.Delete(IO.Path.Combine(Dir, "inrblank.nc"))
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            f.txtFile.Text = "inrblank.nc"
            f.txtFeedD.Text = ""
            f.btnExe.PerformClick()
            f.Close()
            ' There is exactly one text because the handler stops at the blank check, before any
            ' file is written and before the completion message.
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
        Assert.False(IO.File.Exists(IO.Path.Combine(Dir, "inrblank.nc")))
    End Sub

    <Fact>
    Public Sub FieldsComeBackFromTheIniFile()
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            f.txtFeedD.Text = "150" : f.txtCenZ.Text = "-2"
            ' These values and radio choices differ from the helper's, so the second form must
            ' read them back rather than match what OpenFilled sets.
            f.RdoBtnNo.Checked = True : f.rdbOutside.Checked = True
            f.Close()
        End Using
        ' This form is shown without filling, so every value it shows comes from what closing the
        ' first form saved.
        Using w As New ModalWatcher, f As New FormInsideR
            f.Show()
            Assert.Equal({"6", "150", "-2", "inrc.nc"}, {f.txtDia.Text, f.txtFeedD.Text, f.txtCenZ.Text, f.txtFile2.Text})
            Assert.True(f.RdoBtnNo.Checked And f.rdbOutside.Checked)
            Assert.Empty(w.Texts)
            f.Close()
        End Using
    End Sub

    ''' <summary>Stands in for the program's images, which are all the same blank square: each carries its name.</summary>
    Private Class NamedImages
        Inherits Global.System.Resources.ResourceManager
        ''' <summary>
        ''' Each lookup returns a fresh 1x1 bitmap tagged with the requested resource name, so a
        ''' test can tell which picture the form chose.
        ''' </summary>
        Public Overrides Function GetObject(name As String, culture As Globalization.CultureInfo) As Object
            Return New Bitmap(1, 1) With {.Tag = name}
        End Function
    End Class

    <Fact>
    Public Sub PictureFollowsTheCentreHeight()
        ' Reflection reaches the cached private ResourceManager of the generated resources module,
        ' and once it is set the resource properties fetch images through it.
        Dim man As FieldInfo = GetType(FormInsideR).Assembly.GetType("RMentori.My.Resources.Resources") _
            .GetField("resourceMan", BindingFlags.NonPublic Or BindingFlags.Static)
        man.SetValue(Nothing, New NamedImages)
        Try
            ' On first use, with no RMenInsideR.ini, the centre height is blank.
            IO.File.Delete(IO.Path.Combine(Dir, "RMenInsideR.ini"))
            Using w As New ModalWatcher, f As New FormInsideR
                f.Show()
                Assert.Empty(w.Texts)
                Assert.Equal({"Uslotball1", "U SLOT BALL TOOL"}, {f.PictureBox1.Image.Tag, f.Text})
                f.Close()
            End Using
            Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
                f.txtCenZ.Text = "5"
                f.Close()
            End Using
            Using w As New ModalWatcher, f As New FormInsideR
                f.Show()
                Assert.Equal("UslotBall2", f.PictureBox1.Image.Tag)
                ' The picture is chosen again when focus leaves the centre height box, so each
                ' value is set between two focus moves: 5 chose the second picture, and 0 and
                ' blank both choose the first.
                f.txtCenZ.Focus()
                f.txtCenZ.Text = "0"
                f.txtRad.Focus()
                Assert.Equal("Uslotball1", f.PictureBox1.Image.Tag)
                f.txtCenZ.Focus()
                f.txtCenZ.Text = ""
                f.txtRad.Focus()
                Assert.Equal("Uslotball1", f.PictureBox1.Image.Tag)
                f.Close()
            End Using
        Finally
            ' Clearing the cache makes the generated property build the real manager on its next
            ' use, so later tests get the real images.
            man.SetValue(Nothing, Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub DisplayButtonsOpenTheGraphWindow()
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            f.btnExe.PerformClick()
            f.BtnDisp.PerformClick()
            f.BtnDispCheck.PerformClick()
            f.Close()
            Assert.Equal(2, w.Captions.Where(Function(c) c.StartsWith("U Slot Ball")).Count())
        End Using
    End Sub

    <Fact>
    Public Sub TimeButtonTimesTheMainFile()
        ' The tool starts at the rapid height 20: 20 down at F100 is 0.2 min.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "inrtime.nc"), {"%", "G01Z0.000F100", "%"})
        ' Rates of 1000 on every axis and correction factors of 1 keep the expected times plain,
        ' and these globals are shared with the other tests.
        FastX = 1000 : FastY = 1000 : FastZ = 1000 : G00Hosei = 1 : G01Hosei = 1
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            f.txtFile.Text = "inrtime.nc" : f.txtZrapid.Text = "20"
            Dim shown() As String = TimeShown(w, f.BtnTimeA)
            ' A zero X rate makes the time calculation fail, so the second click shows the error
            ' message instead of times.
            FastX = 0
            f.BtnTimeA.PerformClick()
            f.Close()
            ' The times are rapid, cutting and total: there is no rapid move, so the single cut
            ' gives 0.20 in both of the last two.
            Assert.Equal({"inrtime.nc", "0.00 min", "0.20 min", "0.20 min"}, shown)
            Assert.Equal("Ther is an Error. and Can't Excecute.", w.Texts.Last())
        End Using
    End Sub

    <Fact>
    Public Sub EditButtonsRunTheEditorWithTheFiles()
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            Assert.Equal({Dir & "\inr.nc", Dir & "\inrc.nc"},
                         {Edited(f.btnEdit), Edited(f.btnEditC)})
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub NonNumericFieldGivesAMessageOnDisplayAndTime()
        Using w As New ModalWatcher, f As FormInsideR = OpenFilled()
            ' A unit suffix leaves the diameter filled but not a number, so each of the three
            ' buttons hits the conversion error.
            f.txtDia.Text = "6mm"
            EachShowsTheConversionError(w, f.BtnDisp, f.BtnDispCheck, f.BtnTimeA)
            f.Close()
        End Using
    End Sub

End Class
