Imports System.Windows.Forms

''' <summary>
''' Helpers for the program's forms.
''' </summary>
Public Class GeneralUtility

    ''' <summary>
    ''' Places the form in the middle of the screen it is on.
    ''' </summary>
    Public Shared Sub CenterForm(ByVal form As Form)
        Dim area As System.Drawing.Rectangle = Screen.FromControl(form).WorkingArea
        form.StartPosition = FormStartPosition.Manual
        form.Location = New System.Drawing.Point(area.Left + (area.Width - form.Width) \ 2, area.Top + (area.Height - form.Height) \ 2)
    End Sub

End Class
