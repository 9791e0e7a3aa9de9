Imports System.IO
Imports System.Windows.Forms
Imports Xunit

Public Class SettingsTests

    <Fact>
    Public Sub DialogShowsTheFourSettingsOkSavesForTheNextStartCancelLeaves()
        ' A user data folder of its own, where each start of the program keeps its user.config.
        Dim dataHome As String = Environment.GetEnvironmentVariable("XDG_DATA_HOME")
        Dim folder As String = Path.Combine(Path.GetTempPath(), "JalsaTor.Tests-" & Guid.NewGuid().ToString("N"))
        Environment.SetEnvironmentVariable("XDG_DATA_HOME", folder)
        Try
            Dim first() As String = StartProgramInSettings({Nothing, "OtherDatabase", Nothing, "Secret"}, True)
            Assert.Equal({"127.0.0.1", "MoveManSQL", "sa", "MoveMan"}, first)
            Dim second() As String = StartProgramInSettings({"elsewhere", Nothing, Nothing, Nothing}, False)
            Assert.Equal({"127.0.0.1", "OtherDatabase", "sa", "Secret"}, second)
            Assert.Equal(second, StartProgramInSettings({}, False))
        Finally
            Environment.SetEnvironmentVariable("XDG_DATA_HOME", dataHome)
            If Directory.Exists(folder) Then Directory.Delete(folder, True)
        End Try
    End Sub

    ''' <summary>
    ''' Starts JalsaTor.exe as the start command does, as the entry assembly of an application domain
    ''' with its own JalsaTor.exe.config, so that My.Settings loads and saves as at a real start; clicks
    ''' Settings, types each value of typed that is not Nothing, clicks OK or Cancel and closes the window.
    ''' Returns what the dialog showed.
    ''' </summary>
    Private Shared Function StartProgramInSettings(ByVal typed() As String, ByVal ok As Boolean) As String()
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        Dim domain As AppDomain = AppDomain.CreateDomain("JalsaTor.exe", Nothing, New AppDomainSetup With {
            .ApplicationBase = bin, .ConfigurationFile = Path.Combine(bin, "JalsaTor.exe.config")})
        Try
            domain.SetData("typed", typed)
            domain.SetData("ok", ok)
            domain.DoCallBack(AddressOf AnswerSettingsWhenIdle)
            domain.ExecuteAssembly(Path.Combine(bin, "JalsaTor.exe"))
            Return DirectCast(domain.GetData("shown"), String())
        Finally
            AppDomain.Unload(domain)
        End Try
    End Function

    Private Shared clicked As Boolean

    Private Shared Sub AnswerSettingsWhenIdle()
        AddHandler Application.Idle, AddressOf OnIdle
    End Sub

    Private Shared Sub OnIdle(ByVal sender As Object, ByVal e As EventArgs)
        Dim form As Main = Application.OpenForms.OfType(Of Main)().FirstOrDefault()
        Dim dialog As SqlSettings = Application.OpenForms.OfType(Of SqlSettings)().FirstOrDefault()
        If dialog IsNot Nothing AndAlso dialog.Visible Then
            Dim boxes() As TextBox = {dialog.txtServer, dialog.txtDatabase, dialog.txtUsername, dialog.txtPassword}
            AppDomain.CurrentDomain.SetData("shown", boxes.Select(Function(box) box.Text).ToArray())
            Dim typed = DirectCast(AppDomain.CurrentDomain.GetData("typed"), String())
            For i = 0 To typed.Length - 1
                If typed(i) IsNot Nothing Then boxes(i).Text = typed(i)
            Next
            If CBool(AppDomain.CurrentDomain.GetData("ok")) Then dialog.cmdOK.PerformClick() Else dialog.cmdCancel.PerformClick()
        ElseIf form IsNot Nothing AndAlso form.Visible AndAlso Not clicked Then
            clicked = True
            form.cmdSettings.PerformClick()
            form.Close()
        End If
    End Sub

End Class
