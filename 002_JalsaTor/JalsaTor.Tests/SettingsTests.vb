Imports Xunit

Public Class SettingsTests

    <Fact>
    Public Sub DialogShowsTheFourSettingsOkSavesCancelLeaves()
        Dim before() As String = {Settings.SQLServer, Settings.SQLDatabase, Settings.SQLUsername, Settings.SQLPassword}
        Dim shown() As String = Nothing
        Try
            Using ui As New Dialogs(), form = ui.OpenMain()
                ui.OnDialog = Sub(dialog)
                                  Dim settings = DirectCast(dialog, SqlSettings)
                                  shown = {settings.txtServer.Text, settings.txtDatabase.Text, settings.txtUsername.Text, settings.txtPassword.Text}
                                  settings.txtDatabase.Text = "OtherDatabase"
                                  settings.txtPassword.Text = "Secret"
                                  settings.cmdOK.PerformClick()
                              End Sub
                form.cmdSettings.PerformClick()
                Assert.Equal(before, shown)
                Settings.Reload()
                Assert.Equal("OtherDatabase", Settings.SQLDatabase)
                Assert.Equal("Secret", Settings.SQLPassword)
                Assert.Equal(before(0), Settings.SQLServer)

                ui.OnDialog = Sub(dialog)
                                  Dim settings = DirectCast(dialog, SqlSettings)
                                  settings.txtServer.Text = "elsewhere"
                                  settings.cmdCancel.PerformClick()
                              End Sub
                form.cmdSettings.PerformClick()
                Settings.Reload()
                Assert.Equal(before(0), Settings.SQLServer)
                Assert.Equal("OtherDatabase", Settings.SQLDatabase)
                Assert.Empty(ui.Messages)
            End Using
        Finally
            Settings.SQLServer = before(0)
            Settings.SQLDatabase = before(1)
            Settings.SQLUsername = before(2)
            Settings.SQLPassword = before(3)
            Settings.Save()
        End Try
    End Sub

End Class
