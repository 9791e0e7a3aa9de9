' Keeps a local SQL Server job database and a mobile web service in step in both directions.
' Upload finds every non-cancelled job date from seven days back to fourteen days ahead; for each
' date GetMoveManMobileJobsXmlData fills one DataSet with reference lists and that date's jobs,
' GetByteArray writes it as an XML file under Main.DirectoryPath, and CreateZipFile zips that file
' and returns its bytes for the service call. Download pulls five lists of changes made on the
' mobile side, writes each record into the local tables, then reports that record back to the
' service as downloaded. Both directions share the connection passed to the constructor and the
' company ID read from it at construction; Download opens that connection if needed and closes it
' in its Finally.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.IO
Imports Ionic.Zip
Imports log4net
Imports System.Xml
Imports TeldaNex.MoveManMobileWebService

Namespace MoveManJobs
Public Class MoveManMobileJobs
    ''' <summary>
    ''' Shared by every query in the class. The upload path only uses SqlDataAdapter.Fill, which
    ''' opens a closed connection for the fill and restores its state afterwards, so uploads work
    ''' whether or not Download has closed it.
    ''' </summary>
    Private ReadOnly sqlConnection As SqlConnection = Nothing
    ''' <summary>
    ''' Fixed for the object's lifetime once the constructor sets it. It is sent with every upload,
    ''' used to ask the service for this company's change lists, and prefixes the XML and zip file
    ''' names.
    ''' </summary>
    Private ReadOnly moverCompanyID As Integer = 0
    Private ReadOnly log As ILog
    ''' <summary>
    ''' One client instance serves every upload, list request and download acknowledgement made by
    ''' this object.
    ''' </summary>
    Private ReadOnly moveManMobileService As New Service1SoapClient()

    Public Sub New(ByVal connection As SqlConnection, ByVal _log As ILog)
        sqlConnection = connection
        ' The company ID is looked up from the connection here, before log is assigned, so the
        ' connection must already be usable when the object is built.
        moverCompanyID = GetMoverCompanyID(sqlConnection)
        log = _log
    End Sub

    ' MoveMan Jobs upload process.
    Public Function UploadMoveManMobileJobData() As Integer
        ' Returns Success when the window was processed, NothingFound when no job dates fall in it,
        ' and Failed on an exception. Only a "success" reply is logged; any other reply does not
        ' stop the loop.
        Dim selectQuery As String = String.Empty
        Dim sqlDataAdapter As SqlDataAdapter = Nothing
        Dim dataSet As DataSet = Nothing
        Try
            log.Info(String.Format("Starting MoveMan Job upload"))

            ' Both bounds are date-only strings, which SQL Server compares as midnight of that
            ' day. Run on day D, the window covers D-7 through D+14, which is 22 calendar days
            ' inclusive.
            Dim startDate As String = Format(DateTime.Now.AddDays(-7), "yyyy-MM-dd")
            Dim endDate As String
            endDate = Format(DateTime.Now.AddDays(14), "yyyy-MM-dd")

            ' DISTINCT makes each date appear once even when several jobs share it, so each date
            ' in the window gets one file and one upload call.
            selectQuery = "Select distinct JobDate from tblJobDate where JobDate >= @startDate and JobDate <= @endDate and Cancelled=0"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@startDate", startDate)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@endDate", endDate)
            dataSet = New DataSet
            sqlDataAdapter.Fill(dataSet)
            ' An empty result returns NothingFound straight away, so the closing "End" message is
            ' logged only when at least one date was found.
            If Not dataSet Is Nothing AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                log.Info(String.Format("Number of Job dates found to upload : {0}", dataSet.Tables(0).Rows.Count.ToString()))
                For Each row In dataSet.Tables(0).Rows
                    ' The date is re-formatted as yyyy-MM-dd because this string is both the
                    ' @jobDate filter of every date query and part of the XML file name. A Nothing
                    ' result means the fetch, XML or zip step failed and has already logged why;
                    ' that date is skipped for this run.
                    Dim jobsData As Byte() = GetMoveManMobileJobsXmlData(Convert.ToDateTime(row("JobDate")).ToString("yyyy-MM-dd"))
                    If jobsData Is Nothing Then Continue For
                    ' The raw JobDate value from the row is sent, not the formatted string,
                    ' together with the company ID, the zip bytes and the extension.
                    Dim returnMessage = moveManMobileService.MoveManMobileJobUpload(Me.moverCompanyID, row("JobDate"), jobsData, ".zip")
                    If returnMessage.ToLower() = "success" Then
                        log.Info(String.Format("Job data uploaded successfully for job date {0}", Convert.ToDateTime(row("JobDate")).ToString("yyyy-MM-dd")))
                    End If
                Next
            Else
                Return Result.NothingFound
            End If

            log.Info(String.Format("End of MoveMan Job upload"))
            Return Result.Success
        Catch ex As Exception
            ' An exception from the query or from a service call ends the whole loop, so dates
            ' after the failing one are not uploaded in this run.
            log.Info(String.Format("Failed to upload the Job data Error details : {0}", ex.Message))
            Return Result.Failed
        End Try
    End Function


    ''' <summary>
    ''' Downloads crew changes in five groups. Each record has its own Try, so a failing record is
    ''' logged and skipped and the rest go on; the method still returns Success. It returns Failed
    ''' only when opening the connection or fetching a list fails.
    ''' </summary>
    Public Function DownloadMoveManMobileJobData() As Integer
        Dim myCommand As SqlCommand = Nothing
        Dim updateQuery As String = String.Empty
        Try
            log.Info(String.Format("MoveMan Mobile Job download data started"))
            ' Opens only if not already open. The Finally closes it either way, so the connection
            ' is closed after this call even if it was open on entry.
            If Me.sqlConnection.State <> ConnectionState.Open Then
                Me.sqlConnection.Open()
            End If

            'get the Job list ( tblJob updates ).
            Dim moveManMobileJobList As List(Of tblMoveManMobileJob) = moveManMobileService.GetMoveManMobileJobList(Me.moverCompanyID).ToList()
            ' An empty list moves straight on to the next group. The groups always run in the same
            ' order: jobs, job dates, materials, vehicle logs, quality control answers.
            If Not moveManMobileJobList Is Nothing AndAlso moveManMobileJobList.Count > 0 Then
                For Each job In moveManMobileJobList
                    ' New notes are appended to the existing Schedule text, and RTRIM drops
                    ' trailing spaces from the joined result. For example, Schedule "Pack first"
                    ' with notes " then load" becomes "Pack first then load". A NULL Schedule is
                    ' replaced by the notes alone, so empty notes turn NULL into an empty string.
                    updateQuery = "UPDATE tblJob SET ShippingContainerNo = @ShippingContainerNo, ContainerSealNo = @ContainerSealNo, NumberCases = @NumberCases, NumberPieces = @NumberPieces, Schedule = CASE WHEN Schedule IS NULL THEN @JobNotes ELSE RTRIM(CONVERT(nvarchar,SCHEDULE)  +  @JobNotes) END, QualityClientFeedback= @QualityClientFeedback WHERE JobID = @JobID"
                    Try
                        myCommand = New SqlCommand(updateQuery, Me.sqlConnection)
                        ' Null or empty text is sent as an empty string, so these columns are
                        ' written as '' rather than left NULL.
                        myCommand.Parameters.AddWithValue("@ShippingContainerNo", If(String.IsNullOrEmpty(job.ShippingContainerNo), String.Empty, job.ShippingContainerNo))
                        myCommand.Parameters.AddWithValue("@ContainerSealNo", If(String.IsNullOrEmpty(job.ContainerSealNo), String.Empty, job.ContainerSealNo))
                        myCommand.Parameters.AddWithValue("@NumberCases", job.NumberCases)
                        myCommand.Parameters.AddWithValue("@NumberPieces", job.NumberPieces)
                        myCommand.Parameters.AddWithValue("@JobNotes", If(String.IsNullOrEmpty(job.JobNotes), String.Empty, job.JobNotes))
                        myCommand.Parameters.AddWithValue("@QualityClientFeedback", If(String.IsNullOrEmpty(job.QualityClientFeedback), String.Empty, job.QualityClientFeedback))
                        ' JobID keys this update. It matches the JobID column that
                        ' GetMoveManMobileJobsXmlData exports in the tblJob section of the
                        ' uploaded file.
                        myCommand.Parameters.AddWithValue("@JobID", job.JobID)
                        ' The affected-row count is not checked, so a JobID with no local row is
                        ' still reported as downloaded.
                        myCommand.ExecuteNonQuery()
                        myCommand.Dispose()
                        log.Info(String.Format("Data updated for Job ID : {0}", job.JobID.ToString()))
                        ' The acknowledgement is sent only after the local update has run. A
                        ' record whose update throws is never acknowledged by this run. A failing
                        ' acknowledgement after a successful update leaves the update in place and
                        ' is logged as a tblJob error.
                        moveManMobileService.UpdateDownloadSuccessToMoveMan(job.MoveManMobileJobID, "tblMoveManMobileJob")
                        log.Info(String.Format("Data updated for MoveManMobileJobID : {0}", job.MoveManMobileJobID.ToString()))
                    Catch ex As Exception
                        log.Info(String.Format("Error while updating tblJob. Error details : {0}", ex.Message))
                    End Try

                Next
            End If

            'get the JobDate list to update.
            Dim moveManMobileJobDateList As List(Of tblMoveManMobileJobDate) = moveManMobileService.GetMoveManMobileJobDateList(Me.moverCompanyID).ToList
            If Not moveManMobileJobDateList Is Nothing AndAlso moveManMobileJobDateList.Count > 0 Then
                For Each jobDate In moveManMobileJobDateList

                    ' Only the hour, minute and second are kept, placed on 1899-12-30, the zero
                    ' day of OLE Automation dates, so the stored value carries a time of day but
                    ' no real date. A device time of 14:05:30 on any day is stored as 1899-12-30
                    ' 14:05:30, and milliseconds are dropped. These lines are outside the
                    ' per-record Try, so an exception here ends the whole download through the
                    ' outer Catch.
                    Dim timeDepot As DateTime = New DateTime(1899, 12, 30, jobDate.TimeDepot.Hour, jobDate.TimeDepot.Minute, jobDate.TimeDepot.Second)
                    Dim timeStart As DateTime = New DateTime(1899, 12, 30, jobDate.TimeStart.Hour, jobDate.TimeStart.Minute, jobDate.TimeStart.Second)
                    Dim timeFinish As DateTime = New DateTime(1899, 12, 30, jobDate.TimeFinish.Hour, jobDate.TimeFinish.Minute, jobDate.TimeFinish.Second)
                    Dim timeFinishDepot As DateTime = New DateTime(1899, 12, 30, jobDate.TimeFinishDepot.Hour, jobDate.TimeFinishDepot.Minute, jobDate.TimeFinishDepot.Second)

                    ' JobDateID keys the update. It is the same ID exported in the tblJob and
                    ' tblJobData sections of the upload.
                    updateQuery = "UPDATE tblJobDate SET TimeDepot = @TimeDepot, TimeStart = @TimeStart, TimeFinish = @TimeFinish, TimeFinishDepot = @TimeFinishDepot WHERE JobDateID = @JobDateID"
                    Try
                        myCommand = New SqlCommand(updateQuery, Me.sqlConnection)
                        myCommand.Parameters.AddWithValue("@TimeDepot", timeDepot)
                        myCommand.Parameters.AddWithValue("@TimeStart", timeStart)
                        myCommand.Parameters.AddWithValue("@TimeFinish", timeFinish)
                        myCommand.Parameters.AddWithValue("@TimeFinishDepot", timeFinishDepot)
                        myCommand.Parameters.AddWithValue("@JobDateID", jobDate.JobDateID)
                        myCommand.ExecuteNonQuery()
                        myCommand.Dispose()
                        log.Info(String.Format("Data updated for JobDateID : {0}", jobDate.JobDateID.ToString()))
                        moveManMobileService.UpdateDownloadSuccessToMoveMan(jobDate.MoveManMobileJobDateID, "tblMoveManMobileJobDate")
                        log.Info(String.Format("Data updated for MoveManMobileJobDateID : {0}", jobDate.MoveManMobileJobDateID.ToString()))
                    Catch ex As Exception
                        log.Info(String.Format("Error while updating tblMoveManMobileJobDate. Error details : {0}", ex.Message))
                    End Try
                Next
            End If

            'get the JobDateMaterial list to update.
            Dim moveManMobileJobDateMaterialList As List(Of tblMoveManMobileJobDateMaterial) = moveManMobileService.GetMoveManMobileJobDateMaterialList(Me.moverCompanyID).ToList
            If Not moveManMobileJobDateMaterialList Is Nothing AndAlso moveManMobileJobDateMaterialList.Count > 0 Then
                For Each jobDateMaterial In moveManMobileJobDateMaterialList
                    ' All four counts are overwritten with the device's values, keyed on the
                    ' JobMaterialID that was sent in the tblJobDateMaterial section of the upload.
                    updateQuery = "UPDATE tblJobDateMaterial SET NumberOfReturned = @NumberOfReturned, NumberOfPurchased = @NumberOfPurchased, NumberOfSupplied = @NumberOfSupplied, NumberOf = @NumberOf WHERE JobMaterialID = @JobMaterialID"
                    Try
                        myCommand = New SqlCommand(updateQuery, Me.sqlConnection)
                        myCommand.Parameters.AddWithValue("@NumberOfReturned", jobDateMaterial.NumberOfReturned)
                        myCommand.Parameters.AddWithValue("@NumberOfPurchased", jobDateMaterial.NumberOfPurchased)
                        myCommand.Parameters.AddWithValue("@NumberOfSupplied", jobDateMaterial.NumberOfSupplied)
                        myCommand.Parameters.AddWithValue("@NumberOf", jobDateMaterial.NumberOf)
                        myCommand.Parameters.AddWithValue("@JobMaterialID", jobDateMaterial.JobMaterialID)
                        myCommand.ExecuteNonQuery()
                        myCommand.Dispose()
                        log.Info(String.Format("Data updated for JobMaterialID : {0}", jobDateMaterial.JobMaterialID.ToString()))
                        moveManMobileService.UpdateDownloadSuccessToMoveMan(jobDateMaterial.MoveManMobileJobDateMaterialID, "tblMoveManMobileJobDateMaterial")
                        log.Info(String.Format("Data updated for MoveManMobileJobDateMaterialID : {0}", jobDateMaterial.MoveManMobileJobDateMaterialID.ToString()))
                    Catch ex As Exception
                        log.Info(String.Format("Error while updating tblMoveManMobileJobDateMaterial. Error details : {0}", ex.Message))
                    End Try
                Next
            End If

            'get the JobsVehicleLog list to update.
            Dim moveManMobileJobVehicleLogList As List(Of tblMoveManMobileJobVehicleLog) = moveManMobileService.GetMoveManMobileJobVehicleLog(Me.moverCompanyID).ToList
            If Not moveManMobileJobVehicleLogList Is Nothing AndAlso moveManMobileJobVehicleLogList.Count > 0 Then
                For Each jobVehicleLog In moveManMobileJobVehicleLogList
                    ' Vehicle logs are inserted rather than updated. Nothing here checks for an
                    ' existing row, so the same record processed twice adds two rows.
                    updateQuery = "INSERT INTO tblVehicleLog(VehicleID,Description,LogDate,EmployeeID,LogEmployeeID,VehicleLogPriorityID,Notes) VALUES (@VehicleID,@Description,@LogDate,@EmployeeID,@LogEmployeeID,@VehicleLogPriorityID,@Notes);"
                    Try
                        myCommand = New SqlCommand(updateQuery, Me.sqlConnection)
                        myCommand.Parameters.AddWithValue("@VehicleID", jobVehicleLog.VehicleID)
                        myCommand.Parameters.AddWithValue("@Description", If(String.IsNullOrEmpty(jobVehicleLog.Description), String.Empty, jobVehicleLog.Description))
                        myCommand.Parameters.AddWithValue("@LogDate", jobVehicleLog.LogDate)
                        myCommand.Parameters.AddWithValue("@EmployeeID", jobVehicleLog.EmployeeID)
                        myCommand.Parameters.AddWithValue("@LogEmployeeID", jobVehicleLog.LogEmployeeID)
                        myCommand.Parameters.AddWithValue("@VehicleLogPriorityID", jobVehicleLog.VehicleLogPriorityID)
                        myCommand.Parameters.AddWithValue("@Notes", If(String.IsNullOrEmpty(jobVehicleLog.Notes), String.Empty, jobVehicleLog.Notes))
                        myCommand.ExecuteNonQuery()
                        myCommand.Dispose()
                        log.Info(String.Format("Data updated for vehicle defect log."))
                        ' The acknowledgement uses the service-side log ID, since the new local
                        ' row's ID is not read back.
                        moveManMobileService.UpdateDownloadSuccessToMoveMan(jobVehicleLog.MoveManMobileVehicleLogID, "tblMoveManMobileJobVehicleLog")
                        log.Info(String.Format("Data updated for MoveManMobileVehicleLogID : {0}", jobVehicleLog.MoveManMobileVehicleLogID.ToString()))
                    Catch ex As Exception
                        log.Info(String.Format("Error while updating tblVehicleLog. Error details : {0}", ex.Message))
                    End Try
                Next
            End If


            'get the JobsQuestions list to update
            Dim moveMoveManMobileJobQualityControlList As List(Of tblMoveManMobileJobQualityControl) = moveManMobileService.GetMoveManMobileJobQuestions(Me.moverCompanyID).ToList
            If Not moveMoveManMobileJobQualityControlList Is Nothing AndAlso moveMoveManMobileJobQualityControlList.Count > 0 Then
                For Each responces In moveMoveManMobileJobQualityControlList
                    ' These answers are also inserted, one new row per record, with the same
                    ' duplicate behaviour as the vehicle logs.
                    updateQuery = "INSERT INTO tblJobQualityControl(JobID,QuailtyControlQuestionID,JobQualityControlQuestion,JobQualityControlAnswer,JobQualityControlAnswerScore) VALUES (@JobID,@QuailtyControlQuestionID,@JobQualityControlQuestion,@JobQualityControlAnswer,@JobQualityControlAnswerScore);"
                    Try
                        myCommand = New SqlCommand(updateQuery, Me.sqlConnection)
                        myCommand.Parameters.AddWithValue("@JobID", responces.JobID)
                        myCommand.Parameters.AddWithValue("@QuailtyControlQuestionID", responces.QuailtyControlQuestionID)
                        myCommand.Parameters.AddWithValue("@JobQualityControlQuestion", If(String.IsNullOrEmpty(responces.JobQualityControlQuestion), String.Empty, responces.JobQualityControlQuestion))
                        myCommand.Parameters.AddWithValue("@JobQualityControlAnswer", If(String.IsNullOrEmpty(responces.JobQualityControlAnswer), String.Empty, responces.JobQualityControlAnswer))
                        myCommand.Parameters.AddWithValue("@JobQualityControlAnswerScore", responces.JobQualityControlAnswerScore)
                        myCommand.ExecuteNonQuery()
                        myCommand.Dispose()
                        log.Info(String.Format("Questions updated for JobID : {0}", responces.JobID.ToString()))
                        ' Acknowledged by JobQualityControlID from the service record, not by the
                        ' local JobID.
                        moveManMobileService.UpdateDownloadSuccessToMoveMan(responces.JobQualityControlID, "tblMoveManMobileJobQualityControl")
                        log.Info(String.Format("Data updated for JobQualityControlID : {0}", responces.JobQualityControlID.ToString()))
                    Catch ex As Exception
                        log.Info(String.Format("Error while updating tblJobQualityControl. Error details : {0}", ex.Message))
                    End Try
                Next
            End If
            ' Success is returned even if every individual record failed, because per-record
            ' errors are only logged.
            Return Result.Success
        Catch ex As Exception
            log.Info(String.Format("Error while importing the data. Error details : {0}", ex.Message))
            Return Result.Failed
        Finally
            ' Runs on success and on failure, so the shared connection is left closed when this
            ' method returns.
            Me.sqlConnection.Close()
        End Try

    End Function

    ''' <summary>
    ''' Every query fills a named table in one DataSet, and each table name becomes an XML element
    ''' name in GetByteArray. The employee, department, sales person, material, vehicle, priority
    ''' and question tables ignore the date, so every date's file repeats them in full. The job,
    ''' vehicle, employee, material and summary tables hold only rows for jobDate. Any exception is
    ''' logged and returns Nothing, which makes the caller skip this date.
    ''' </summary>
    Private Function GetMoveManMobileJobsXmlData(ByVal jobDate As String) As Byte()
        Dim selectQuery As String = String.Empty
        Dim sqlDataAdapter As SqlDataAdapter = Nothing
        Dim dataSet As DataSet = Nothing
        Try
            log.Info(String.Format("Getting data for Job date : {0}", jobDate))

            dataSet = New DataSet

            ' Only crew members still in service are sent; office staff are exported separately as
            ' tblSalesPerson.
            selectQuery = "select te.EmployeeID,te.Firstname,te.Surname  from tblEmployee te Where Discontinued = 0 and Crew = 1"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            ' The name passed to Fill becomes the element name of every row in the XML, so
            ' renaming it changes the file format the service receives.
            sqlDataAdapter.Fill(dataSet, "tblEmployee")

            selectQuery = "select td.DepartmentID,td.DepartmentName from tblDepartment td where td.Discontinued = 0"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblDepartment")

            ' With SQL Server's default null handling, a NULL first name or surname makes
            ' EmployeeName NULL, which reaches the XML as an empty element.
            selectQuery = "select te.EmployeeID , te.Firstname + ' ' + te.Surname as EmployeeName from tblEmployee te where te.OfficeStaff = 1 and te.Discontinued = 0"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblSalesPerson")

            selectQuery = "SELECT MaterialID,Description,CostEach,SaleEach FROM tblMaterial tm Where Discontinued = 0"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblMaterial")

            ' ISNULL gives '' for a missing registration, so the column never holds NULL.
            selectQuery = "SELECT VehicleID,ISNull(RegistrationNo,'') as RegistrationNo,Description FROM tblVehicle Where Discontinued = 0"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblVehicle")

            selectQuery = "SELECT VehicleLogPriorityID, Description FROM tblVehicleLogPriority"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblVehicleLogPriority")

            ' Only jobs with JobTypeID 0 that are not cancelled are included. The inner join to
            ' tblJobDate gives one row per job date on jobDate, and style 120 turns each date and
            ' time into 'yyyy-mm-dd hh:mi:ss' text. @jobDate is a date-only string, so only
            ' JobDate values stored at midnight match.
            selectQuery = "SELECT dbo.tblJob.JobID, dbo.tblJob.JobRefID, dbo.tblJob.DepartmentID , dbo.tblJob.EmployeeID , dbo.tblJob.SpecialInstructions, dbo.tblJob.Equipment, dbo.tblJob.JobCube, dbo.tblJob.Schedule, dbo.tblJob.CompanyName, dbo.tblJob.Title, dbo.tblJob.Firstname, dbo.tblJob.Surname, dbo.tblJob.Position, dbo.tblJob.Address1, dbo.tblJob.Address2, dbo.tblJob.Address3, dbo.tblJob.Address4, dbo.tblJob.Postcode, tblCountry_1.CountryName AS Country, dbo.tblJob.Telephone, dbo.tblJob.Mobile, dbo.tblJob.Fax, dbo.tblJob.Email, dbo.tblJob.DirectionNotes, dbo.tblJob.BuildingType, dbo.tblJob.Access, dbo.tblJob.Parking, dbo.tblJob.DCompanyName, dbo.tblJob.DTitle, dbo.tblJob.DFirstname, dbo.tblJob.DSurname, dbo.tblJob.DPosition, dbo.tblJob.DAddress1, dbo.tblJob.DAddress2, dbo.tblJob.DAddress3, dbo.tblJob.DAddress4, dbo.tblJob.DPostcode, dbo.tblCountry.CountryName AS DCountry, dbo.tblJob.DTelephone, dbo.tblJob.DMobile, dbo.tblJob.DFax, dbo.tblJob.DEmail, dbo.tblJob.DDirectionNotes, dbo.tblJob.DBuildingType, dbo.tblJob.DAccess, dbo.tblJob.DParking, dbo.tblJob.NumberPieces, dbo.tblJob.NumberCases, dbo.tblJobDate.JobDateID, convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, convert(varchar, dbo.tblJobDate.TimeDepot, 120) AS TimeDepot, convert(varchar, dbo.tblJobDate.TimeStart, 120) AS TimeStart, convert(varchar, dbo.tblJobDate.TimeFinish, 120) AS TimeFinish, convert(varchar, dbo.tblJobDate.TimeFinishDepot, 120) AS TimeFinishDepot, dbo.tblJobDate.JobDateNotes, dbo.tblJobDate.JobDateDetailedNotes FROM dbo.tblJob INNER JOIN dbo.tblJobDate ON dbo.tblJob.JobID = dbo.tblJobDate.JobID LEFT OUTER JOIN dbo.tblCountry ON dbo.tblJob.CountryID = dbo.tblCountry.CountryID LEFT OUTER JOIN dbo.tblCountry AS tblCountry_1 ON dbo.tblJob.CountryID = tblCountry_1.CountryID WHERE (dbo.tblJob.JobTypeID = 0) AND (dbo.tblJob.Cancelled = 0) AND (dbo.tblJobDate.JobDate) = @jobDate"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            sqlDataAdapter.Fill(dataSet, "tblJob")

            ' No Cancelled filter is applied here, so vehicles on a cancelled job date are still
            ' exported.
            selectQuery = "SELECT convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, tblJobDateVehicle.JobDateVehicleID, tblJobDateVehicle.JobDateID, tblJobDateVehicle.VehicleID, " _
                          & " tblJobDateVehicle.VehicleName FROM tblJobDate INNER JOIN tblJobDateVehicle ON tblJobDate.JobDateID = tblJobDateVehicle.JobDateID WHERE tblJobDate.JobDate = @jobDate"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            sqlDataAdapter.Fill(dataSet, "tblJobDateVehicle")

            ' The left join keeps employees without an employee type, with Description and OrderNo
            ' left empty.
            selectQuery = "SELECT convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, tblJobDateEmployee.JobEmployeeID, tblJobDateEmployee.JobDateID, tblJobDateEmployee.EmployeeID," _
                         & " tblJobDateEmployee.EmployeeName, tblEmployeeType.Description, tblJobDateEmployee.Overnight,tblEmployeeType.OrderNo FROM tblJobDate INNER JOIN tblJobDateEmployee ON tblJobDate.JobDateID = tblJobDateEmployee.JobDateID" _
                         & " LEFT OUTER JOIN tblEmployeeType ON tblJobDateEmployee.EmployeeTypeID = tblEmployeeType.EmployeeTypeID WHERE tblJobDate.JobDate = @jobDate"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            sqlDataAdapter.Fill(dataSet, "tblJobDateEmployee")

            ' The inner join to tblMaterial leaves out any job material whose MaterialID has no
            ' material row.
            selectQuery = "SELECT convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, tblJobDateMaterial.JobMaterialID, tblJobDateMaterial.MaterialID," _
                    & "tblJobDateMaterial.JobDateID, tblMaterial.Description, tblJobDateMaterial.NumberOfPurchased, tblJobDateMaterial.NumberOfSupplied," _
                    & " tblJobDateMaterial.NumberOf, tblJobDateMaterial.NumberOfReturned FROM tblJobDate INNER JOIN" _
                    & " tblJobDateMaterial ON tblJobDate.JobDateID = tblJobDateMaterial.JobDateID INNER JOIN tblMaterial ON tblJobDateMaterial.MaterialID = tblMaterial.MaterialID" _
                    & " WHERE tblJobDate.JobDate = @jobDate"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            sqlDataAdapter.Fill(dataSet, "tblJobDateMaterial")

            ' The two grouped subqueries give each job its earliest and latest date across all its
            ' dates, not just this one. For a job booked on three days, the file for the middle
            ' day shows the first day as JobDateStart and the third as JobDateFinish. Rows come
            ' out ordered by date, then client name.
            selectQuery = "SELECT TOP (100) PERCENT dbo.qryClientNameList.RemovalCompanyName,dbo.qryClientNameList.ClientName,dbo.qryClientNameList.ClientNameCorp,dbo.tblDepartment.DepartmentName, dbo.qryEmployeeNameListAll.EmployeeName, convert(varchar, dbo.tblJobDate.JobDate, 120) AS JobDate, " _
                        & "dbo.tblJob.JobID, dbo.tblJob.JobTypeID, dbo.tblJob.JobRefID, dbo.tblJobDate.AllocatedCrew AS NoOfEmployee," _
                        & "dbo.tblJobDate.AllocatedVehicles AS NoOfVehicle,dbo.tblJobDate.Confirmed, dbo.tblJobDate.JobDateID,dbo.tblJob.JobCube," _
                        & vbTab & "convert(varchar, dbo.tblJobDate.TimeDepot, 120) AS TimeDepot, convert(varchar, dbo.tblJobDate.TimeStart, 120) AS TimeStart, convert(varchar, " _
                        & "dbo.tblJobDate.TimeFinish, 120) AS TimeFinish, convert(varchar, dbo.tblJobDate.TimeFinishDepot, 120)" _
                        & " AS TimeFinishDepot,dbo.tblJobDate.RequiredVehicles, dbo.tblJobDate.RequiredCrew, dbo.tblJobDate.JobDateNotes," _
                        & vbTab & "dbo.qryClientNameList.CompanyOrSurname AS JobName, dbo.ShortAddress(dbo.tblJob.Address1, dbo.tblJob.Address2, dbo.tblJob.Address3," _
                        & "dbo.tblJob.Address4, dbo.tblJob.Postcode) AS CAddress, dbo.ShortAddress(dbo.tblJob.DAddress1," _
                        & " dbo.tblJob.DAddress2, dbo.tblJob.DAddress3, dbo.tblJob.DAddress4, dbo.tblJob.DPostcode) AS DAddress," _
                        & " convert(varchar, qryJobDateStart.JobDateStart, 120) AS JobDateStart,convert(varchar, qryJobDateFinish.JobDateFinish, 120) AS JobDateFinish " _
                        & " FROM dbo.tblJob INNER JOIN dbo.tblJobDate ON dbo.tblJob.JobID = dbo.tblJobDate.JobID" _
                        & " INNER JOIN (SELECT JobID, MIN(JobDate) AS JobDateStart" _
                        & " FROM dbo.tblJobDate AS tblJobDate_1" _
                        & " GROUP BY JobID) AS qryJobDateStart ON dbo.tblJob.JobID = qryJobDateStart.JobID" _
                        & " INNER JOIN (SELECT JobID, MAX(JobDate) AS JobDateFinish" _
                        & " FROM dbo.tblJobDate AS tblJobDate_2 GROUP BY JobID) AS qryJobDateFinish ON dbo.tblJob.JobID = qryJobDateFinish.JobID" _
                        & " LEFT OUTER JOIN dbo.qryEmployeeNameListAll ON dbo.tblJob.EmployeeID = dbo.qryEmployeeNameListAll.EmployeeID LEFT OUTER JOIN dbo.tblDepartment ON dbo.tblJob.DepartmentID = dbo.tblDepartment.DepartmentID" _
                        & " LEFT OUTER JOIN dbo.qryClientNameList ON dbo.tblJob.ClientID = dbo.qryClientNameList.ClientID" _
                        & " WHERE(dbo.tblJobDate.Cancelled = 0) AND tblJobDate.JobDate = @jobDate ORDER BY dbo.tblJobDate.JobDate, dbo.qryClientNameList.ClientName"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.SelectCommand.Parameters.AddWithValue("@jobDate", jobDate)
            sqlDataAdapter.Fill(dataSet, "tblJobData")


            ' SELECT * exports every column. The rowguid and upsize_ts columns are dropped later
            ' in GetByteArray.
            selectQuery = "SELECT * from tblQualityControlQuestion"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblQualityControlQuestion")

            selectQuery = "SELECT * from tblQualityControlQuestionTypeAnswer"
            sqlDataAdapter = New SqlDataAdapter(selectQuery, Me.sqlConnection)
            sqlDataAdapter.Fill(dataSet, "tblQualityControlQuestionTypeAnswer")


            log.Info(String.Format("Successfully data fetched for Job date : {0}", jobDate))
            ' The DataSet is turned into zipped bytes before the Finally disposes it.
            Return GetByteArray(dataSet, Me.moverCompanyID, jobDate)
        Catch ex As Exception
            log.Info(String.Format("Failed to get the data for : {0}. Error details : {1}", jobDate, ex.Message))
            Return Nothing
        Finally
            sqlDataAdapter.Dispose()
            dataSet.Dispose()
        End Try
    End Function


    ''' <summary>
    ''' Writes a flat document: a Root element, then for each non-empty table one element per row
    ''' named after the table, holding one child per column named after the column with the value as
    ''' text. A tblVehicle row becomes
    ''' &lt;tblVehicle&gt;&lt;VehicleID&gt;7&lt;/VehicleID&gt;&lt;RegistrationNo/&gt;...&lt;/tblVehicle&gt;.
    ''' Empty tables write nothing, so the receiver sees no element for them. Returns Nothing if the
    ''' DataSet is Nothing or any write fails.
    ''' </summary>
    Private Function GetByteArray(ByVal dataSet As DataSet, ByVal moverCompanyID As Integer, ByVal jobDate As String) As Byte()
        Dim xmlWriter As XmlTextWriter = Nothing
        Dim xmlFileName As String = String.Empty
        Try

            If dataSet Is Nothing Then
                Return Nothing
            End If

            ' The folder is created on first use, so the writer below never fails for a missing
            ' directory.
            If Not Directory.Exists(Main.DirectoryPath) Then
                Directory.CreateDirectory(Main.DirectoryPath)
            End If
            ' For company 12 the file is 12_<jobDate>.xml. XmlTextWriter creates the file afresh,
            ' so rerunning the same date replaces the earlier XML.
            xmlFileName = Main.DirectoryPath & "\" & moverCompanyID.ToString() & "_" & jobDate & ".xml"
            xmlWriter = New XmlTextWriter(xmlFileName, System.Text.Encoding.UTF8)
            xmlWriter.Formatting = Formatting.Indented
            xmlWriter.WriteStartElement("Root")

            For index = 0 To dataSet.Tables.Count - 1 Step 1
                If dataSet.Tables(index).Rows.Count <> 0 Then
                    For Each row In dataSet.Tables(index).Rows
                        xmlWriter.WriteStartElement(dataSet.Tables(index).TableName.ToString())
                        For Each column In dataSet.Tables(index).Columns
                            ' Names are matched exactly, so only columns spelled rowguid and
                            ' upsize_ts in that case are skipped.
                            If Not column.ToString() = "rowguid" And Not column.ToString = "upsize_ts" Then
                                xmlWriter.WriteStartElement(column.ToString())
                                ' Convert.ToString turns DBNull into an empty string, so NULL
                                ' columns still appear as empty elements rather than being left
                                ' out.
                                xmlWriter.WriteString(Convert.ToString(row(column.ToString())))
                                xmlWriter.WriteEndElement()
                            End If
                        Next
                        xmlWriter.WriteEndElement()
                    Next
                End If
            Next
            xmlWriter.WriteEndElement()
            xmlWriter.Flush()
            ' The writer must be closed here so the file is complete and released before
            ' CreateZipFile reads it.
            xmlWriter.Close()
            Return CreateZipFile(xmlFileName, moverCompanyID)

        Catch ex As Exception
            log.Info(String.Format("Error occured while writing data into the Xml file. Error details : {0}", ex.Message))
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Parameters without a type are Object, so the company ID is joined as text. The zip name uses
    ''' today's date, not the job date, so every date in one upload run writes to the same zip path.
    ''' Each call reads the archive back before returning, so the bytes returned belong to this
    ''' call's archive.
    ''' </summary>
    Private Function CreateZipFile(ByVal xmlFileName, ByVal moverCompanyID) As Byte()
        Dim zipFilePath As String
        Dim zipfile As ZipFile
        Dim fs As FileStream
        Dim data As Byte()
        Try
            ' Joins the company ID and "_" as text, so company 12 gives "12_" and the zip path
            ' becomes 12_ followed by today's date and .zip.
            Dim fileName As Object = moverCompanyID & "_"
            zipFilePath = fileName & Now.Date.ToString("yyyy-MM-dd") & ".zip"

            zipfile = New ZipFile()
            ' An empty archive folder places the XML at the root of the zip instead of under its
            ' full disk path.
            zipfile.AddFile(xmlFileName, String.Empty)
            zipfile.Save(Main.DirectoryPath & "\" & zipFilePath)

            fs = New FileStream(Main.DirectoryPath & "\" & zipFilePath, FileMode.Open, FileAccess.Read)
            ' ReDim takes the upper bound, so the array holds exactly fs.Length bytes; a
            ' 2,048-byte zip gives indices 0 to 2047.
            ReDim data(CInt(fs.Length - 1))
            fs.Read(data, 0, fs.Length)
            fs.Flush()
            fs.Dispose()
            fs.Close()
            zipfile.Dispose()
            fs = Nothing
            zipfile = Nothing
            ' The bytes are returned only after the stream and the ZipFile object have been
            ' disposed.
            Return data
        Catch ex As Exception
            log.Info(String.Format("Error occured while creating the zip file. Error details : {0}", ex.Message))
            Return Nothing
        End Try
    End Function
End Class
End Namespace
