Imports System.Threading

''' <summary>
''' Tests the main menu and the settings, R calculation and maintenance forms; they share one
''' process, so the menu's named mutex and the global settings carry over from test to test.
''' </summary>
Public Class MainMenuTests

    Private Shared ReadOnly Dir As String = Application.StartupPath

    Private Shared Function OpenMenu(ParamArray language() As String) As FormMain
        ' The menu reads Language.ini while loading, so the file is written before Show and
        ' deleted after, leaving no language file for the next test.
        IO.File.WriteAllLines(IO.Path.Combine(Dir, "Language.ini"), language)
        Dim f As New FormMain
        f.Show()
        IO.File.Delete(IO.Path.Combine(Dir, "Language.ini"))
        Return f
    End Function

    ''' <summary>
    ''' The menu never releases its single-instance mutex (the end of the process does), so a test
    ''' releases it after closing the menu, for the next menu in this process.
    ''' </summary>
    Private Shared Sub CloseMenu(f As FormMain)
        f.Close()
        ' Mutex ownership belongs to a thread, so a new handle to the same named mutex on this
        ' thread can release what the menu took.
        Using m As New Mutex(False, "RMentori")
            m.ReleaseMutex()
        End Using
    End Sub

    <Fact>
    Public Sub LoadReadsTheIniFilesAndCloseWritesParameterIni()
        Dim param As String = IO.Path.Combine(Dir, "Parameter.ini")
        ' The lines are the editor, the rapid rates X, Y and Z, then the rapid and cutting
        ' correction factors, one per line in that order.
        IO.File.WriteAllLines(param, {"vi", "100", "200", "300", "1.5", "2.5"})
        ' A second line OFF hides the language button.
        Dim f As FormMain = OpenMenu("ENGLISH", "OFF")
        Assert.True(English)
        Assert.False(f.btnEnglish.Visible)
        Assert.Equal("RADIUS", f.btnRadius.Text)
        Assert.Equal({"vi", "100", "200", "300", "1.5", "2.5"},
                     {UseEditor, CStr(FastX), CStr(FastY), CStr(FastZ), CStr(G00Hosei), CStr(G01Hosei)})
        ' Changing a global after loading shows that close writes the current values, not a copy
        ' of the file it read.
        FastX = 150
        CloseMenu(f)
        Assert.Equal({"vi", "150", "200", "300", "1.5", "2.5"}, IO.File.ReadAllLines(param))
    End Sub

    <Fact>
    Public Sub BadParameterIniIsReportedAndWrittenAgainOnClose()
        Dim param As String = IO.Path.Combine(Dir, "Parameter.ini")
        IO.File.WriteAllLines(param, {"vi", "", "200", "300", "1.5", "2.5"})
        ' Zeroing the globals first makes what close writes predictable after the bad read: every
        ' number comes out 0.
        FastX = 0 : FastY = 0 : FastZ = 0 : G00Hosei = 0 : G01Hosei = 0
        Using w As New ModalWatcher
            Dim f As FormMain = OpenMenu("ENGLISH")
            Assert.Contains("Parameter.ini", w.Texts.Single())
            CloseMenu(f)
        End Using
        Assert.Equal({"vi", "0", "0", "0", "0", "0"}, IO.File.ReadAllLines(param))
    End Sub

    <Fact>
    Public Sub LanguageButtonSwitchesTheLabels()
        Dim f As FormMain = OpenMenu("JAPANESE")
        Assert.True(f.btnEnglish.Visible)
        Assert.Equal({"ラジアス", "English"}, {f.btnRadius.Text, f.btnEnglish.Text})
        ' Each click toggles the language and relabels the menu in place, and the button then
        ' names the other language.
        f.btnEnglish.PerformClick()
        Assert.True(English)
        Assert.Equal({"RADIAL CHAMFER", "RADIAL CHAMFER", "U SLOT", "Japanese"},
                     {f.Text, f.Label1.Text, f.btnInsideR.Text, f.btnEnglish.Text})
        f.btnEnglish.PerformClick()
        Assert.Equal({"Ｒ面取", "Ｕ溝ボール"}, {f.Label1.Text, f.btnInsideR.Text})
        CloseMenu(f)
    End Sub

    <Fact>
    Public Sub EditorsAndRCalculationAreRefusedByTheLicenceCheck()
        Dim f As FormMain = OpenMenu("ENGLISH")
        Using w As New ModalWatcher
            ' Each of the eight buttons meets the licence check and is refused with one identical
            ' message.
            For Each b As Button In {f.btnRadius, f.btnBall, f.btnInside, f.btnInsideB, f.btnInside2, f.btnInside2B, f.btnInsideR, f.btnCalc}
                b.PerformClick()
            Next
            Assert.Equal(Enumerable.Repeat("Rmen_UserMath.dll is broken.", 8), w.Texts)
        End Using
        ' Only the menu is still open, so no refused click opened a form.
        Assert.All(Application.OpenForms.Cast(Of Form), Sub(o) Assert.IsType(Of FormMain)(o))
        CloseMenu(f)
    End Sub

    <Fact>
    Public Sub SecondCopyIsRefused()
        ' The other thread holds the named mutex until done is set, so the menu built here finds
        ' the program already running.
        Dim taken As New ManualResetEvent(False), done As New ManualResetEvent(False)
        Dim other As New Thread(Sub()
                                    Using m As New Mutex(False, "RMentori")
                                        m.WaitOne()
                                        taken.Set()
                                        done.WaitOne()
                                        m.ReleaseMutex()
                                    End Using
                                End Sub)
        other.Start()
        taken.WaitOne()
        English = True
        Dim param As String = IO.Path.Combine(Dir, "Parameter.ini")
        IO.File.Delete(param)
        Using w As New ModalWatcher
            Dim f As New FormMain
            f.Show()
            Application.DoEvents()
            Assert.Equal("Already Program has started!", w.Texts.First())
            Assert.False(f.Visible)
        End Using
        ' A mutex can only be released by the thread that owns it, so the other thread is
        ' signalled to release it before Join.
        done.Set()
        other.Join()
        ' The copy that was refused keeps its hands off the settings.
        Assert.False(IO.File.Exists(param))
    End Sub

    <Fact>
    Public Sub SettingsOkChangesTheValuesAndCancelLeavesThem()
        English = True
        ' Known values in all six settings let the dialog's fields and the effects of Cancel and
        ' OK be compared.
        UseEditor = "vi" : FastX = 100 : FastY = 200 : FastZ = 300 : G00Hosei = 1.5 : G01Hosei = 2.5
        Using w As New ModalWatcher
            Dim f As New FormSet
            f.Show()
            Assert.Equal({"vi", "100", "1.5"}, {f.txtEditor.Text, f.txtFastX.Text, f.txtG00Hosei.Text})
            f.txtFastX.Text = "9000"
            f.btnCancel.PerformClick()
            Assert.Equal(100, FastX)
            f = New FormSet
            f.Show()
            ' A blank editor name blocks OK with the blank message and leaves the dialog open for
            ' the next try.
            f.txtEditor.Text = ""
            f.btnOK.PerformClick()
            Assert.Equal({"Fill out the Blank."}, w.Texts)
            f.txtEditor.Text = "nano" : f.txtFastX.Text = "9000" : f.txtG01Hosei.Text = "1.2"
            f.btnOK.PerformClick()
            Assert.True(f.IsDisposed)
        End Using
        ' Only the three edited values change, and the other settings keep the values set at the
        ' start.
        Assert.Equal({"nano", "9000", "200", "300", "1.5", "1.2"},
                     {UseEditor, CStr(FastX), CStr(FastY), CStr(FastZ), CStr(G00Hosei), CStr(G01Hosei)})
    End Sub

    <Fact>
    Public Sub RCalculationGivesXAndZ()
        English = True
        Using w As New ModalWatcher, f As New FormAngle
            f.Show()
            ' R 10 at 30 degrees: X = 10 cos 30 = 8.660, Z = 10 sin 30 = 5.
            f.txtR.Text = "10" : f.txtAngle.Text = "30"
            f.btnCalc.PerformClick()
            Assert.Equal({"8.660", "5.000"}, {f.txtX.Text, f.txtZ.Text})
            ' The blank angle gives the only message the watcher recorded, so the valid
            ' calculation showed none.
            f.txtAngle.Text = ""
            f.btnCalc.PerformClick()
            Assert.Equal({"Fill out the Blank."}, w.Texts)
        End Using
    End Sub

    <Fact>
    Public Sub MaintenanceMovesTheLicenceOut()
        English = True
        Dim r1, s1, r2, s2 As Boolean
        Try
            Using w As New ModalWatcher, f As New UserFormMente
                f.Show()
                Assert.Equal("Not registered.", f.LblState.Text)
                f.btnRemove.PerformClick()
                Assert.Equal("License is moved out of This Computer.", w.Texts.Last())
                Assert.Equal("Moved out of this computer.", f.LblState.Text)
            End Using
            CheckRegS1(r1, s1)
            CheckRegS2(r2, s2)
            Assert.Equal({True, False, True, False}, {r1, s1, r2, s2})
        Finally
            ' The registry keys are deleted whether or not the checks pass, and the False argument
            ' means a missing key raises no error.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\Mnte", False)
            Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\BvupOD", False)
        End Try
    End Sub

End Class
