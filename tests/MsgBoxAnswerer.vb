''' <summary>
''' Answers the program's modal windows while a test drives a handler: a message box gets Yes
''' (or OK), or No when the test asks for it, and its text is recorded; any other modal dialog
''' is recorded by its type, handed to the test's OnDialog and closed when it stays open.
''' </summary>
Public Class MsgBoxAnswerer
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Dialogs As New List(Of String)
    Public Answer As DialogResult = DialogResult.Yes
    Public OnDialog As Action(Of Form)

    Private ReadOnly timer As New Timer With {.Interval = 50}
    Private ReadOnly seen As New HashSet(Of Form)

    Public Sub New()
        AddHandler timer.Tick, AddressOf Tick
        timer.Start()
    End Sub

    Private Sub Tick(ByVal sender As Object, ByVal e As EventArgs)
        seen.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse seen.Contains(f) Then Continue For
            seen.Add(f)
            If f.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f)))
                Dim buttons = CType(f.GetType().GetField("msgbox_buttons", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), MessageBoxButtons)
                f.DialogResult = If(buttons = MessageBoxButtons.YesNo, Answer, DialogResult.OK)
            Else
                Dialogs.Add(f.GetType().Name)
                If OnDialog IsNot Nothing Then OnDialog(f)
                If f.Visible Then f.Close()
            End If
        Next
    End Sub

    ''' <summary>Lets the message loop run until the condition holds or the time is up.</summary>
    Public Shared Sub WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 10)
        Dim until As Date = Now.AddSeconds(seconds)
        While Not condition() AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub
End Class
