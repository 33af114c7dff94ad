Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Watches for modal windows (message boxes, dialogs) while a test runs on the UI thread: each one
''' is recorded, handed to OnModal if set, and answered with Answer.
''' </summary>
Public Class ModalWatcher
    Implements IDisposable

    Public ReadOnly Captions As New List(Of String)
    Public ReadOnly Texts As New List(Of String)
    Public Answer As DialogResult = DialogResult.OK
    Public OnModal As Action(Of Form)
    Private WithEvents Tm As New Timer With {.Interval = 50}

    Public Sub New()
        Tm.Start()
    End Sub

    Private Sub Tm_Tick(sender As Object, e As EventArgs) Handles Tm.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse f.Tag Is "seen" Then Continue For
            f.Tag = "seen"
            Captions.Add(f.Text)
            ' Mono's message box keeps its text in a private field.
            Dim fld = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Texts.Add(If(fld Is Nothing, f.Text, CStr(fld.GetValue(f))))
            If OnModal IsNot Nothing AndAlso fld Is Nothing Then OnModal(f)
            f.DialogResult = Answer
            f.Close()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tm.Stop()
        Tm.Dispose()
    End Sub
End Class
