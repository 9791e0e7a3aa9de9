''' <summary>
''' Under Mono, a synchronous web-service call made on a thread that holds Windows Forms'
''' synchronization context can wait forever: Mono's HTTP client posts its completion to that
''' context while the click handler blocks it. The form makes its calls on the UI thread, so no
''' such context is installed.
''' </summary>
Partial Public Class Main
    Shared Sub New()
        WindowsFormsSynchronizationContext.AutoInstall = False
    End Sub
End Class
