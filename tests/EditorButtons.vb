''' <summary>Runs an editor's EDIT and TIME buttons and returns what they lead to.</summary>
Public Module EditorButtons

    Private ReadOnly Record As String = IO.Path.Combine(Application.StartupPath, "editor.out")

    ''' <summary>
    ''' Clicks the EDIT button b with UseEditor pointed at a script that records its argument, and
    ''' returns the path the editor was run with.
    ''' </summary>
    Public Function Edited(b As Button) As String
        Dim script As String = IO.Path.Combine(Application.StartupPath, "editor.sh")
        IO.File.WriteAllText(script, "#!/bin/sh" & vbLf & "printf %s ""$1"" > """ & Record & """" & vbLf)
        Process.Start("chmod", "+x " & script).WaitForExit()
        UseEditor = script
        IO.File.Delete(Record)
        b.PerformClick()
        For i As Integer = 1 To 50
            If IO.File.Exists(Record) AndAlso IO.File.ReadAllText(Record) <> "" Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Return IO.File.ReadAllText(Record)
    End Function

    ''' <summary>Clicks the TIME button b and returns the file name and times its FormNcTime shows.</summary>
    Public Function TimeShown(w As ModalWatcher, b As Button) As String()
        Dim shown() As String = Nothing
        w.OnModal = Sub(t) shown = {CType(t, FormNcTime).LblFile.Text, CType(t, FormNcTime).LblRapid.Text,
                                    CType(t, FormNcTime).LblCut.Text, CType(t, FormNcTime).LblTotal.Text}
        b.PerformClick()
        Return shown
    End Function

    ''' <summary>
    ''' Clicks each display or time button b while a numeric field holds "6mm", and checks that each
    ''' shows the conversion error and opens nothing.
    ''' </summary>
    Public Sub EachShowsTheConversionError(w As ModalWatcher, ParamArray b() As Button)
        For Each btn As Button In b
            btn.PerformClick()
        Next
        Assert.Equal(b.Length, w.Texts.Count)
        Assert.All(w.Texts, Sub(t) Assert.Contains("6mm", t))
    End Sub

End Module
