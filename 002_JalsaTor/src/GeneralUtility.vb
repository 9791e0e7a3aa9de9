Imports System.Data.SqlClient
Imports System.Windows.Forms

''' <summary>
''' Helpers shared by the form and the job classes.
''' </summary>
Public Module GeneralUtility

    ''' <summary>
    ''' Places the form in the middle of the screen it is on.
    ''' </summary>
    Public Sub CenterForm(ByVal form As Form)
        Dim area As System.Drawing.Rectangle = Screen.FromControl(form).WorkingArea
        form.StartPosition = FormStartPosition.Manual
        form.Location = New System.Drawing.Point(area.Left + (area.Width - form.Width) \ 2, area.Top + (area.Height - form.Height) \ 2)
    End Sub

    ''' <summary>
    ''' Reads the mover company id (tblPreferences.ClientID) as Main.GetMoverCompanyID does; 0 when none.
    ''' Opens the connection if it is closed.
    ''' </summary>
    Public Function GetMoverCompanyID(ByVal connection As SqlConnection) As Integer
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        Using command As New SqlCommand("SELECT TOP 1 ClientID FROM tblPreferences WHERE ClientID <> 0", connection)
            Dim value As Object = command.ExecuteScalar()
            If value Is Nothing OrElse IsDBNull(value) Then
                Return 0
            End If
            Return CInt(value)
        End Using
    End Function

End Module
