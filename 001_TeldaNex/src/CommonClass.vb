Imports System.Data.Common

''' <summary>
''' Helpers shared by the job classes of the service and of the program.
''' </summary>
Public Class CommonClass

    ''' <summary>
    ''' Reads the mover company id (tblPreferences.ClientID) as Service1.GetMoverCompanyID does; 0 when none.
    ''' Opens the connection if it is closed.
    ''' </summary>
    Public Shared Function GetMoverCompanyID(ByVal connection As DbConnection) As Integer
        If connection.State = ConnectionState.Closed Then
            connection.Open()
        End If
        Using command As DbCommand = connection.CreateCommand()
            command.CommandText = "SELECT TOP 1 ClientID FROM tblPreferences WHERE ClientID <> 0"
            Dim value As Object = command.ExecuteScalar()
            If value Is Nothing OrElse IsDBNull(value) Then
                Return 0
            End If
            Return CInt(value)
        End Using
    End Function

End Class
