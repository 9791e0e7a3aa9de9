Imports System.Data.Linq
Imports System.Data.SqlClient
Imports log4net

''' <summary>
''' Writes imported survey data through LINQ to SQL on the tblClient entity.
''' </summary>
Public Class LinqToSql

    ''' <summary>
    ''' Updates the tblClient row with this ClientID from the details, keyed by tblClient property name.
    ''' For number and date columns "" and "0" mean no value and are stored as NULL.
    ''' Returns False, after logging, when the update fails.
    ''' </summary>
    Public Function UpdateClientData(ByVal clientID As Integer, ByVal details As Dictionary(Of String, String), ByVal log As ILog) As Boolean
        Try
            Using dataContext As New DataContext(New SqlConnection(Main.ConnectionString))
                Dim client As tblClient = dataContext.GetTable(Of tblClient)().Single(Function(c) c.ClientID = clientID)
                For Each detail As KeyValuePair(Of String, String) In details
                    Dim clientProperty As System.Reflection.PropertyInfo = GetType(tblClient).GetProperty(detail.Key)
                    Dim valueType As Type = If(Nullable.GetUnderlyingType(clientProperty.PropertyType), clientProperty.PropertyType)
                    If valueType Is GetType(String) Then
                        clientProperty.SetValue(client, detail.Value, Nothing)
                    ElseIf detail.Value = String.Empty OrElse detail.Value = "0" Then
                        clientProperty.SetValue(client, Nothing, Nothing)
                    Else
                        clientProperty.SetValue(client, Convert.ChangeType(detail.Value, valueType), Nothing)
                    End If
                Next
                dataContext.SubmitChanges()
            End Using
            log.Info(String.Format("Client {0} updated", clientID))
            Return True
        Catch ex As Exception
            log.Error("UpdateClientData - Error", ex)
            Return False
        End Try
    End Function

End Class
