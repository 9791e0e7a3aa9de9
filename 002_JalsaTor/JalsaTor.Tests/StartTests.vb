Imports System.Configuration
Imports System.IO
Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsVersionConnectsAndEmptiesTempFolder()
        ' A leftover file is put in the temp folder before the window opens, so the check after it
        ' closes shows the folder goes away even when it is not empty.
        Directory.CreateDirectory(Main.DirectoryPath)
        File.WriteAllText(Path.Combine(Main.DirectoryPath, "left.xml"), "<Root />")
        Data.UseMover(7001)

        ' Both the Dialogs object and the main window it opens are disposed at End Using, so the
        ' folder check below runs only after the window has closed.
        Using ui As New Dialogs(), form = ui.OpenMain()
            Assert.Equal(ConfigurationManager.AppSettings("version"), form.lblVersion.Text)
            Assert.Empty(ui.Messages)
            ' The trailing semicolon makes the match cover the whole Data Source value, not just
            ' its beginning.
            Assert.Contains("Data Source=" & Settings.SQLServer & ";", Main.ConnectionString)
        End Using
        Assert.False(Directory.Exists(Main.DirectoryPath))
    End Sub

    <Fact>
    Public Sub UnreachableSqlServerGivesTheLoadingErrorMessage()
        ' The current value is kept so the Finally block can restore it for the tests that run
        ' after this one.
        Dim server As String = Settings.SQLServer
        ' An empty setting means this machine's default server (port 1433), so a port where nothing listens stands for a stopped one.
        Settings.SQLServer = "127.0.0.1,1"
        Try
            Using ui As New Dialogs(), form = ui.OpenMain()
                ' Assert.Single proves that loading gives exactly one message, so the message from
                ' the upload click that follows is at index 1.
                Assert.StartsWith("Error on loading ", Assert.Single(ui.Messages))
                form.cmdUploadSurveydata.PerformClick()
                Assert.StartsWith("Error occured getting the Mover Company ID: ", ui.Messages(1))
            End Using
        Finally
            Settings.SQLServer = server
        End Try
    End Sub

End Class
