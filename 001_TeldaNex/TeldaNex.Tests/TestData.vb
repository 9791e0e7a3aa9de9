Imports System.Data.SqlClient
Imports System.IO
Imports Ionic.Zip
Imports Xunit

''' <summary>
''' Data the tests write into the two stand-ins: rows through SqlClient into the SQL Server stand-in,
''' files into the web-service stand-in's data folder (env WS_DATA). Every test makes its own rows.
''' </summary>
Public Module TestData

    Const ConnectionString As String = "Data Source=127.0.0.1,1433;Initial Catalog=MoveManSQL;User ID=sa;Password=MoveMan"

    ''' <summary>Lets the service's own timer run one tick, with the mover id set in tblPreferences.</summary>
    Public Sub Tick()
        Mover()
        Using service As New Service1()
            ServiceTick.Run(service)
        End Using
    End Sub

    ''' <summary>Runs a statement with values @p0, @p1...; the first column of the first row, or Nothing.</summary>
    Public Function Scalar(sql As String, ParamArray values() As Object) As Object
        Dim table = Rows(sql, values)
        Return If(table.Rows.Count = 0, Nothing, table.Rows(0)(0))
    End Function

    ''' <summary>The one row a query must find.</summary>
    Public Function Row(sql As String, ParamArray values() As Object) As DataRow
        Return Assert.Single(Rows(sql, values).Rows.Cast(Of DataRow))
    End Function

    Public Function Rows(sql As String, ParamArray values() As Object) As DataTable
        Using connection As New SqlConnection(ConnectionString), command As New SqlCommand(sql, connection)
            For i = 0 To values.Length - 1
                command.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim table As New DataTable()
            Using adapter As New SqlDataAdapter(command)
                adapter.Fill(table)
            End Using
            Return table
        End Using
    End Function

    ''' <summary>Inserts one row from column, value pairs; returns its identity.</summary>
    Public Function Insert(table As String, ParamArray pairs() As Object) As Integer
        Dim n = pairs.Length \ 2
        Dim columns = String.Join(",", Enumerable.Range(0, n).Select(Function(i) "[" & CStr(pairs(2 * i)) & "]"))
        Dim values = String.Join(",", Enumerable.Range(0, n).Select(Function(i) "@p" & i))
        Return CInt(Scalar($"INSERT INTO {table} ({columns}) VALUES ({values}); SELECT SCOPE_IDENTITY()",
                           Enumerable.Range(0, n).Select(Function(i) pairs(2 * i + 1)).ToArray()))
    End Function

    ''' <summary>The mover company id of these tests, kept as the one tblPreferences row the service reads.</summary>
    Public Function Mover() As Integer
        Const id As Integer = 5005
        Dim ids = Rows("SELECT ClientID FROM tblPreferences WHERE ClientID <> 0")
        If ids.Rows.Count <> 1 OrElse CInt(ids.Rows(0)(0)) <> id Then
            Scalar("DELETE FROM tblPreferences")
            Insert("tblPreferences", "ClientID", id)
        End If
        Return id
    End Function

    ''' <summary>A folder of the mover in the web-service stand-in's data folder.</summary>
    Public Function MoverFolder(ParamArray parts() As String) As String
        Dim data = Environment.GetEnvironmentVariable("WS_DATA")
        Assert.False(String.IsNullOrEmpty(data), "WS_DATA is not set")
        Dim folder = Path.Combine({data, Mover().ToString()}.Concat(parts).ToArray())
        Directory.CreateDirectory(folder)
        Return folder
    End Function

    Public Function NewClient() As Integer
        Return Insert("tblClient", "Firstname", "Ann", "Surname", "Client")
    End Function

    Public Const SurveyorEmail As String = "surveyor@example.org"

    ''' <summary>An appointment at 10:30 on the given day, for a new client, with a surveyor who has an email.</summary>
    Public Function NewAppointment(day As Date, text As String) As Integer
        Dim employee = Insert("tblEmployee", "Firstname", "Sam", "Surname", "Surveyor", "Email", SurveyorEmail)
        Return Insert("tblAppointmentDiary", "ClientID", NewClient(), "EmployeeID", employee, "Date", day.Date,
                      "StartTime", New Date(1899, 12, 30, 10, 30, 0), "EndTime", New Date(1899, 12, 30, 11, 30, 0), "Text", text)
    End Function

    ''' <summary>The server's record of an appointment, as the stand-in keeps it.</summary>
    Public Function ServerAppointment(id As Integer) As String
        Return Path.Combine(MoverFolder("appointments"), id & ".xml")
    End Function

    ''' <summary>Puts an appointment on the server as an earlier upload left it (10:30 on the day).</summary>
    Public Sub PutServerAppointment(id As Integer, day As Date, text As String)
        Dim appointment = <appointment>
                              <moverCompanyID><%= Mover() %></moverCompanyID>
                              <appointmentID><%= id %></appointmentID>
                              <appointmentDate><%= day.ToString("yyyy-MM-dd") %>T10:30:00</appointmentDate>
                              <appointmentDetails><%= text %></appointmentDetails>
                              <emailAddress><%= SurveyorEmail %></emailAddress>
                              <uploadedFile></uploadedFile>
                          </appointment>
        appointment.Save(ServerAppointment(id))
    End Sub

    ''' <summary>The XML file inside a zip the service or a tablet made.</summary>
    Public Function ZipXml(zipPath As String) As XElement
        Using zip = ZipFile.Read(zipPath), stream = zip.Entries.Single().OpenReader()
            Return XElement.Load(stream)
        End Using
    End Function

    ''' <summary>A finished survey as a tablet uploads it: the client, survey, one room with two items, a question and a quote.</summary>
    Public Function SurveyXml(client As Integer, inventory As String) As XElement
        Return <Root>
                   <tblClient><ClientID><%= client %></ClientID><Firstname>Ann</Firstname><Surname>Surveyed</Surname><Postcode>AB1 2CD</Postcode></tblClient>
                   <tblXMLSurvey><Inventory><%= inventory %></Inventory><ClientID><%= client %></ClientID><EmployeeID>3</EmployeeID>
                       <SurveyDate>14/12/2026 09:30:00</SurveyDate><SurveyNotes1>Narrow stairs</SurveyNotes1><Finished>true</Finished></tblXMLSurvey>
                   <tblXMLSurveyRoom><SurveyRoomID>7</SurveyRoomID><Description>Lounge</Description><RoomNotes>Bay window</RoomNotes></tblXMLSurveyRoom>
                   <tblXMLSurveyItem><SurveyItemID>1</SurveyItemID><SurveyRoomID>7</SurveyRoomID><Description>Sofa</Description><NumberOf>2</NumberOf><VolumeFT>40</VolumeFT></tblXMLSurveyItem>
                   <tblXMLSurveyItem><SurveyItemID>2</SurveyItemID><SurveyRoomID>7</SurveyRoomID><Description>Lamp</Description><NumberOf>0</NumberOf></tblXMLSurveyItem>
                   <tblSurveyQuestion><SurveyStandardQuestionID>5</SurveyStandardQuestionID><SurveyStandardQuestion>Lift?</SurveyStandardQuestion><SurveyQuestionAnswer>Yes</SurveyQuestionAnswer></tblSurveyQuestion>
                   <tblQuote><ClientID><%= client %></ClientID><QuoteDate>15/12/2026</QuoteDate><GrossVolumeFt>350</GrossVolumeFt></tblQuote>
                   <tblQuoteLine><ServiceID>2</ServiceID><Description>Packing</Description><Charge>120.5</Charge><Show>true</Show></tblQuoteLine>
               </Root>
    End Function

    ''' <summary>Leaves a finished-survey zip on the server for the mover, one entry a survey; returns its file name.</summary>
    Public Function PutSurvey(ParamArray surveys() As XElement) As String
        Dim name = "Survey-" & Guid.NewGuid().ToString("N") & ".zip"
        Using zip As New ZipFile()
            For i = 0 To surveys.Length - 1
                zip.AddEntry("Survey" & i & ".xml", surveys(i).ToString())
            Next
            zip.Save(Path.Combine(MoverFolder("surveys"), name))
        End Using
        Return name
    End Function

    ''' <summary>Leaves a crew record on the server: crew/table/id.xml, one element per field.</summary>
    Public Sub PutCrewRecord(table As String, id As Integer, ParamArray pairs() As Object)
        Dim record As New XElement(table, Enumerable.Range(0, pairs.Length \ 2).Select(Function(i) New XElement(CStr(pairs(2 * i)), pairs(2 * i + 1))))
        record.Save(Path.Combine(MoverFolder("crew", table), id & ".xml"))
    End Sub

End Module
