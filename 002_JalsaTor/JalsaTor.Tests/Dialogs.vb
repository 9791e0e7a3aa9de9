Imports System.Reflection
Imports System.Windows.Forms

''' <summary>
''' Answers the modal windows the form opens, on the test's thread: a 50 ms Windows Forms timer
''' reads and closes each message box (Mono's MessageBox+MessageBoxForm) into Messages and hands
''' any other modal dialog to OnDialog.
''' </summary>
Public NotInheritable Class Dialogs
    Implements IDisposable

    Public ReadOnly Messages As New List(Of String)
    Public OnDialog As Action(Of Form)
    Private ReadOnly timer As New Timer With {.Interval = 50}
    Private busy As Boolean

    Public Sub New()
        AddHandler timer.Tick, AddressOf Answer
        timer.Start()
    End Sub

    Private Sub Answer(sender As Object, e As EventArgs)
        If busy Then Return
        busy = True
        Try
            For Each open As Form In Application.OpenForms.Cast(Of Form)().ToList()
                If Not open.Visible Then Continue For
                If open.GetType().FullName.EndsWith("MessageBox+MessageBoxForm") Then
                    Messages.Add(CStr(open.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(open)))
                    open.Close()
                ElseIf open.Modal AndAlso OnDialog IsNot Nothing Then
                    OnDialog(open)
                End If
            Next
        Finally
            busy = False
        End Try
    End Sub

    ''' <summary>Creates the main window as My.Application does and shows it.</summary>
    Public Function OpenMain() As Main
        Dim form As New Main()
        form.Show()
        Application.DoEvents()
        Return form
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Stop()
        timer.Dispose()
    End Sub

End Class
