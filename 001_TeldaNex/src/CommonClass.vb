Imports System.Data.Odbc

''' <summary>
''' Helpers shared by the service's job classes.
''' </summary>
Public Class CommonClass

    ''' <summary>
    ''' Reads the mover company id (tblPreferences.ClientID) as Service1.GetMoverCompanyID does; 0 when none.
    ''' Opens the connection if it is closed.
    ''' </summary>
    Public Shared Function GetMoverCompanyID(ByVal connection As OdbcConnection) As Integer
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        Using command As New OdbcCommand("SELECT TOP 1 ClientID FROM tblPreferences WHERE ClientID <> 0", connection)
            Dim value As Object = command.ExecuteScalar()
            If value Is Nothing OrElse IsDBNull(value) Then
                Return 0
            End If
            Return CInt(value)
        End Using
    End Function

End Class
