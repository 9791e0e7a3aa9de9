' Synchronises moving-job data between a local database reached over ODBC and a remote SOAP
' service, keyed by the mover company ID looked up when the object is built. On upload, distinct
' non-cancelled job dates near today are read first. For each date a DataSet of lookup tables and
' that date's job rows is built, written to an XML file, zipped, and the zip bytes are sent to the
' service. On download, five record lists are pulled from the service and applied to local tables.
' Each applied record is then reported back to the service. Both public methods share one
' connection and one service client, and they log failures to log4net and the Windows event log
' instead of letting exceptions escape.
Imports System.Data.Odbc
Imports System.IO
Imports System.Text
Imports System.Xml
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports TeldaNex.MoveManMobileWebService

''' <summary>
''' Holds the connection, company ID and service client that both the upload path and the download
''' path use.
''' </summary>
Public Class MoveManMobileJobs

    ''' <summary>
    ''' Supplied by the caller and never replaced. DownloadJobDataFromServer opens it when needed
    ''' and always closes it at the end. The upload path never opens it, because each
    ''' OdbcDataAdapter.Fill opens a closed connection itself and closes it again afterwards.
    ''' </summary>
    Private odbcConnection As OdbcConnection = Nothing
    ''' <summary>
    ''' Read once in the constructor. It is sent with every service call and becomes the prefix of
    ''' the XML and zip file names, so it only stays 0 until the constructor has run.
    ''' </summary>
    Private moverCompanyID As Integer = 0
    ''' <summary>
    ''' One client per instance, reused for the job upload, the five download lists and every
    ''' download acknowledgement.
    ''' </summary>
    Private service As New Service1SoapClient
    Private log As log4net.ILog
    ''' <summary>
    ''' The connection goes straight to CommonClass.GetMoverCompanyID, so it must already be able to
    ''' reach the database when the object is created; anything that call throws leaves the
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal connection As OdbcConnection, _log As log4net.ILog)
        odbcConnection = connection
        log = _log
        moverCompanyID = CommonClass.GetMoverCompanyID(odbcConnection)
    End Sub

    ''' <summary>
    ''' Sends one zip per qualifying job date. A date whose data cannot be built is skipped. Any
    ''' exception from the date query or from the service call ends the whole run, so the dates
    ''' after it are not sent.
    ''' </summary>
    Public Sub UploadMoveManMobileJobData()

        Dim _OdbcCommand As OdbcCommand
        Dim _OdbcDataAdapater As New OdbcDataAdapter
        Dim _Dataset As DataSet = Nothing


        Try
            log.Info(String.Format("Starting MoveMan Job upload"))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Starting MoveMan Job upload", EventLogEntryType.Information)


            ' Both ends are plain yyyy-MM-dd strings with no time. Run on day D, the window covers
            ' D-7 through D+14, twenty-two calendar days counted inclusively, and the database
            ' compares JobDate against those strings.
            Dim startDate As String = Format(DateTime.Now.AddDays(-7), "yyyy-MM-dd")
            Dim endDate As String = Format(DateTime.Now.AddDays(14), "yyyy-MM-dd")


            ' ODBC binds parameters by position to the ? marks and ignores the "@" names. The two
            ' AddWithValue calls must therefore stay in the same order as the placeholders, and
            ' the same holds for every command in this class.
            _OdbcCommand = New OdbcCommand("Select distinct JobDate from tblJobDate where JobDate>=? and JobDate<=? and Cancelled=0")
            _OdbcCommand.Parameters.AddWithValue("@startDate", startDate)
            _OdbcCommand.Parameters.AddWithValue("@endDate", endDate)
            _OdbcDataAdapater.SelectCommand = _OdbcCommand
            ' The connection is not opened here; Fill opens it for the query and returns it to its
            ' previous closed state.
            _OdbcDataAdapater.SelectCommand.Connection = odbcConnection


            _Dataset = New DataSet()
            _OdbcDataAdapater.Fill(_Dataset)

            ' The condition reads as (_Dataset Is Nothing) = False. When no dates match, the loop
            ' is skipped and only the start and end messages are logged.
            If _Dataset Is Nothing = False AndAlso _Dataset.Tables(0).Rows.Count > 0 Then

                log.Info(String.Format("Number of Job dates found to upload : {0}", _Dataset.Tables(0).Rows.Count.ToString()))

                EventLog.WriteEntry("MoveMan Mobile Linker", "Number of Job dates found to upload : " & _Dataset.Tables(0).Rows.Count.ToString(), EventLogEntryType.Information)


                For Each row In _Dataset.Tables(0).Rows
                    ' The date is normalised to yyyy-MM-dd, because the same string filters the
                    ' queries and names the XML file. Nothing means the builder has already logged
                    ' a failure, so only this date is skipped.
                    Dim byteArray() As Byte = GetMoveManMobileJobsXmlData(Convert.ToDateTime(row("JobDate")).ToString("yyyy-MM-dd"))
                    If byteArray Is Nothing Then Continue For

                    ' The raw JobDate value from the row is passed, not the formatted string. The
                    ' reply is compared case-insensitively with "success". Any other reply writes
                    ' no log entry, and the loop simply moves on to the next date.
                    Dim returnMessage As String = service.MoveManMobileJobUpload(moverCompanyID, row("JobDate"), byteArray, ".zip")

                    If (returnMessage.ToLower() = "success") Then
                        log.Info(String.Format("Job data uploaded successfully for job date {0}", Convert.ToDateTime(row("JobDate")).ToString("yyyy-MM-dd")))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Job data uploaded successfully for job date " & Convert.ToDateTime(row("JobDate")).ToString("yyyy-MM-dd"), EventLogEntryType.SuccessAudit)

                    End If
                Next

            End If

            log.Info(String.Format("End of MoveMan Job upload"))

            EventLog.WriteEntry("MoveMan Mobile Linker", "End of MoveMan Job upload", EventLogEntryType.Information)

        Catch ex As Exception
            ' Failures here go to log4net at Info level and to an Information event entry, not an
            ' Error entry.
            log.Info(String.Format("Failed to upload the Job data Error details : {0}", ex.Message))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Failed to upload the Job data Error details : " & ex.Message, EventLogEntryType.Information)

        End Try

    End Sub

    ''' <summary>
    ''' Applies five service feeds in a fixed order: job fields, job-date times, material counts,
    ''' new vehicle logs, and new quality-control answers. Each record runs in its own Try, so one
    ''' bad record does not stop the others. A record is acknowledged with
    ''' UpdateDownloadSuccessToMoveMan only after its local write succeeds, which means a record
    ''' whose write fails is never acknowledged.
    ''' </summary>
    Public Sub DownloadJobDataFromServer()

        Dim odbcCmd As OdbcCommand = Nothing
        Dim sqlQueryString As String = String.Empty

        Try

            log.Info(String.Format("MoveMan Mobile Job download data started"))

            EventLog.WriteEntry("MoveMan Mobile Linker", "MoveMan Mobile Job download data started.", EventLogEntryType.Information)

            ' ExecuteNonQuery, unlike Fill, needs an open connection, so the connection is opened
            ' once here for all five feeds. The Finally block closes it again.
            If (odbcConnection.State <> ConnectionState.Open) Then
                odbcConnection.Open()
            End If

            Dim moveManMobileJobsData As List(Of MoveManMobileWebService.tblMoveManMobileJob) =
                service.GetMoveManMobileJobList(moverCompanyID).ToList()

            If (moveManMobileJobsData IsNot Nothing AndAlso moveManMobileJobsData.Count > 0) Then

                For Each torradorJob In moveManMobileJobsData

                    ' Overwrites six tblJob columns for the matching JobID. The service field
                    ' JobNotes is stored in the Schedule column.
                    sqlQueryString = "UPDATE tblJob SET ShippingContainerNo = ?, ContainerSealNo = ?, NumberCases = ?, " +
                         "NumberPieces = ?, Schedule = ?, QualityClientFeedback= ? WHERE JobID = ?"

                    Try
                        odbcCmd = New OdbcCommand(sqlQueryString, odbcConnection)

                        ' Each If maps Nothing or "" to String.Empty, so these text columns always
                        ' receive a non-null string parameter; the numeric fields are passed
                        ' through as they come.
                        odbcCmd.Parameters.AddWithValue("@ShippingContainerNo", If(String.IsNullOrEmpty(torradorJob.ShippingContainerNo), String.Empty, torradorJob.ShippingContainerNo))
                        odbcCmd.Parameters.AddWithValue("@ContainerSealNo", If(String.IsNullOrEmpty(torradorJob.ContainerSealNo), String.Empty, torradorJob.ContainerSealNo))
                        odbcCmd.Parameters.AddWithValue("@NumberCases", torradorJob.NumberCases)
                        odbcCmd.Parameters.AddWithValue("@NumberPieces", torradorJob.NumberPieces)
                        odbcCmd.Parameters.AddWithValue("@Schedule", If(String.IsNullOrEmpty(torradorJob.JobNotes), String.Empty, torradorJob.JobNotes))
                        odbcCmd.Parameters.AddWithValue("@QualityClientFeedback", If(String.IsNullOrEmpty(torradorJob.QualityClientFeedback), String.Empty, torradorJob.QualityClientFeedback))
                        odbcCmd.Parameters.AddWithValue("@JobID", torradorJob.JobID)

                        ' The update runs before the acknowledgement. If
                        ' UpdateDownloadSuccessToMoveMan then throws, the local row is already
                        ' changed, yet the record stays unacknowledged and the catch logs it as a
                        ' tblJob error.
                        odbcCmd.ExecuteNonQuery()
                        odbcCmd.Dispose()

                        log.Info(String.Format("Data updated for Job ID : {0}", torradorJob.JobID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for Job ID : " & torradorJob.JobID.ToString(), EventLogEntryType.Information)

                        ' The second argument tells the service which of its tables the ID belongs
                        ' to, and each feed passes its own table name.
                        service.UpdateDownloadSuccessToMoveMan(torradorJob.MoveManMobileJobID, "tblMoveManMobileJob")

                        log.Info(String.Format("Data updated for MoveManMobileJobID : {0}", torradorJob.MoveManMobileJobID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for MoveManMobileJobID : " & torradorJob.MoveManMobileJobID.ToString() & " on server.", EventLogEntryType.Information)


                    Catch ex As Exception

                        ' Covers a failure after the command was created, such as a failed
                        ' ExecuteNonQuery or a failed acknowledgement.
                        If odbcCmd IsNot Nothing Then odbcCmd.Dispose()
                        log.Info(String.Format("Error while updating tblJob. Error details : {0}", ex.Message))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Error while updating tblJob. Error details : " & ex.Message, EventLogEntryType.Error)

                    End Try

                Next
            End If

            Dim moveManMobileJobDates As List(Of MoveManMobileWebService.tblMoveManMobileJobDate) =
                service.GetMoveManMobileJobDateList(moverCompanyID).ToList()

            If (moveManMobileJobDates IsNot Nothing AndAlso moveManMobileJobDates.Count > 0) Then

                For Each moveManMobileJobDate In moveManMobileJobDates

                    ' Only the clock time of each service value is kept. Hour, minute and second
                    ' are moved onto one fixed base day, so milliseconds and the original date are
                    ' dropped. For example, a TimeStart of 08:30:15 on any day is stored as that
                    ' base day at 08:30:15.
                    Dim timeDepot As DateTime = New DateTime(1899, 12, 30, moveManMobileJobDate.TimeDepot.Hour,
                                                             moveManMobileJobDate.TimeDepot.Minute, moveManMobileJobDate.TimeDepot.Second)

                    Dim timeStart As DateTime = New DateTime(1899, 12, 30, moveManMobileJobDate.TimeStart.Hour,
                                                       moveManMobileJobDate.TimeStart.Minute, moveManMobileJobDate.TimeStart.Second)

                    Dim timeFinish As DateTime = New DateTime(1899, 12, 30, moveManMobileJobDate.TimeFinish.Hour,
                                                              moveManMobileJobDate.TimeFinish.Minute, moveManMobileJobDate.TimeFinish.Second)

                    Dim timeFinishDepot As DateTime = New DateTime(1899, 12, 30, moveManMobileJobDate.TimeFinishDepot.Hour,
                                                             moveManMobileJobDate.TimeFinishDepot.Minute, moveManMobileJobDate.TimeFinishDepot.Second)


                    ' All four times are overwritten for the matching JobDateID; nothing here
                    ' keeps the existing local values.
                    sqlQueryString = "UPDATE tblJobDate SET TimeDepot = ?, TimeStart = ?, TimeFinish = ?, TimeFinishDepot = ? WHERE JobDateID = ?"

                    Try
                        odbcCmd = New OdbcCommand(sqlQueryString, odbcConnection)

                        ' These four parameters carry the rebuilt DateTime values, not the
                        ' original service values.
                        odbcCmd.Parameters.AddWithValue("@TimeDepot", timeDepot)
                        odbcCmd.Parameters.AddWithValue("@TimeStart", timeStart)
                        odbcCmd.Parameters.AddWithValue("@TimeFinish", timeFinish)
                        odbcCmd.Parameters.AddWithValue("@TimeFinishDepot", timeFinishDepot)
                        odbcCmd.Parameters.AddWithValue("@JobDateID", moveManMobileJobDate.JobDateID)

                        odbcCmd.ExecuteNonQuery()
                        odbcCmd.Dispose()

                        log.Info(String.Format("Data updated for JobDateID : {0}", moveManMobileJobDate.JobDateID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for JobDateID : " & moveManMobileJobDate.JobDateID.ToString(), EventLogEntryType.Information)

                        ' This acknowledgement uses the service-side MoveManMobileJobDateID, not
                        ' the local JobDateID used in the update.
                        service.UpdateDownloadSuccessToMoveMan(moveManMobileJobDate.MoveManMobileJobDateID, "tblMoveManMobileJobDate")

                        log.Info(String.Format("Data updated for MoveManMobileJobDateID : {0}", moveManMobileJobDate.MoveManMobileJobDateID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for MoveManMobileJobDateID : " & moveManMobileJobDate.MoveManMobileJobDateID.ToString() & " on server.", EventLogEntryType.Information)

                    Catch ex As Exception

                        If odbcCmd IsNot Nothing Then odbcCmd.Dispose()
                        log.Info(String.Format("Error while updating tblMoveManMobileJobDate. Error details : {0}", ex.Message))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Error while updating tblMoveManMobileJobDate. Error details : " & ex.Message, EventLogEntryType.Error)
                    End Try

                Next

            End If

            Dim moveManMobileJobDateMaterial As List(Of MoveManMobileWebService.tblMoveManMobileJobDateMaterial) =
               service.GetMoveManMobileJobDateMaterialList(moverCompanyID).ToList()

            If (moveManMobileJobDateMaterial IsNot Nothing AndAlso moveManMobileJobDateMaterial.Count > 0) Then

                For Each moveManMobileJobDateMaterials In moveManMobileJobDateMaterial

                    ' Overwrites all four quantity columns for the matching JobMaterialID with the
                    ' service values as given.
                    sqlQueryString = "UPDATE tblJobDateMaterial SET NumberOfReturned = ? , NumberOfPurchased = ?, NumberOfSupplied = ?, " +
                       "NumberOf = ? WHERE JobMaterialID = ?"

                    Try
                        odbcCmd = New OdbcCommand(sqlQueryString, odbcConnection)

                        odbcCmd.Parameters.AddWithValue("@NumberOfReturned", moveManMobileJobDateMaterials.NumberOfReturned)
                        odbcCmd.Parameters.AddWithValue("@NumberOfPurchased", moveManMobileJobDateMaterials.NumberOfPurchased)
                        odbcCmd.Parameters.AddWithValue("@NumberOfSupplied", moveManMobileJobDateMaterials.NumberOfSupplied)
                        odbcCmd.Parameters.AddWithValue("@NumberOf", moveManMobileJobDateMaterials.NumberOf)
                        ' The key is bound last because its ? is the last placeholder in the
                        ' statement.
                        odbcCmd.Parameters.AddWithValue("@JobMaterialID", moveManMobileJobDateMaterials.JobMaterialID)

                        odbcCmd.ExecuteNonQuery()
                        odbcCmd.Dispose()

                        log.Info(String.Format("Data updated for JobMaterialID : {0}", moveManMobileJobDateMaterials.JobMaterialID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for JobMaterialID : " & moveManMobileJobDateMaterials.JobMaterialID.ToString(), EventLogEntryType.Information)

                        ' The acknowledgement is keyed by MoveManMobileJobDateMaterialID, while
                        ' the local row was found by JobMaterialID.
                        service.UpdateDownloadSuccessToMoveMan(moveManMobileJobDateMaterials.MoveManMobileJobDateMaterialID, "tblMoveManMobileJobDateMaterial")

                        log.Info(String.Format("Data updated for MoveManMobileJobDateMaterialID : {0}", moveManMobileJobDateMaterials.MoveManMobileJobDateMaterialID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for MoveManMobileJobDateMaterialID : " & moveManMobileJobDateMaterials.MoveManMobileJobDateMaterialID.ToString() & " on server.", EventLogEntryType.Information)


                    Catch ex As Exception

                        If odbcCmd IsNot Nothing Then odbcCmd.Dispose()
                        log.Info(String.Format("Error while updating tblMoveManMobileJobDateMaterial. Error details : {0}", ex.Message))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Error while updating tblMoveManMobileJobDateMaterial. Error details : " & ex.Message, EventLogEntryType.Error)
                    End Try

                Next

            End If

            Dim moveManMobileJobVehicleLog As List(Of MoveManMobileWebService.tblMoveManMobileJobVehicleLog) =
               service.GetMoveManMobileJobVehicleLog(moverCompanyID).ToList()

            If (moveManMobileJobVehicleLog IsNot Nothing AndAlso moveManMobileJobVehicleLog.Count > 0) Then

                For Each moveManMobileLog In moveManMobileJobVehicleLog

                    ' Unlike the three feeds before it, this one inserts a new row for each
                    ' record, so no existing local row is matched or checked.
                    sqlQueryString = "INSERT INTO tblVehicleLog(VehicleID,Description,LogDate,EmployeeID,LogEmployeeID,VehicleLogPriorityID,Notes) VALUES(?,?,?,?,?,?,?);"

                    Try
                        odbcCmd = New OdbcCommand(sqlQueryString, odbcConnection)

                        odbcCmd.Parameters.AddWithValue("@VehicleID", moveManMobileLog.VehicleID)
                        odbcCmd.Parameters.AddWithValue("@Description", If(String.IsNullOrEmpty(moveManMobileLog.Description), String.Empty, moveManMobileLog.Description))
                        ' LogDate is passed unchanged, with its date and time intact, unlike the
                        ' job-date times above.
                        odbcCmd.Parameters.AddWithValue("@LogDate", moveManMobileLog.LogDate)
                        odbcCmd.Parameters.AddWithValue("@EmployeeID", moveManMobileLog.EmployeeID)
                        odbcCmd.Parameters.AddWithValue("@LogEmployeeID", moveManMobileLog.LogEmployeeID)
                        odbcCmd.Parameters.AddWithValue("@VehicleLogPriorityID", moveManMobileLog.VehicleLogPriorityID)
                        odbcCmd.Parameters.AddWithValue("@Notes", If(String.IsNullOrEmpty(moveManMobileLog.Notes), String.Empty, moveManMobileLog.Notes))

                        odbcCmd.ExecuteNonQuery()
                        odbcCmd.Dispose()

                        log.Info(String.Format("Data updated for vehicle defect log."))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for vehicle defect log.", EventLogEntryType.Information)

                        ' Only reached after the insert succeeds, so a failed insert leaves this
                        ' vehicle log unacknowledged.
                        service.UpdateDownloadSuccessToMoveMan(moveManMobileLog.MoveManMobileVehicleLogID, "tblMoveManMobileJobVehicleLog")

                        log.Info(String.Format("Data updated for MoveManMobileVehicleLogID : {0}", moveManMobileLog.MoveManMobileVehicleLogID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for MoveManMobileVehicleLogID : " & moveManMobileLog.MoveManMobileVehicleLogID.ToString(), EventLogEntryType.Information)


                    Catch ex As Exception

                        If odbcCmd IsNot Nothing Then odbcCmd.Dispose()
                        log.Info(String.Format("Error while updating tblVehicleLog. Error details : {0}", ex.Message))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Error while updating tblVehicleLog. Error details : " & ex.Message, EventLogEntryType.Error)
                    End Try

                Next

            End If

            Dim moveManMoviJobQualityControl As List(Of MoveManMobileWebService.tblMoveManMobileJobQualityControl) =
              service.GetMoveManMobileJobQuestions(moverCompanyID).ToList()

            If (moveManMoviJobQualityControl IsNot Nothing AndAlso moveManMoviJobQualityControl.Count > 0) Then
                For Each moveManMobileQuestions In moveManMoviJobQualityControl
                    ' Each returned answer becomes a new tblJobQualityControl row; nothing here
                    ' matches it to an existing row.
                    sqlQueryString = "INSERT INTO tblJobQualityControl(JobID,QuailtyControlQuestionID,JobQualityControlQuestion,JobQualityControlAnswer,JobQualityControlAnswerScore) " +
                                     "VALUES (?,?,?,?,?);"
                    Try
                        odbcCmd = New OdbcCommand(sqlQueryString, odbcConnection)
                        odbcCmd.Parameters.AddWithValue("@JobID", moveManMobileQuestions.JobID)
                        odbcCmd.Parameters.AddWithValue("@QuailtyControlQuestionID", moveManMobileQuestions.QuailtyControlQuestionID)
                        odbcCmd.Parameters.AddWithValue("@JobQualityControlQuestion", If(String.IsNullOrEmpty(moveManMobileQuestions.JobQualityControlQuestion), String.Empty, moveManMobileQuestions.JobQualityControlQuestion))
                        odbcCmd.Parameters.AddWithValue("@JobQualityControlAnswer", If(String.IsNullOrEmpty(moveManMobileQuestions.JobQualityControlAnswer), String.Empty, moveManMobileQuestions.JobQualityControlAnswer))
                        odbcCmd.Parameters.AddWithValue("@JobQualityControlAnswerScore", moveManMobileQuestions.JobQualityControlAnswerScore)
                        odbcCmd.ExecuteNonQuery()
                        odbcCmd.Dispose()
                        log.Info(String.Format("Questions updated for JobID : {0}", moveManMobileQuestions.JobID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Questions updated for JobID : " & moveManMobileQuestions.JobID.ToString(), EventLogEntryType.Information)
                        ' The acknowledgement uses JobQualityControlID, which is not one of the
                        ' inserted columns.
                        service.UpdateDownloadSuccessToMoveMan(moveManMobileQuestions.JobQualityControlID, "tblMoveManMobileJobQualityControl")

                        log.Info(String.Format("Data updated for JobQualityControlID : {0}", moveManMobileQuestions.JobQualityControlID.ToString()))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data updated for JobQualityControlID : " & moveManMobileQuestions.JobQualityControlID.ToString(), EventLogEntryType.Information)


                    Catch ex As Exception

                        If odbcCmd IsNot Nothing Then odbcCmd.Dispose()
                        log.Info(String.Format("Error while updating tblJobQualityControl. Error details : {0}", ex.Message))

                        EventLog.WriteEntry("MoveMan Mobile Linker", "Error while updating tblJobQualityControl. Error details : " & ex.Message, EventLogEntryType.Error)
                    End Try
                Next

            End If

        Catch ex As Exception

            ' Reached when something outside the per-record Try blocks fails, such as opening the
            ' connection or fetching a list. Feeds already applied stay applied, and the remaining
            ' feeds are not attempted.
            log.Info(String.Format("Error while importing the data. Error details : {0}", ex.Message))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Error while importing the data. Error details : " & ex.Message, EventLogEntryType.Error)
        Finally
            ' Runs on success and failure alike, so the shared connection always ends up closed
            ' after a download.
            odbcConnection.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the zipped XML for one yyyy-MM-dd date, or Nothing on any failure. The names passed
    ''' to Fill become the XML element names in GetByteArray, so renaming one changes the format the
    ''' service receives.
    ''' </summary>
    Private Function GetMoveManMobileJobsXmlData(ByVal jobDate As String) As Byte()

        Dim sqlQueryString As String = String.Empty
        Dim _DataAdapter As OdbcDataAdapter = Nothing
        Dim _DataSet As DataSet = Nothing

        Try

            log.Info(String.Format("Getting data for Job date : {0}", jobDate))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Getting data for Job date : " & jobDate, EventLogEntryType.SuccessAudit)

            ' A single DataSet gathers every result set as its own named table, and GetByteArray
            ' writes those tables in the order they were filled.
            _DataSet = New DataSet()

            'Getting Employee Information
            sqlQueryString = "select te.EmployeeID,te.Firstname,te.Surname  from tblEmployee te Where Discontinued = 0 and Crew = 1"
            ' Lookup tables such as employees, departments, materials and vehicles take no date
            ' parameter, so the full current lists go into every date's file.
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblEmployee")

            'Getting Department details
            sqlQueryString = "select td.DepartmentID,td.DepartmentName from tblDepartment td where td.Discontinued = 0"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblDepartment")

            'Getting sales person information
            sqlQueryString = "select te.EmployeeID , te.Firstname + ' ' + te.Surname as EmployeeName from tblEmployee te where te.OfficeStaff = 1 and te.Discontinued = 0"

            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblSalesPerson")

            'Getting material data
            sqlQueryString = "SELECT MaterialID,Description,CostEach,SaleEach FROM tblMaterial tm Where Discontinued = 0"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblMaterial")



            'Getting Vehicle data
            sqlQueryString = "SELECT VehicleID,ISNull(RegistrationNo,'') as RegistrationNo,Description FROM tblVehicle Where Discontinued = 0"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblVehicle")


            'Getting the vehicle log priority
            sqlQueryString = "SELECT VehicleLogPriorityID, Description FROM tblVehicleLogPriority"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblVehicleLogPriority")


            ' Returns one row per non-cancelled job date of JobTypeID 0 on the requested day.
            ' Style 120 in convert renders the date and the four times as yyyy-mm-dd hh:mi:ss
            ' text, so they reach the XML as fixed-format strings instead of being formatted by
            ' .NET.
            sqlQueryString = "SELECT dbo.tblJob.JobID, dbo.tblJob.JobRefID, dbo.tblJob.DepartmentID , dbo.tblJob.EmployeeID , dbo.tblJob.SpecialInstructions, dbo.tblJob.Equipment, dbo.tblJob.JobCube," +
"dbo.tblJob.Schedule, dbo.tblJob.CompanyName, dbo.tblJob.Title, dbo.tblJob.Firstname, dbo.tblJob.Surname, dbo.tblJob.Position, dbo.tblJob.Address1, dbo.tblJob.Address2, " +
"dbo.tblJob.Address3, dbo.tblJob.Address4, dbo.tblJob.Postcode, tblCountry_1.CountryName AS Country, dbo.tblJob.Telephone, dbo.tblJob.Mobile, dbo.tblJob.Fax, dbo.tblJob.Email, " +
"dbo.tblJob.DirectionNotes, dbo.tblJob.BuildingType, dbo.tblJob.Access, dbo.tblJob.Parking, dbo.tblJob.DCompanyName, dbo.tblJob.DTitle, dbo.tblJob.DFirstname, dbo.tblJob.DSurname, " +
"dbo.tblJob.DPosition, dbo.tblJob.DAddress1, dbo.tblJob.DAddress2, dbo.tblJob.DAddress3, dbo.tblJob.DAddress4, dbo.tblJob.DPostcode, dbo.tblCountry.CountryName AS DCountry, " +
"dbo.tblJob.DTelephone, dbo.tblJob.DMobile, dbo.tblJob.DFax, dbo.tblJob.DEmail, dbo.tblJob.DDirectionNotes, dbo.tblJob.DBuildingType, dbo.tblJob.DAccess, dbo.tblJob.DParking, " +
"dbo.tblJob.NumberPieces, dbo.tblJob.NumberCases, dbo.tblJobDate.JobDateID, convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate," +
"convert(varchar, dbo.tblJobDate.TimeDepot, 120) AS TimeDepot, convert(varchar, dbo.tblJobDate.TimeStart, 120) AS TimeStart," +
"convert(varchar, dbo.tblJobDate.TimeFinish, 120) AS TimeFinish, convert(varchar, dbo.tblJobDate.TimeFinishDepot, 120) AS TimeFinishDepot, dbo.tblJobDate.JobDateNotes, dbo.tblJobDate.JobDateDetailedNotes " +
"FROM dbo.tblJob INNER JOIN dbo.tblJobDate ON dbo.tblJob.JobID = dbo.tblJobDate.JobID LEFT OUTER JOIN dbo.tblCountry ON dbo.tblJob.CountryID = dbo.tblCountry.CountryID LEFT OUTER JOIN dbo.tblCountry AS tblCountry_1 " +
"ON dbo.tblJob.CountryID = tblCountry_1.CountryID WHERE (dbo.tblJob.JobTypeID = 0) AND (dbo.tblJobDate.Cancelled = 0) AND (dbo.tblJobDate.JobDate) = ?"

            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            ' The single ? at the end of the WHERE clause receives the date string.
            _DataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            _DataAdapter.Fill(_DataSet, "tblJob")

            ' Get JobDateVehicle information for the given job date
            sqlQueryString = "SELECT convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, tblJobDateVehicle.JobDateVehicleID, tblJobDateVehicle.JobDateID, " +
                             "tblJobDateVehicle.VehicleID,  tblJobDateVehicle.VehicleName FROM tblJobDate INNER JOIN tblJobDateVehicle ON tblJobDate.JobDateID = tblJobDateVehicle.JobDateID " +
                             "WHERE tblJobDate.JobDate = ?"

            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            _DataAdapter.Fill(_DataSet, "tblJobDateVehicle")

            'Get JobDateEmployee information for the given job date
            sqlQueryString = "SELECT convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, tblJobDateEmployee.JobEmployeeID, tblJobDateEmployee.JobDateID, tblJobDateEmployee.EmployeeID, " +
                             "tblJobDateEmployee.EmployeeName, tblEmployeeType.Description, tblJobDateEmployee.Overnight,tblEmployeeType.OrderNo " +
                             "FROM tblJobDate INNER JOIN tblJobDateEmployee ON tblJobDate.JobDateID = tblJobDateEmployee.JobDateID LEFT OUTER JOIN tblEmployeeType " +
                             "ON tblJobDateEmployee.EmployeeTypeID = tblEmployeeType.EmployeeTypeID WHERE tblJobDate.JobDate = ?"

            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            _DataAdapter.Fill(_DataSet, "tblJobDateEmployee")

            ' Inner joins mean a job material whose MaterialID has no tblMaterial row is left out.
            sqlQueryString = "SELECT convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, tblJobDateMaterial.JobMaterialID, tblJobDateMaterial.MaterialID," +
                "tblJobDateMaterial.JobDateID, tblMaterial.Description, tblJobDateMaterial.NumberOfPurchased, tblJobDateMaterial.NumberOfSupplied, tblJobDateMaterial.NumberOf, tblJobDateMaterial.NumberOfReturned FROM tblJobDate INNER JOIN tblJobDateMaterial ON tblJobDate.JobDateID = tblJobDateMaterial.JobDateID INNER JOIN tblMaterial ON tblJobDateMaterial.MaterialID = tblMaterial.MaterialID WHERE tblJobDate.JobDate = ?"

            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            _DataAdapter.Fill(_DataSet, "tblJobDateMaterial")

            ' Builds the per-job summary rows. The MIN and MAX subqueries give each job's first
            ' and last date across all of its job dates, so a job booked on three days carries the
            ' earliest and latest of those three. This query has no JobTypeID filter. The vbTab
            ' pieces are only whitespace to SQL.
            sqlQueryString = "SELECT TOP (100) PERCENT dbo.qryClientNameList.RemovalCompanyName,dbo.qryClientNameList.ClientName,dbo.qryClientNameList.ClientNameCorp,dbo.tblDepartment.DepartmentName, dbo.qryEmployeeNameListAll.EmployeeName, " &
      "convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, dbo.tblJob.JobID, dbo.tblJob.JobTypeID, dbo.tblJob.JobRefID, dbo.tblJobDate.AllocatedCrew AS NoOfEmployee," &
"dbo.tblJobDate.AllocatedVehicles AS NoOfVehicle,dbo.tblJobDate.Confirmed, dbo.tblJobDate.JobDateID,dbo.tblJob.JobCube," & vbTab & "convert(varchar, dbo.tblJobDate.TimeDepot, 120) AS TimeDepot,convert(varchar, dbo.tblJobDate.TimeStart, 120) AS TimeStart, " &
 "convert(varchar, dbo.tblJobDate.TimeFinish, 120) AS TimeFinish,convert(varchar, dbo.tblJobDate.TimeFinishDepot, 120) AS TimeFinishDepot,dbo.tblJobDate.RequiredVehicles, dbo.tblJobDate.RequiredCrew, dbo.tblJobDate.JobDateNotes," & vbTab &
  "dbo.qryClientNameList.CompanyOrSurname AS JobName, dbo.ShortAddress(dbo.tblJob.Address1, dbo.tblJob.Address2, dbo.tblJob.Address3,dbo.tblJob.Address4, dbo.tblJob.Postcode) AS CAddress, dbo.ShortAddress(dbo.tblJob.DAddress1, dbo.tblJob.DAddress2," &
    " dbo.tblJob.DAddress3, dbo.tblJob.DAddress4, dbo.tblJob.DPostcode) AS DAddress, convert(varchar, qryJobDateStart.JobDateStart, 120) AS JobDateStart,convert(varchar, qryJobDateFinish.JobDateFinish, 120) AS JobDateFinish FROM dbo.tblJob INNER JOIN dbo.tblJobDate ON dbo.tblJob.JobID = dbo.tblJobDate.JobID " &
    "INNER JOIN (SELECT JobID, MIN(JobDate) AS JobDateStart FROM dbo.tblJobDate AS tblJobDate_1 GROUP BY JobID) AS qryJobDateStart ON dbo.tblJob.JobID = qryJobDateStart.JobID INNER JOIN (SELECT JobID, MAX(JobDate) " &
    "AS JobDateFinish FROM dbo.tblJobDate AS tblJobDate_2 GROUP BY JobID) AS qryJobDateFinish ON dbo.tblJob.JobID = qryJobDateFinish.JobID LEFT OUTER JOIN dbo.qryEmployeeNameListAll ON dbo.tblJob.EmployeeID = dbo.qryEmployeeNameListAll.EmployeeID LEFT OUTER JOIN dbo.tblDepartment ON dbo.tblJob.DepartmentID = dbo.tblDepartment.DepartmentID LEFT OUTER JOIN dbo.qryClientNameList ON dbo.tblJob.ClientID = dbo.qryClientNameList.ClientID" &
    " WHERE(dbo.tblJobDate.Cancelled = 0) AND tblJobDate.JobDate =? " &
    "ORDER BY dbo.tblJobDate.JobDate, dbo.qryClientNameList.ClientName"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            _DataAdapter.Fill(_DataSet, "tblJobData")

            ' SELECT * carries every column into the XML, apart from the two names GetByteArray
            ' skips.
            sqlQueryString = "SELECT * from tblQualityControlQuestion"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblQualityControlQuestion")

            sqlQueryString = "SELECT * from tblQualityControlQuestionTypeAnswer"
            _DataAdapter = New OdbcDataAdapter(sqlQueryString, odbcConnection)
            _DataAdapter.Fill(_DataSet, "tblQualityControlQuestionTypeAnswer")


            log.Info(String.Format("Successfully data fetched for Job date : {0}", jobDate))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Successfully data fetched for Job date : " & jobDate, EventLogEntryType.SuccessAudit)

            ' Hands the filled DataSet to the XML writer; the result is either the zip bytes or
            ' Nothing.
            Return GetByteArray(_DataSet, moverCompanyID, jobDate)

        Catch ex As Exception

            log.Info(String.Format("Failed to get the data for : {0}. Error details : {1}", jobDate, ex.Message))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Failed to get the data for : " & jobDate, EventLogEntryType.Error)
            ' The upload loop treats Nothing as a reason to skip this date.
            Return Nothing

        Finally
            _DataAdapter.Dispose()
            _DataSet.Dispose()
        End Try

    End Function

    ''' <summary>
    ''' Writes the DataSet as Root, containing one element per row named after its table, each
    ''' holding one child element per column with the cell value as text. For example, a tblVehicle
    ''' row becomes a tblVehicle element with VehicleID, RegistrationNo and Description children.
    ''' The file is named companyID_jobDate.xml, for instance 12_ followed by the date, in
    ''' Service1.directoryPath, and the zip built from it is returned.
    ''' </summary>
    Private Function GetByteArray(ByVal dataSet As DataSet, ByVal moverCompanyID As Integer, ByVal jobDate As String) As Byte()
        Dim writer As XmlTextWriter = Nothing
        Dim fileName As String = String.Empty
        Try
            If dataSet Is Nothing Then Return Nothing
            ' Creates the output folder when it is missing, so the first run on a machine can
            ' still write files.
            If Not Directory.Exists(Service1.directoryPath) Then
                Directory.CreateDirectory(Service1.directoryPath)
            End If
            fileName = Service1.directoryPath & "\" & moverCompanyID.ToString() + "_" & jobDate + ".xml"
            writer = New XmlTextWriter(fileName, System.Text.Encoding.UTF8)
            writer.Formatting = Formatting.Indented
            writer.WriteStartElement("Root")
            For tblCount As Integer = 0 To dataSet.Tables.Count - 1
                ' A table with no rows adds no elements, so for an empty date only the lookup
                ' tables appear under Root.
                If dataSet.Tables(tblCount).Rows.Count <> 0 Then
                    For Each dr In dataSet.Tables(tblCount).Rows
                        writer.WriteStartElement(dataSet.Tables(tblCount).TableName.ToString())

                        For Each column In dataSet.Tables(tblCount).Columns
                            ' These two columns are left out of every table, which matters for the
                            ' SELECT * tables.
                            If column.ToString() <> "rowguid" And column.ToString() <> "upsize_ts" Then
                                writer.WriteStartElement(column.ToString())
                                ' Convert.ToString turns DBNull into "", so a NULL and an empty
                                ' string look identical in the XML. Values not pre-formatted by
                                ' SQL are written with .NET's culture-dependent ToString.
                                writer.WriteString(Convert.ToString(dr(column.ToString())))
                                writer.WriteEndElement()
                            End If
                        Next

                        writer.WriteEndElement()
                    Next
                End If
            Next
            ' Closes Root. The file must be flushed and closed before zipping, so that the archive
            ' holds the complete document and the file is no longer held open.
            writer.WriteEndElement()
            writer.Flush()
            writer.Close()
            Return CreateZipFile(fileName, moverCompanyID)

        Catch ex As Exception

            log.Info(String.Format("Error occured while writing data into the Xml file. Error details : {0}", ex.Message))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while writing data into the Xml file. Error details : " & ex.Message, EventLogEntryType.Error)

            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' The parameters are untyped and arrive as Object. The zip is named with today's date, not the
    ''' job date, so every date in one upload run reuses the same zip path. Each zip is saved and
    ''' read back before the next date is processed.
    ''' </summary>
    Private Function CreateZipFile(fileName, moverCompanyID) As Byte()

        Try

            Dim zipfilname As String = moverCompanyID & "_" & Now.Date.ToString("yyyy-MM-dd") & ".zip"

            Dim zips As New ZipFile()
            ' The empty directory argument places the XML at the root of the archive instead of
            ' under its folder path.
            zips.AddFile(fileName, [String].Empty)


            zips.Save(Service1.directoryPath & "\" & zipfilname)

            Dim filestream = New FileStream(Service1.directoryPath & "\" & zipfilname, FileMode.Open, FileAccess.Read)
            ' VB array bounds are inclusive, so Length - 1 as the upper bound gives exactly Length
            ' bytes. The Integer cast limits the file to what an Integer can hold.
            Dim fileArray = New Byte(CType(filestream.Length, Integer) - 1) {}
            ' One Read call fills the buffer with the whole saved zip, and those bytes are what
            ' gets uploaded.
            filestream.Read(fileArray, 0, CType(filestream.Length, Integer))

            filestream.Flush()
            filestream.Dispose()
            filestream.Close()
            zips.Dispose()

            filestream = Nothing
            zips = Nothing

            Return fileArray

        Catch ex As Exception

            log.Info(String.Format("Error occured while creating the zip file. Error details : {0}", ex.Message))

            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while creating the zip file. Error details : " & ex.Message, EventLogEntryType.Error)
            ' Nothing travels back through GetByteArray and GetMoveManMobileJobsXmlData, so the
            ' upload loop skips this date.
            Return Nothing

        End Try
    End Function


End Class
