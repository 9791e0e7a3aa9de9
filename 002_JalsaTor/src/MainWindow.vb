' Keeps appointment diary rows in a SQL Server database in step with a remote SOAP service, and
' imports finished survey zips from that service back into the database.
' UpdateOrDeleteAppointments reads the next 30 days of appointments and sends them to the service.
' For each ID the service returns, it rebuilds a payload through CreateXml and uploads it. It then
' sends the IDs of all future local appointments so the service can drop the ones that no longer
' exist. OnDownloadfinishsurvey downloads each uploaded zip into DirectoryPath, extracts the
' entries that IsPathInsideFolder accepts, passes each one to SaveDataToDatabase, and clears the
' folder when it finishes. Both paths share sqlConnection, the service client and the status
' label, and they block the UI thread while they run.
Imports System.IO
Imports System.Data.SqlClient
Imports System.Xml
Imports Ionic.Zip
Imports log4net
Imports MoveMan_Trading.DataSet_TradingResults
Imports TeldaNex.MoveManMobileWebService

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Class Variables"

    ''' <summary>
    ''' SOAP client shared by the update, delete and download paths; it must hold a client before
    ''' any of them runs, and each call on it is synchronous, so the form waits for every reply.
    ''' </summary>
    Private moveManMobileService As MoveManMobileWebService.Service1SoapClient
#End Region

#Region "Application set up Variables"

#End Region

#Region "Methods"

    ''' <summary>
    ''' Updates appointments on app launch
    ''' </summary>    
    Private Sub UpdateOrDeleteAppointments(ByVal moverCompanyID As Integer)
        ' Runs two phases in a fixed order: the update phase first, then the delete phase. An
        ' exception in the update phase jumps to the Catch, so the delete phase is skipped for
        ' that run.
        Try
            log.Info("---------------UpdateAppointments - Start---------------")
            Me.Cursor = Cursors.WaitCursor
            SetStatusMessage("Updating survey appointments...")
            ' The window runs from today to 30 days ahead, and both ends count because SQL BETWEEN
            ' includes its limits. The dates go in as yyyy-MM-dd text parameters, so SQL Server
            ' converts them rather than relying on a culture-specific format.
            Dim startDate As String = Format(DateTime.Now(), "yyyy-MM-dd")
            Dim endDate As String = Format(DateTime.Now.AddDays(30), "yyyy-MM-dd")
            log.Info(String.Format("Startdate : {0}", startDate))
            log.Info(String.Format("Enddate : {0}", endDate))
            Dim sql As String = String.Empty
            Dim email As String = String.Empty
            ' When the client has a non-empty InvCompanyName, the CASE puts "(company)" into the
            ' text. Take "Survey at Home": CHARINDEX(' at ') is 7, and SUBSTRING from 0 for 7
            ' gives characters 1 to 6, "Survey". The rest starts at 8, so the result is "Survey
            ' (Acme)" + CR + "at Home". If the text holds a CR, the name goes at the end of its
            ' first line instead. Otherwise "(Acme) " is put in front. A NULL company name fails
            ' the <> '' test, so the text is left as it is.
            sql = "select ta.ID,ta.Date,case when  tc.InvCompanyName <> '' then case when CHARINDEX(CHAR(13), ta.text, 0)<> 0 then substring(ta.text,0,CHARINDEX(CHAR(13), Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(CHAR(13), Text, 0)+1,DATALENGTH(ta.text)) when CHARINDEX(' at ', ta.text, 0) <> 0 then substring(ta.text,0,CHARINDEX(' at ', Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(' at ', Text, 0)+1,DATALENGTH(ta.text)) else '(' + tc.InvCompanyName + ') ' + substring(ta.text,0,DATALENGTH(ta.text)) End else ta.Text end as Text,ta.starttime,te.Email from tblAppointmentDiary ta inner join tblClient tc on ta.ClientID = tc.ClientID inner join tblEmployee te on ta.EmployeeID = te.EmployeeID where ta.Date BETWEEN @startDate AND @endDate And ta.ClientID <> 0 "
            Dim dataSet As New DataSet()
            ' Fill opens sqlConnection when it is closed and closes it again afterwards, so this
            ' method needs no Open call of its own.
            Dim dataAdapter = New SqlClient.SqlDataAdapter(sql, sqlConnection)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@startDate", startDate)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@endDate", endDate)
            dataAdapter.Fill(dataSet)
            dataAdapter.Dispose()
            dataAdapter = Nothing

            ' With no local rows in the window, the service is not asked to compare, and control
            ' goes straight to the delete phase.
            If Not IsNothing(dataSet) AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                log.Info(String.Format("Count for update appointments at mover : {0} ", dataSet.Tables(0).Rows.Count.ToString))
                ' The whole local result set is sent together with the company ID. The reply is
                ' read as the appointment IDs that need their details re-sent, and a Nothing reply
                ' is handled the same as an empty one.
                Dim uploadedAppoinments() As Integer = Me.moveManMobileService.CompareAppointments(dataSet, moverCompanyID)
                If uploadedAppoinments Is Nothing Then
                    log.Info(String.Format("Count for update appointments at server : 0 "))
                Else
                    log.Info(String.Format("Count for update appointments at server : {0} ", uploadedAppoinments.Count.ToString))
                End If

                If Not uploadedAppoinments Is Nothing AndAlso uploadedAppoinments.Count > 0 Then
                    For Each appointmentID In uploadedAppoinments
                        ' This re-reads one appointment by ID with no date filter, and also
                        ' fetches ClientID for CreateXml. The ID test sits in the join, and the
                        ' inner joins still require a matching client and employee, so the result
                        ' can be empty.
                        sql = "select ta.ID,ta.ClientID,ta.Date,ta.StartTime,case when  tc.InvCompanyName <> '' then case when CHARINDEX(CHAR(13), ta.text, 0)<> 0 then substring(ta.text,0,CHARINDEX(CHAR(13), Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(CHAR(13), Text, 0)+1,DATALENGTH(ta.text)) when CHARINDEX(' at ', ta.text, 0) <> 0 then substring(ta.text,0,CHARINDEX(' at ', Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(' at ', Text, 0)+1,DATALENGTH(ta.text)) else '(' + tc.InvCompanyName + ') ' + substring(ta.text,0,DATALENGTH(ta.text)) End Else ta.Text End as Text,te.Email from tblAppointmentDiary ta inner join tblClient tc on ta.ClientID = tc.ClientID inner join tblEmployee te on ta.EmployeeID = te.EmployeeID and ta.ID=@id "
                        dataAdapter = New SqlClient.SqlDataAdapter(sql, sqlConnection)
                        dataAdapter.SelectCommand.Parameters.AddWithValue("@id", appointmentID)
                        dataSet = New DataSet()
                        dataAdapter.Fill(dataSet)
                        Dim datarow As DataRow
                        Dim tradingSurveyFlatFileBytes As Byte()

                        If Not IsNothing(dataSet) AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                            For Each datarow In dataSet.Tables(0).Rows

                                ' CreateXml gets the row's ID and ClientID. Its result may be
                                ' Nothing or empty, and either case is only logged before the
                                ' upload below.
                                SetStatusMessage(String.Concat("Updating appointment id : ", Convert.ToString(datarow("ID")), " ......"))

                                'create xml
                                tradingSurveyFlatFileBytes = Me.CreateXml(Integer.Parse(datarow("ID")), Convert.ToInt32(datarow("ClientID")))

                                ' A missing or zero-length payload is logged as a failure, but the
                                ' appointment is still sent to the service.
                                If tradingSurveyFlatFileBytes IsNot Nothing AndAlso tradingSurveyFlatFileBytes.Length > 0 Then
                                    log.Info(String.Format(" Survey data : {0} ", tradingSurveyFlatFileBytes.Length.ToString))
                                    SetStatusMessage(String.Concat("Fetched data for appointment id : ", Convert.ToString(datarow("ID")), " ......"))
                                Else
                                    log.Info("Survey data empty.")
                                    SetStatusMessage(String.Concat("Failed to get data for appointment id : ", Convert.ToString(datarow("ID")), " ......"))
                                End If

                                ' Combines the row's date part and its start time of day into one
                                ' string that CDate turns back into a Date for the service call.
                                Dim appointmentDate As String = String.Concat(Format((datarow("Date")), "yyyy-MM-dd"), " ", Format((datarow("starttime")), "HH:mm:ss tt"))
                                ' The email variable is declared outside both loops and changes
                                ' only on a non-null value, so a row with a NULL Email sends the
                                ' previous row's address, or an empty string if no earlier row had
                                ' one.
                                If Not IsDBNull(datarow("Email")) Then
                                    email = Convert.ToString(datarow("Email"))
                                End If
                                log.Info("Updating appointment")
                                ' The payload, which may be Nothing, goes up with a fixed ".zip"
                                ' extension string. The status string that comes back is only
                                ' logged and shown, never checked.
                                Dim surveyAppointmentDataUpdateStatus As String = Me.moveManMobileService.UpdateAppointmentDetails(moverCompanyID, CInt(datarow("ID")), CDate(appointmentDate), CStr(datarow("Text")), email, tradingSurveyFlatFileBytes, ".zip")
                                log.Info(String.Format("Result : {0} for appointment ID : {1}", surveyAppointmentDataUpdateStatus, Convert.ToString(datarow("ID"))))
                                SetStatusMessage(String.Concat("Result : ", surveyAppointmentDataUpdateStatus, " for appointment ID : ", Convert.ToString(datarow("ID"))))
                            Next
                        End If
                    Next
                Else
                    log.Info(String.Format("No appointments updated."))
                    SetStatusMessage("No appointments updated.......")
                End If
            End If

            log.Info(String.Format("---------------UpdateAppointments - Finish---------------"))
            SetStatusMessage("Updating appointments finished........")
            dataSet.Dispose()
            dataSet = Nothing

            ' The delete phase sets a new start date and has no end date, so every appointment
            ' from today onward counts as still present locally.
            startDate = Format(DateTime.Now(), "yyyy-MM-dd")
            log.Info("----------------DeleteAppointments - Start--------------")
            log.Info(String.Format("Startdate : {0}", startDate))
            log.Info(String.Format("Enddate : All future appointments"))
            SetStatusMessage("Deleting survey appointments...")
            ' Uses the same joins and the ClientID <> 0 filter as the update query, so an
            ' appointment without a matching client or employee is not listed. The service may
            ' then treat it as deleted.
            sql = "select ta.ID from tblAppointmentDiary ta inner join tblClient tc on ta.ClientID = tc.ClientID inner join tblEmployee te on ta.EmployeeID = te.EmployeeID where ta.Date >=@startDate AND ta.ClientID <> 0 "
            dataAdapter = New SqlClient.SqlDataAdapter(sql, sqlConnection)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@startDate", startDate)
            dataSet = New DataSet()
            dataAdapter.Fill(dataSet)
            If Not IsNothing(dataSet) AndAlso dataSet.Tables(0).Rows.Count > 0 Then

                ' Builds a comma list that keeps a trailing comma, for example IDs 5 and 9 give
                ' "5,9,", and the list is sent exactly like that.
                Dim IDList As String = String.Empty

                For Each datarow In dataSet.Tables(0).Rows

                    IDList = String.Concat(IDList, datarow("ID").ToString, ",")
                Next

                log.Info(String.Format("Appointment ID's from mover : {0}", IDList))

                If Not String.IsNullOrEmpty(IDList) Then
                    ' Sends the local ID list together with the start date. The integers that come
                    ' back are treated as the appointment IDs the service removed.
                    Dim deletedAppointmentsForMover() As Integer = Me.moveManMobileService.DeleteAppointmentsByList_New(IDList, moverCompanyID, CDate(startDate))
                    If deletedAppointmentsForMover Is Nothing Then
                        log.Info("No appointments found on the server for delete.")
                    End If
                    If Not deletedAppointmentsForMover Is Nothing AndAlso deletedAppointmentsForMover.Count > 0 Then
                        Dim deletedAppointmentIDsFromMover As String = String.Empty
                        For Each appointmentID In deletedAppointmentsForMover
                            deletedAppointmentIDsFromMover = String.Concat(deletedAppointmentIDsFromMover, appointmentID.ToString, ",")
                        Next
                        ' Each loop pass adds a comma, so LastIndexOf always finds one here, and
                        ' Remove cuts from it to the end: "5,9," becomes "5,9".
                        deletedAppointmentIDsFromMover = deletedAppointmentIDsFromMover.Remove(deletedAppointmentIDsFromMover.LastIndexOf(","))
                        log.Info(String.Format("Appointment ID's {0} has been deleted", deletedAppointmentIDsFromMover))
                        SetStatusMessage(String.Concat("Appointment ID's ", deletedAppointmentIDsFromMover, " has been deleted........"))
                    Else
                        log.Info("No apointments deleted")
                        SetStatusMessage("No apointments deleted........")
                    End If
                End If
            Else
                log.Info(String.Format("No appointments found after {0}", startDate))
                ' With no future local appointments, the variant without a list is called with
                ' only the company and the date.
                Dim deletedAppointmentsForMover() As Integer = Me.moveManMobileService.DeleteAppointmentsByNoList_New(moverCompanyID, CDate(startDate))
                If deletedAppointmentsForMover Is Nothing Then
                    log.Info("No appointments to delete on the server.")
                End If
                If Not deletedAppointmentsForMover Is Nothing AndAlso deletedAppointmentsForMover.Count > 0 Then
                    Dim deletedAppointmentIDsFromMover As String = String.Empty
                    For Each appointmentID In deletedAppointmentsForMover
                        deletedAppointmentIDsFromMover = String.Concat(deletedAppointmentIDsFromMover, appointmentID.ToString, ",")
                    Next
                    deletedAppointmentIDsFromMover = deletedAppointmentIDsFromMover.Remove(deletedAppointmentIDsFromMover.LastIndexOf(","))
                    log.Info(String.Format("Appointment ID's {0} has been deleted", deletedAppointmentIDsFromMover))
                    SetStatusMessage(String.Concat("Appointment ID's ", deletedAppointmentIDsFromMover, " has been deleted........"))
                Else
                    log.Info("No apointments deleted")
                    SetStatusMessage("No apointments deleted........")
                End If
            End If
            SetStatusMessage("Deleting appointments finished........")
            log.Info("----------------DeleteAppointments - Finish--------------")
            dataSet.Dispose()
            dataAdapter.Dispose()
            dataSet = Nothing
            dataAdapter = Nothing
        Catch ex As Exception
            ' Any failure in either phase ends here: it is logged with the exception and shown in
            ' a message box, and the Finally still restores the cursor and the status.
            log.Error("UpdateOrDeleteAppointments - Error", ex)
            MessageBox.Show(String.Concat("Error occured while uploading the appointments: ", ex.Message))
        Finally
            Me.Cursor = Cursors.Default
            SetStatusMessage("Ready")
            log.Info("---------------UpdateOrDeleteAppointments - End---------------")
        End Try
    End Sub

    ''' <summary>
    ''' Download finished surveys
    ''' </summary>
    Private Sub OnDownloadfinishsurvey(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadfinishsurvey.Click
        ' For each file name the service lists, this downloads the zip, writes it to disk,
        ' extracts the entries and imports them. A file is renamed on the server only when all its
        ' entries imported.
        log.Info("---------------Downloadsurvey Start---------------")
        Me.Cursor = Cursors.WaitCursor
        ' Replaces fileList with a new array of 151 empty slots, indexes 0 to 150, each time the
        ' button is clicked.
        Me.fileList = New String(150) {}
        Dim counter As Integer
        Dim zipFile As Ionic.Zip.ZipFile = Nothing
        Dim surveysImportedSuccessfull As Boolean = False
        Try
            surveysImportedSuccessfull = False
            SetStatusMessage("Fetching finished surveys")
            Dim moverCompanyID As Integer = Me.GetMoverCompanyID()
            log.Info("Getting finished surveys from the server")
            ' A Nothing reply makes ToList throw, which ends in the Catch below. An empty list
            ' reaches the "No finished surveys" branch.
            Dim webServiceFileNames As List(Of String) = Me.moveManMobileService.GetTabletUploadedFiles(moverCompanyID).ToList()
            log.Info("Done")
            SetStatusMessage("Fetching finished surveys done")
            If Not webServiceFileNames Is Nothing AndAlso webServiceFileNames.Count > 0 Then
                SetStatusMessage("Importing survey data")
                counter = 0
                For Each surveyFileName As String In webServiceFileNames
                    log.Info(String.Format("Import data file name {0}", surveyFileName))
                    Dim zipDataByte() As Byte = Me.moveManMobileService.GetTabletUploadedFileData(surveyFileName)
                    If Not zipDataByte Is Nothing AndAlso zipDataByte.Length > 0 Then
                        If Not Directory.Exists(DirectoryPath) Then
                            System.IO.Directory.CreateDirectory(DirectoryPath)
                        End If
                        ' Every download is written to the same fixed file name with
                        ' FileMode.Create, so each one overwrites the last. For that reason the
                        ' zip opened from it is disposed before the loop moves to the next file.
                        Dim backupFileName As String = String.Concat(DirectoryPath, "\Manual_TabletUpload.zip")
                        Dim stream As FileStream = New FileStream(backupFileName, FileMode.Create, FileAccess.Write)
                        stream.Write(zipDataByte, 0, zipDataByte.Length)
                        stream.Flush()
                        stream.Close()
                        stream.Dispose()
                        zipFile = Ionic.Zip.ZipFile.Read(backupFileName)
                        surveysImportedSuccessfull = False
                        Dim entryImportFailed As Boolean = False
                        For Each fileName As Ionic.Zip.ZipEntry In zipFile.Entries
                            ' An entry whose name resolves outside DirectoryPath, such as
                            ' "..\x.xml", is skipped with a warning. A skipped entry sets neither
                            ' flag, so it does not count as a failure.
                            If Not IsPathInsideFolder(DirectoryPath, fileName.FileName) Then
                                log.Warn(String.Format("Skipped zip entry outside the data folder : {0}", fileName.FileName))
                                Continue For
                            End If
                            ' Any copy left in the folder from an earlier zip is deleted first, so
                            ' the extracted entry replaces it.
                            If File.Exists(String.Concat(DirectoryPath, "\", fileName.FileName)) Then
                                File.Delete(String.Concat(DirectoryPath, "\", fileName.FileName))
                            End If
                            ' The entry is extracted under DirectoryPath with its own relative
                            ' path, and SaveDataToDatabase then gets that relative name rather
                            ' than a full path.
                            fileName.Extract(DirectoryPath)
                            ' Every entry must import and at least one must be imported for the
                            ' file to be renamed on the server. The flag still carries over to
                            ' later files whose data came back empty.
                            If SaveDataToDatabase(fileName.FileName) Then
                                surveysImportedSuccessfull = True
                            Else
                                entryImportFailed = True
                            End If
                        Next
                        surveysImportedSuccessfull = surveysImportedSuccessfull AndAlso Not entryImportFailed
                        'Rename the data file
                        If surveysImportedSuccessfull Then
                            log.Info(String.Format("Data has imported successfully for {0}", backupFileName))
                            ' The rename call takes an array, and here it gets a single element
                            ' holding only this file's name.
                            Dim downloadedFiles(0) As String
                            downloadedFiles(0) = surveyFileName
                            ' Only files whose entries all imported are renamed. The others are
                            ' left unchanged on the server.
                            Me.moveManMobileService.RenameSurveyDataFile(downloadedFiles)
                        Else
                            log.Warn("Failed to import the data.")
                        End If
                        zipFile.Dispose()
                        zipFile = Nothing
                        counter = counter + 1
                    Else
                        log.Info(String.Format("Data not found for file : {0}.", surveyFileName))
                    End If
                Next

                ' The flag is reset for each file that has data, so this message reflects only the
                ' last such file. For example, if the first file fails and the second imports, the
                ' success message is shown.
                If surveysImportedSuccessfull Then
                    SetStatusMessage("Data imported successfully")
                    MessageBox.Show("Surveys imported successfully.", "MoveMan Mobile Linker", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                Else
                    MessageBox.Show("Failed to import surveys.", "MoveMan Mobile Linker", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            Else
                log.Info("Finished surveys do not exist on the server.")
                MessageBox.Show("No finished surveys to download", "MoveMan Mobile Linker", MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
                SetStatusMessage("Ready")
            End If
        Catch ex As Exception
            MessageBox.Show(String.Concat("An error occured downloading the surveys: ", ex.Message), "MoveMan Mobile Linker", MessageBoxButtons.OK, MessageBoxIcon.Error)
            log.Error("DownloadSurvey - Error", ex)
        Finally
            log.Info("---------------Downloadsurvey finish---------------")
            SetStatusMessage("Deleting file and folders")
            ' Runs on every exit, success or failure, and passes the working folder that holds the
            ' downloaded zip and the extracted files.
            Me.DeleteFileFolder(DirectoryPath)
            ' Only reached with a live zip when an exception hit between ZipFile.Read and the
            ' Dispose inside the loop.
            If Not IsNothing(zipFile) Then
                zipFile.Dispose()
                zipFile = Nothing
            End If
            SetStatusMessage("Ready")
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Launches Settings form to configure the SQL connection    
    ''' </summary>
    ''' <param name="sender">SettingToolStripMenuItem Menu event</param>
    ''' <param name="e">SettingToolStripMenuItem EvenrtArgs</param>    
    Private Sub SettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)        
        ' ShowDialog is modal, so Activate runs only after the settings form has closed.
        SqlSettings.ShowDialog()
        SqlSettings.Activate()
    End Sub

    ''' <summary>
    ''' Exits the application
    ''' </summary>
    ''' <param name="sender">ExitToolStripMenuItem Menu event</param>
    ''' <param name="e">ExitToolStripMenuItem EvenrtArgs</param>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.Exit()        
    End Sub

    ''' <summary>
    ''' Fetches the upcoming appointments from the mover back office database
    ''' </summary>
    ''' <returns>Dataset with appointments</returns>
    Private Function GetAppointments() As DataSet
        ' Reads 14 days of appointments, a shorter window than the update phase. It keeps only
        ' rows whose employee has a non-empty email, and it adds MoverCompanyID through a CROSS
        ' JOIN.
        Try
            log.Info("===============GetAppointments - Start===============")
            Dim startDate As String = Format(DateTime.Now(), "yyyy-MM-dd")
            Dim endDate As String = Format(DateTime.Now().AddDays(14), "yyyy-MM-dd")
            log.Info(String.Format("Start date : {0}", startDate))
            log.Info(String.Format("End date : {0}", endDate))

            ' The CROSS JOIN repeats every appointment once for each tblPreferences row with a
            ' non-zero ClientID. If there is no such row, the result is empty.
            Dim sql As String = "SELECT ta.ID, ta.StartTime, ta.EndTime, ta.Date,case when  tc.InvCompanyName <> '' then case when CHARINDEX(CHAR(13), ta.text, 0)<> 0 then substring(ta.text,0,CHARINDEX(CHAR(13), Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(CHAR(13), Text, 0)+1,DATALENGTH(ta.text)) when CHARINDEX(' at ', ta.text, 0) <> 0 then substring(ta.text,0,CHARINDEX(' at ', Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(' at ', Text, 0)+1,DATALENGTH(ta.text)) else '(' + tc.InvCompanyName + ') ' + substring(ta.text,0,DATALENGTH(ta.text)) End else ta.Text End as Text, ta.BackColor, ta.ForeColor, ta.Title, ta.TitleBackColor, ta.TitleForeColor, ta.IconPath, ta.ClientID, ta.DepartmentID, ta.EmployeeID, ta.ParentID, ta.Postcode, ta.ExactTime, ta.rowguid, te.Email, tblPreferences.ClientID AS MoverCompanyID,tc.InvCompanyName FROM tblAppointmentDiary AS ta INNER JOIN tblClient AS tc ON ta.ClientID=tc.ClientID INNER JOIN tblEmployee AS te ON ta.EmployeeID = te.EmployeeID CROSS JOIN tblPreferences WHERE (ta.Date BETWEEN @startDate AND @endDate) AND (LEN(ISNULL(te.Email, '')) > 0 AND ta.ClientID <> 0 AND tblPreferences.ClientID <> 0)"
            Dim appointmentDataset As New DataSet()
            Dim dataAdapter = New SqlClient.SqlDataAdapter(sql, sqlConnection)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@startDate", startDate)
            dataAdapter.SelectCommand.Parameters.AddWithValue("@endDate", endDate)
            dataAdapter.Fill(appointmentDataset)
            Return appointmentDataset
        Catch ex As Exception
            log.Info(String.Format("GetAppointments - Error : {0}", ex.Message))
            MessageBox.Show(String.Concat("Error occured while getting the appointments ", ex.Message))
            ' On any error the user sees a message and the caller gets Nothing instead of a
            ' DataSet, so callers must check for Nothing before using it.
            Return Nothing
        Finally
            log.Info("===============GetAppointments - End===============")
            SetStatusMessage("Ready")
        End Try
    End Function

    ''' <summary>
    ''' Creates a zip folder for appointment data transferal
    ''' </summary>
    ''' <param name="appointmentID">Appointment id</param>    
    Private Function CreateZipFile(ByVal appointmentID As Integer) As Byte()
        ' Zips the file named by the fileName field from DirectoryPath, saves the zip in the same
        ' folder, and returns the zip's bytes. On any error it returns Nothing after showing the
        ' message.
        Dim surveyDataFileStream As FileStream = Nothing
        Try

            ' The zip name holds the appointment ID and a day-month-year-hour-minute stamp that
            ' uses a 12-hour hour. Two calls for the same ID in the same minute therefore produce
            ' the same name.
            zipFileName = String.Concat("Surveydata-", appointmentID.ToString(), "-", Now.ToString("dd-MM-yyyy-hh-mm"), ".zip")
            Dim zipFile As New Ionic.Zip.ZipFile

            'Add trading results file to the folder 
            zipFile.AddFile((DirectoryPath & "\" + fileName), String.Empty)
            ' The String.Empty folder argument to AddFile puts the file at the root of the archive
            ' rather than under its source path.
            zipFile.Save((DirectoryPath & "\" + zipFileName)) 'Save the zipped folder

            'Open file stream
            surveyDataFileStream = New FileStream(DirectoryPath & "\" + zipFileName, FileMode.Open, FileAccess.Read)

            'Convert to the byte array
            Dim bytesInStream(CType(surveyDataFileStream.Length, Integer) - 1) As Byte
            ' The buffer is sized from the stream length cast to Integer. A file over
            ' Integer.MaxValue bytes makes that cast throw, which ends in the Catch and returns
            ' Nothing.
            surveyDataFileStream.Read(bytesInStream, 0, CType(surveyDataFileStream.Length, Integer))

            surveyDataFileStream.Flush()
            surveyDataFileStream.Dispose()
            surveyDataFileStream.Close()
            zipFile.Dispose()

            'release the reource and set to nothing
            surveyDataFileStream = Nothing
            zipFile = Nothing

            'Set the byte array to return
            Return bytesInStream
        Catch ex As Exception
            log.Error("Inside CreateZipFile Method ", ex)
            MessageBox.Show(ex.Message)
            Return Nothing
        Finally
            ' On success the stream variable has already been set to Nothing, so this only
            ' disposes a stream left open by an exception.
            If Not surveyDataFileStream Is Nothing Then
                surveyDataFileStream.Dispose()
                surveyDataFileStream.Close()
            End If
        End Try
    End Function

    ''' <summary>
    ''' Method checks in MoveMan BO (currently working) if GetDataForXMLTransfer exist and creates
    ''' it if not.
    ''' </summary>    
    Private Sub CheckSqlProcedure(ByVal procedureName As String)
        ' The existence check and the CREATE share one connection. It is opened here when closed,
        ' and the Finally always closes it, even if it was open on entry.
        Try
            If Me.sqlConnection.State = ConnectionState.Closed Then
                Me.sqlConnection.Open()
            End If
            Dim dataReader As SqlDataReader = Nothing
            ' Returns a row only when the name resolves to an object whose IsProcedure property is
            ' 1. In every other case RETURN ends the batch with no result set, so HasRows is
            ' False.
            Dim command As New SqlCommand("if object_id(@procedureName) is not null begin if objectproperty(object_id(@procedureName), 'IsProcedure')= 1 select object_id(@procedureName) else return end else return", Me.sqlConnection)
            command.Parameters.AddWithValue("@procedureName", procedureName)
            dataReader = command.ExecuteReader()
            If dataReader.HasRows = False Then
                ' The reader is closed before the next command because, unless multiple active
                ' result sets are enabled, a connection can run only one open reader at a time.
                dataReader.Close()
                ' Creates GetDataForXMLTransfer. For a given @AppointmentID it returns several
                ' result sets in a fixed order: the appointment with its employee email, the
                ' client, the client addresses and the employee, followed by full lookup tables.
                Dim sql As String = "CREATE PROCEDURE [dbo].[GetDataForXMLTransfer] @AppointmentID AS INT AS BEGIN SET NOCOUNT ON; SELECT tad.*, te.Email AS EmployeeEmail FROM tblAppointmentDiary tad LEFT OUTER JOIN tblEmployee te ON tad.EmployeeID = te.EmployeeID WHERE tad.ID = @AppointmentID; SELECT tc.* FROM tblAppointmentDiary tad INNER JOIN tblClient tc ON tad.ClientID = tc.ClientID WHERE tad.ID = @AppointmentID; SELECT tca.* FROM tblAppointmentDiary tad INNER JOIN tblClientAddress tca ON tad.ClientID = tca.ClientID WHERE tad.ID = @AppointmentID; SELECT te.* FROM tblEmployee te INNER JOIN tblAppointmentDiary tad ON te.EmployeeID = tad.EmployeeID WHERE tad.ID = @AppointmentID; SELECT * FROM tblTitle SELECT * FROM tblClientCategory SELECT * FROM tblClientProperty SELECT * FROM tblClientReferral SELECT * FROM tblClientSource SELECT * FROM tblCountry SELECT * FROM tblPropertySpec SELECT * FROM tblCompany SELECT * FROM tblDepartment SELECT * FROM tblSurveyConditionTranslation SELECT * FROM tblSurveyLanguage SELECT * FROM tblSurveyMode SELECT * FROM tblSurveyModeTranslation SELECT * FROM tblSurveyPackType SELECT * FROM tblSurveyPackTypeTranslation SELECT * FROM tblSurveyPreferences SELECT * FROM tblSurveyRoomStandardItem SELECT * FROM tblSurveyRoomType SELECT * FROM tblSurveyRoomTypeProperty SELECT * FROM tblSurveyRoomTypeTranslation SELECT * FROM tblSurveyStandardItem SELECT * FROM tblSurveyStandardItemMaterial SELECT * FROM tblSurveyStandardItemTranslation SELECT * FROM tblSurveyStandardQuestion SELECT * FROM tblSurveyStandardQuestionSet SELECT * FROM tblSurveyStandardQuestionType SELECT * FROM tblSurveyStandardQuestionTypeAnswer SELECT * FROM tblSurveyStandardRoom SELECT * FROM tblMaterial tm SELECT * FROM tblVehicleType tvt SELECT * FROM tblEmployeeType tet SELECT * FROM tblItemCondition tic End"
                command = New SqlCommand(sql, Me.sqlConnection)
                command.ExecuteNonQuery()
            End If

        Catch ex As Exception
            MessageBox.Show(String.Concat("Error occured while creating the stored procedure ", ex.Message))
        Finally
            Me.sqlConnection.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Sets the status of application live on the main window
    ''' </summary>
    ''' <param name="message">Status text to show</param>    
    Private Sub SetStatusMessage(ByVal message As String)
        ' Writes straight to a form control, so it must be called on the UI thread.
        Me.lblApplicationStatusMessage.Text = message
    End Sub

    ''' <summary>
    ''' Launches Settings form to configure the SQL connection
    ''' </summary>
    ''' <param name="sender">Settings button</param>
    ''' <param name="e">Settings button EventArgs</param>    
    Private Sub OnSettingsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSettings.Click
        SqlSettings.ShowDialog()
        SqlSettings.Activate()
    End Sub

    ''' <summary>
    ''' Returns the Date/DateTime object from a string
    ''' </summary>
    Private Function GetRemovalDatesFromXml(ByVal surveyDate As String) As DateTime

        ' Splits on '/', space and ':' and reads the parts as month/day/year. Any part after index
        ' 2 is taken as hour, minute and second. Each string part is converted implicitly to the
        ' Integer that the DateTime constructor expects.
        Dim removalDateTimeArray() As String = Nothing
        removalDateTimeArray = surveyDate.Split(New Char() {"/", " ", ":"})

        Dim removalDateTime As DateTime
        ' With exactly three parts only the date is built, and the time is midnight.
        If removalDateTimeArray.Length > 3 Then
            removalDateTime = New DateTime(removalDateTimeArray(2), removalDateTimeArray(0), removalDateTimeArray(1), removalDateTimeArray(3), removalDateTimeArray(4), removalDateTimeArray(5))
        Else
            removalDateTime = New DateTime(removalDateTimeArray(2), removalDateTimeArray(0), removalDateTimeArray(1))
        End If

        Return removalDateTime
    End Function

    ''' <summary>
    ''' Returns the Date/DateTime object from a string
    ''' </summary>
    Private Function GetDateFromXml(ByVal surveyDate As String) As DateTime

        ' Same split as GetRemovalDatesFromXml, but here part 0 is the day and part 1 the month,
        ' so the same text can give a different DateTime in the two methods.
        Dim removalDateTimeArray() As String = Nothing
        removalDateTimeArray = surveyDate.Split(New Char() {"/", " ", ":"})

        Dim removalDateTime As DateTime
        If removalDateTimeArray.Length > 3 Then
            removalDateTime = New DateTime(removalDateTimeArray(2), removalDateTimeArray(1), removalDateTimeArray(0), removalDateTimeArray(3), removalDateTimeArray(4), removalDateTimeArray(5))
        Else
            removalDateTime = New DateTime(removalDateTimeArray(2), removalDateTimeArray(1), removalDateTimeArray(0))
        End If

        Return removalDateTime
    End Function

    ''' <summary>
    ''' Returns whether a relative entry name resolves to a location inside the given folder
    ''' </summary>
    Private Shared Function IsPathInsideFolder(ByVal basePath As String, ByVal entryName As String) As Boolean
        ' GetFullPath resolves ".." segments. An empty or null base falls back to the current
        ' directory.
        Dim baseFullPath As String = Path.GetFullPath(If(String.IsNullOrEmpty(basePath), ".", basePath))
        ' The trailing separator stops a sibling folder from passing the prefix test. For example,
        ' C:\Data2\x does not start with "C:\Data\".
        If Not baseFullPath.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
            baseFullPath &= Path.DirectorySeparatorChar
        End If
        ' Path.Combine returns entryName unchanged when it is rooted, so absolute entry names are
        ' checked against the base as well.
        Dim targetFullPath As String = Path.GetFullPath(Path.Combine(baseFullPath, entryName))
        ' The comparison ignores case, as Windows paths do, so "C:\DATA\x" counts as inside
        ' "C:\Data\".
        Return targetFullPath.StartsWith(baseFullPath, StringComparison.OrdinalIgnoreCase)
    End Function

#End Region

End Class
