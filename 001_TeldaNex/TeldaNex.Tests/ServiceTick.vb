Imports System.Threading
Imports Xunit

''' <summary>
''' Lets the service's own timer fire once, soon, and waits until its Elapsed handler is done.
''' </summary>
Public Module ServiceTick

    Public Sub Run(ByVal service As Service1)
        Using done As New ManualResetEventSlim(False)
            ' Handlers run in the order they were added: this one after the service's tick.
            Dim signal As System.Timers.ElapsedEventHandler = Sub(sender, e) done.Set()
            AddHandler service.Timer_App.Elapsed, signal
            service.Timer_App.AutoReset = False
            service.Timer_App.Interval = 1
            Try
                Assert.True(done.Wait(TimeSpan.FromMinutes(3)), "the tick did not finish")
            Finally
                RemoveHandler service.Timer_App.Elapsed, signal
            End Try
        End Using
    End Sub

End Module
