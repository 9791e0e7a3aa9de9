Imports System.IO
Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub TimerRunsTheTickEveryTenMinutes()
        Using service As New Service1()
            Assert.True(service.Timer_App.Enabled)
            Assert.Equal(600000.0R, service.Timer_App.Interval)

            ' The tick empties the temp folder before it looks for data sources.
            Directory.CreateDirectory(Service1.directoryPath)
            ServiceTick.Run(service)
            Assert.False(Directory.Exists(Service1.directoryPath))
        End Using
    End Sub

End Class
