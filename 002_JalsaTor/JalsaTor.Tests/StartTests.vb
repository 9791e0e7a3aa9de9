Imports System.Configuration
Imports System.IO
Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub MainWindowShowsVersionAndEmptiesTempFolder()
        Directory.CreateDirectory(Main.DirectoryPath)
        File.WriteAllText(Path.Combine(Main.DirectoryPath, "left.xml"), "<Root />")

        Using form As New Main()
            Assert.Equal(ConfigurationManager.AppSettings("version"), form.lblVersion.Text)
        End Using
        Assert.False(Directory.Exists(Main.DirectoryPath))
    End Sub

End Class
