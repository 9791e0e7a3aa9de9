Imports System.Configuration.ConfigurationManager
Imports System.IO
Imports System.Text
Imports Ionic.Zip
Imports System.Data.Odbc
Imports System.Data.Common
Imports System.Xml
Imports System.Xml.Linq
Imports System.Runtime.InteropServices
Imports System.Linq
''' <summary>
''' Windows service whose work all happens in the Timer_App tick. Each tick finds every matching
''' ODBC data source and, for each one, pushes new and changed diary appointments to the web service
''' as zipped XML snapshots. It also pulls finished surveys back into the local tables, then hands
''' the same connection to MoveManMobileJobs for job syncing. Fields carry state between the private
''' methods, so their call order matters.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Service1
    Inherits System.ServiceProcess.ServiceBase

    ''' <summary>
    ''' ODBC return code for a successful call. The DSN loop keeps fetching only while each
    ''' SQLDataSources call returns exactly this value, so any other code, including the end-of-list
    ''' code, ends the loop.
    ''' </summary>
    Private Const SQL_SUCCESS As Integer = 0
    ''' <summary>
    ''' ODBC direction code asking SQLDataSources for the entry after the one returned last. On a
    ''' fresh environment handle the first such call returns the first data source.
    ''' </summary>
    Private Const SQL_FETCH_NEXT As Integer = 1
    ''' <summary>
    ''' Filled by GetMoverCompanyID for each connected data source and passed to the web-service
    ''' calls that scope data to one mover. It stays 0 when no preferences row with a non-zero
    ''' ClientID is found or the lookup fails.
    ''' </summary>
    Private moverCompanyID As Integer
    Private connString As String = String.Empty
    ''' <summary>
    ''' Shared by nearly every method. The tick replaces it for each matching DSN, and all adapters,
    ''' commands and the survey transaction run on it. Methods open and close it at different
    ''' points, so changing one method's open or close affects the methods that run after it in the
    ''' tick.
    ''' </summary>
    Dim odbcConnection As OdbcConnection = Nothing
    Dim odbcCommand As OdbcCommand = Nothing
    ''' <summary>
    ''' Set by CreateXML to the XML file name, which begins with a backslash, and read by
    ''' CreateZipFile to find the file to put in the archive. CreateXML must therefore assign it
    ''' before it calls CreateZipFile.
    ''' </summary>
    Dim fileName As String = String.Empty
    ''' <summary>
    ''' Archive name built by CreateZipFile; the same value is used both to save the archive and to
    ''' read it back into memory.
    ''' </summary>
    Dim zipFileName As String = String.Empty
    ''' <summary>
    ''' Opened by CreateXML and written to by WriteToXMLWriter. WriteToXMLWriter has no writer of
    ''' its own, so it only works while CreateXML holds this one open.
    ''' </summary>
    Dim xmlWriter As XmlTextWriter = Nothing
    ''' <summary>
    ''' One SOAP client, created with the service object and reused for every call in every tick and
    ''' for every data source.
    ''' </summary>
    Dim moveManMobileService As New MoveManMobileWebService.Service1SoapClient
    ''' <summary>
    ''' Set by SaveDataToDatabase to the parsed survey file so that UpdateRoomItem can find each
    ''' room's items without being passed the document. It is cleared at the end of a successful
    ''' import.
    ''' </summary>
    Dim xDocument As XDocument = Nothing
    ''' <summary>
    ''' Recreated for each connected data source, so job syncing always receives the connection that
    ''' was just opened for that DSN.
    ''' </summary>
    Dim moveManMobileJob As MoveManMobileJobs = Nothing
    ''' <summary>
    ''' Begun in SaveDataToDatabase just before the survey insert. Every later insert of that import
    ''' is attached to it, including the room items written by UpdateRoomItem. It is committed at
    ''' the end of the import or rolled back in the import's Catch.
    ''' </summary>
    Dim odbcTransaction As OdbcTransaction = Nothing
    ''' <summary>
    ''' Used only with Monitor.TryEnter and Monitor.Exit in the timer handler; no other code locks
    ''' on it.
    ''' </summary>
    Private ReadOnly tickLock As New Object
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Returns one data source name and its description per call into the caller's string buffers;
    ''' cbDSNMax and cbDescriptionMax tell the driver manager how large those buffers are.
    ''' </summary>
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short
    ''' <summary>
    ''' Writes a new ODBC environment handle into env through the ByRef parameter; the caller treats
    ''' -1, the ODBC error code, as failure.
    ''' </summary>
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Integer, ByVal ByValfRequest As Integer, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Integer

    ''' <summary>
    ''' One static log4net logger shared by every method. It writes wherever the configuration
    ''' loaded in the constructor sends it.
    ''' </summary>
    Private Shared ReadOnly log As log4net.ILog = log4net.LogManager.GetLogger(GetType(Service1))
    ''' <summary>
    ''' Every temporary file lives in this folder: the survey XML, the outgoing zip, the downloaded
    ''' tablet zip and its extracted entries. DeleteFileFolder wipes the whole folder at the start
    ''' and end of every tick and at the start of each CreateXML.
    ''' </summary>
    Public Shared directoryPath As String = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal) & "\TempXML"

    ''' <summary>
    ''' InitializeComponent creates Timer_App already enabled, so ticks are scheduled from
    ''' construction onward. A failure here goes to the event log and is swallowed, and the service
    ''' object keeps whatever state was reached.
    ''' </summary>
    Sub New()
        ''Catch the exception if the service failes to start. For any error check the log file and system event file.
        Try
            InitializeComponent()
            ' Configure with no arguments reads the log4net section from the application's
            ' configuration file; before this call the logger writes nothing.
            log4net.Config.XmlConfigurator.Configure()
        Catch ex As Exception
            EventLog.WriteEntry("moveman mobile linker", String.Format("moveman mobile linker failed to start: {0}", ex.Message))
        End Try
    End Sub

    ''' <summary>
    ''' Left empty because work is driven by Timer_App, which InitializeComponent has already
    ''' enabled; starting the service adds no further setup.
    ''' </summary>
    Protected Overrides Sub OnStart(ByVal args() As String)
    End Sub

    Protected Overrides Sub OnStop()
        '' Add code here to perform any tear-down necessary to stop your service.
    End Sub

    ''' <summary>
    ''' Service will start a timer to execute the main functionality.
    ''' Each timer will delete the old file and folder.
    ''' A new folder is created in the "My Document" folder of a user
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub Timer1_Elapsed(sender As System.Object, e As System.Timers.ElapsedEventArgs) Handles Timer_App.Elapsed
        '' A tick that comes while the last one still runs is skipped: both would use the same connection, files and transaction.
        If Not Threading.Monitor.TryEnter(tickLock) Then Return
        ' Everything below runs under tickLock. Errors not handled inside the called methods end
        ' this tick's walk over the data sources and land in the Catch.
        Try
            log.Info("MoveManLinker service started")
            log.Info("==============================")
            '' Delete files and folder if exists
            log.Info("Deleting files and folder")
            ' Clears files left by an earlier tick, for example one that stopped before its own
            ' Finally could clean up, so this tick starts with no stale archives.
            DeleteFileFolder(directoryPath)
            EventLog.WriteEntry("MoveMan Mobile Linker", "MoveMan Mobile Linker service started at " + Date.Now.TimeOfDay.ToString())
            Dim result As Short
            Dim dsn As String
            Dim desc As String
            Dim sdsn, sdesc As Short
            ' One environment handle from SQLAllocEnv serves every SQLDataSources call in this
            ' tick; the data sources come back in the order the driver manager lists them.
            Dim henv As IntPtr

            ' Retrieve all DSNs and descriptions
            If SQLAllocEnv(henv) <> -1 Then
                result = SQL_SUCCESS
                ' Each pass handles the name returned by the call made inside it. The first
                ' non-zero return, including the one after the last data source, stops the loop.
                Do While result = SQL_SUCCESS
                    ' Buffers are pre-filled with 1024 spaces to match the maximum lengths passed
                    ' in the call. Trim afterwards removes the padding the driver left unused.
                    dsn = Space(1024)
                    desc = Space(1024)
                    result = SQLDataSources(henv, SQL_FETCH_NEXT, dsn, 1024, sdsn,
                    desc, 1024, sdesc)
                    dsn = dsn.Trim()
                    desc = desc.Trim()
                    log.Info(String.Format("DSN name : {0} ", dsn))
                    ' The Length test keeps Substring from throwing on short names. A
                    ' seven-character DSN is skipped before Substring is reached, and a longer one
                    ' is kept only when its first ten characters equal the literal exactly, case
                    ' included.
                    If dsn.Length >= 10 AndAlso dsn.Substring(0, 10) = "MoveManSQL" Then
                        log.Info(String.Format("Found DSN : {0} ", dsn))
                        ' Establish ODBC Connection. FreeTDS takes the SQL login only from the connection string, and the
                        ' DSN name goes last because SQLDataSources leaves a NUL after it.
                        odbcConnection = New OdbcConnection("UID=" & My.Settings.SQLUser & ";PWD=" & My.Settings.SQLPassword & ";DSN=" + dsn)
                        ' Open ODBC Connection
                        Try
                            log.Info(String.Format("Trying to connect to DSN : ", dsn))
                            ' If Open fails, the Catch logs the error and Continue Do moves on to
                            ' the next data source, so one unreachable database does not stop the
                            ' others in this tick.
                            odbcConnection.Open()
                            log.Info(String.Format("Service connected to DSN : {0} ", dsn))
                        Catch ex As Exception
                            log.Info(String.Format("MoveMan Mobile Linker failed to connect to DSN : {0}. Error: {1} ", dsn, ex.Message))
                            EventLog.WriteEntry("MoveMan Mobile Linker", String.Format("MoveMan Mobile Linker failed to connect to DSN : {0}. Error: {1} ", dsn, ex.Message))
                            Continue Do
                        End Try

                        EventLog.WriteEntry("MoveMan Mobile Linker", "MoveMan Mobile Linker connected to DSN " + dsn)
                        '' Get mover company id
                        GetMoverCompanyID()
                        ' The steps after this run in a fixed order on the same connection.
                        ' GetMoverCompanyID sets moverCompanyID, which the later web-service calls
                        ' send. Then come appointment inserts, appointment updates and deletes,
                        ' the survey download and job syncing. The first three each catch their
                        ' own errors, so a failure in one still lets the next run.
                        EventLog.WriteEntry("MoveMan Mobile Linker", "Mover Company ID " + moverCompanyID.ToString())

                        '' Insert appointment details someone (user) has added from Android.
                        InsertAppointments()
                        '' Update or delete existing appointment details.
                        UpdateOrDeleteAppointments()
                        '' Download survey data from server.
                        DownloadSurvey()

                        '' Upload / update Job data on TORRADOR Web Service
                        log.Info("==============================")
                        log.Info(String.Format("Job data syncing started"))

                        ' MoveManMobileJobs receives the current connection and the shared logger;
                        ' its upload runs before its download, in that order.
                        moveManMobileJob = New MoveManMobileJobs(odbcConnection, log)
                        moveManMobileJob.UploadMoveManMobileJobData()

                        '' Download Job from TORRADOR Web Service
                        moveManMobileJob.DownloadJobDataFromServer()

                        log.Info("End of Job data syncing.")
                    End If
                Loop
            End If

            EventLog.WriteEntry("MoveMan Mobile Linker", "MoveMan Mobile Linker stopped at " + Date.Now.TimeOfDay.ToString())
        Catch ex As Exception
            ' Reached only by errors no called method handled. The remaining data sources are not
            ' visited until the next tick.
            log.Error("Error occured while inserting and updating ", ex)
            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while inserting and updating: " + ex.Message)
        Finally
            Threading.Monitor.Exit(tickLock)
            ' Closes the last connection if a method left it open, then empties the temporary
            ' folder so no survey files stay on disk between ticks.
            If odbcConnection IsNot Nothing AndAlso odbcConnection.State = ConnectionState.Open Then
                odbcConnection.Close()
            End If
            '' Delete files and folder if exists
            DeleteFileFolder(directoryPath)
        End Try
    End Sub

    ''' <summary>
    ''' Insert appointments into moveman mobile web service
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InsertAppointments()
        ' Recomputed for every row, so an appointment without an email sends an empty string
        ' rather than the previous row's address.
        Dim email As String = String.Empty
        Dim dataSet As DataSet = Nothing

        log.Info("===============InsertAppointment - Start===============")
        Try
            EventLog.WriteEntry("MoveMan Mobile Linker", "Uploading started for appointment")

            ' GetAppointments returns Nothing on a query error, which the check below treats the
            ' same as an empty result.
            dataSet = GetAppointments()
            ' Closed as soon as the rows are in memory. The adapters in CreateXML open a closed
            ' connection for each Fill and close it again, so later reads still work.
            odbcConnection.Close()
            '' New Appointment Details
            If dataSet IsNot Nothing AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                '' Inert into moveman mobile web services                
                For Each dataRow In dataSet.Tables(0).Rows
                    log.Info(String.Format("-----Appointment details-----"))
                    ' dataRow is declared without a type in the For Each, so it is an Object and
                    ' every column access here is late-bound; the ID converts implicitly to a
                    ' string.
                    Dim appointmentID As String = dataRow("ID")
                    log.Info(String.Format("ID : {0}", appointmentID))
                    Dim appointmentText As String = dataRow("Text")
                    ' This local string shadows the moverCompanyID field; its value comes from the
                    ' tblPreferences row that the query cross-joins onto every appointment.
                    Dim moverCompanyID As String = dataRow("MoverCompanyID")
                    ' The date and start time are formatted separately and joined with a space.
                    ' "HH" is the 24-hour clock and "tt" still adds the designator, so a 14:30
                    ' start gives the time part "14:30:00 PM".
                    Dim startDate As String = Format(dataRow("Date"), "yyyy-MM-dd") & " " & Format(dataRow("starttime"), "HH:mm:ss tt")
                    If Not IsDBNull(dataRow("Email")) Then
                        email = dataRow("Email")
                    Else
                        email = String.Empty
                    End If

                    log.Info("Checking appointment is exist on the server")
                    ' Only appointments the server does not yet have are uploaded here. Changes to
                    ' known appointments are sent later by UpdateOrDeleteAppointments.
                    If Not moveManMobileService.CheckAppointmentByAppIDAndMoverID(appointmentID, moverCompanyID) Then
                        log.Info(String.Format("Appointment {0} does not exist on the server", appointmentID))
                        EventLog.WriteEntry("Fetching byte data for appointment id : " + appointmentID)
                        ' CreateXML writes, zips and returns the survey snapshot for this
                        ' appointment and its client. It returns Nothing on any failure, which the
                        ' branch below only logs.
                        Dim xmlByteData As Byte() = CreateXML(Integer.Parse(appointmentID), Convert.ToInt32(dataRow("ClientID")))

                        ' A Nothing snapshot is logged but does not stop the upload: the call
                        ' below still runs with Nothing as the data.
                        If xmlByteData Is Nothing Then
                            log.Info(String.Format("Survey data is empty for appointment id {0} :", appointmentID))
                            EventLog.WriteEntry("MoveMan Mobile Linker", "Got empty data for appointment id : " + appointmentID)
                        Else
                            log.Info(String.Format("Survey data : {0}", xmlByteData.Length.ToString()))
                            EventLog.WriteEntry("MoveMan Mobile Linker", "Got data for appointment id : " + appointmentID)
                        End If

                        If moveManMobileService Is Nothing Then
                            moveManMobileService = New MoveManMobileWebService.Service1SoapClient()
                        End If

                        log.Info("Uploading data")
                        ' The archive is sent with the ".zip" extension and the "version" value
                        ' from appSettings. If that key is missing, AppSettings returns Nothing
                        ' and ToString throws. The outer Catch then ends the loop, and the
                        ' remaining rows wait for the next tick.
                        Dim result As String = moveManMobileService.MoveManMobileMoverUpload1(moverCompanyID, appointmentID, startDate, appointmentText, email, xmlByteData, ".zip", Nothing, AppSettings("version").ToString())

                        '' Removing extra string from the result data. For example : "the result data is successfully updated, data.zip"
                        result = result.Remove(result.LastIndexOf("."))
                        ' After the Remove, the result ends before its last dot, so "updated,
                        ' data.zip" is logged as "updated, data". A result with no dot makes
                        ' LastIndexOf return -1, and Remove then throws into the Catch below.
                        log.Info(String.Format("Done. Result : {0}", result))
                        EventLog.WriteEntry("MoveMan Mobile Linker", result + " for appointment id : " + appointmentID)
                    Else
                        log.Info("Appointment exists on the server.")
                    End If
                Next

                EventLog.WriteEntry("MoveMan Mobile Linker", "Uploading stopped for appointment")
            Else
                EventLog.WriteEntry("MoveMan Mobile Linker", "Appointment data does not exist.")
            End If
        Catch ex As Exception

            ' One failing row ends the loop for this tick. Rows after it are picked up on a later
            ' tick, because the existence check runs again for each of them.
            EventLog.WriteEntry("Insert Appointment methods " + ex.Message)
            log.Info(String.Format("InsertAppointment - Error : {0}", ex.Message))
        Finally
            log.Info("===============InsertAppointment - End===============")
        End Try
    End Sub

    ''' <summary>
    ''' Gets appointment details which have created or updated from the Android
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetAppointments() As DataSet
        Try
            log.Info("===============GetAppointments - Start===============")
            ' Both bounds are plain yyyy-MM-dd text placed in the SQL. BETWEEN includes both ends,
            ' so the window runs from today through the day thirty days ahead.
            Dim startDate As String = Format(DateTime.Now, "yyyy-MM-dd")
            Dim endDate As String = Format(DateTime.Now.AddDays(30), "yyyy-MM-dd")
            log.Info(String.Format("Start date : {0}", startDate))
            log.Info(String.Format("End date : {0}", endDate))
            ' When the client has an InvCompanyName, the query puts it in brackets into the text.
            ' With company X, the text "Visit at site" has ' at ' at position 6. SUBSTRING from 0
            ' for 6 yields "Visit", and the result is "Visit (X)", a carriage return, then "at
            ' site". The text "Line1", a carriage return, then "Line2" becomes "Line1 (X)", a
            ' carriage return, then "Line2". Text with neither marker gets "(X) " in front.
            Dim strQuery As String = "SELECT ta.ID, ta.StartTime, ta.EndTime, ta.Date,case when  tc.InvCompanyName <> '' then case " _
                                   & "when CHARINDEX(CHAR(13), ta.text, 0)<> 0 then substring(ta.text,0,CHARINDEX(CHAR(13), Text, 0))+ " _
                                   & "' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(CHAR(13), Text, 0)+1,DATALENGTH(ta.text)) " _
                                   & "when CHARINDEX(' at ', ta.text, 0) <> 0 then substring(ta.text,0,CHARINDEX(' at ', Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + " _
                                   & "CHAR(13) +  substring(ta.text,CHARINDEX(' at ', Text, 0)+1,DATALENGTH(ta.text)) else '(' + tc.InvCompanyName + ') ' + substring(ta.text,0,DATALENGTH(ta.text)) End " _
                                   & "else ta.Text End as Text, ta.BackColor, ta.ForeColor, ta.Title, ta.TitleBackColor, ta.TitleForeColor, ta.IconPath, " _
                                   & "ta.ClientID, ta.DepartmentID, ta.EmployeeID, ta.ParentID, ta.Postcode, ta.ExactTime, ta.rowguid, te.Email, " _
                                   & "tblPreferences.ClientID AS MoverCompanyID,tc.InvCompanyName FROM tblAppointmentDiary AS ta INNER JOIN tblClient AS tc ON ta.ClientID=tc.ClientID " _
                                   & "INNER JOIN tblEmployee AS te ON ta.EmployeeID = te.EmployeeID CROSS JOIN tblPreferences WHERE (ta.Date BETWEEN '" & startDate & "' AND '" & endDate & "') AND (LEN(ISNULL(te.Email, '')) > 0 AND ta.ClientID <> 0 AND tblPreferences.ClientID <> 0)"

            ' Fill the datasets
            Dim dataSet As New DataSet
            ' The query keeps only rows whose employee has a non-empty email and whose client and
            ' preferences ClientID are non-zero. The CROSS JOIN repeats each appointment once for
            ' every such preferences row.
            Dim odbcDataAdapter As New OdbcDataAdapter(strQuery, odbcConnection)
            odbcDataAdapter.Fill(dataSet)

            Return dataSet
        Catch ex As Exception
            log.Info(String.Format("GetAppointments - Error : {0}", ex.Message))
            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while getting the appointment data details : " & ex.Message)
            ' Nothing signals failure to InsertAppointments, which then writes the "does not
            ' exist" message instead of uploading.
            Return Nothing
        Finally
            log.Info("===============GetAppointments - End===============")
        End Try
    End Function

    ''' <summary>
    ''' Zip the imported data file
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function CreateZipFile(appointmentID As Integer) As Byte()
        Dim zip As ZipFile = Nothing
        Dim fsInputStream As FileStream = Nothing
        Try
            ' The name has minute resolution and a 12-hour hour. Appointment 57 zipped at 14:05
            ' gives a name ending "-02-05.zip", after the day-month-year part.
            zipFileName = "Surveydata-" + appointmentID.ToString() + "-" + Now.ToString("dd-MM-yyyy-hh-mm") + ".zip"
            zip = New ZipFile
            ' An empty directory-in-archive puts the XML at the root of the zip. Because fileName
            ' begins with a backslash, the two parts join with a doubled separator.
            zip.AddFile(directoryPath + "\" + fileName, String.Empty)
            ' The archive is written to disk first and then read back, so the bytes returned are
            ' exactly the saved file.
            zip.Save(directoryPath + "\" + zipFileName)
            fsInputStream = New FileStream(directoryPath + "\" + zipFileName, FileMode.Open, FileAccess.Read)
            Dim data As Byte() = Nothing
            ' VB array bounds are upper indexes, so a 2048-byte archive gives New Byte(2047),
            ' which has 2048 elements. CInt limits the archive to sizes that fit in an Integer.
            data = New Byte(CInt(fsInputStream.Length) - 1) {}
            ' The whole archive is read with a single Read call into the array sized above.
            fsInputStream.Read(data, 0, fsInputStream.Length)
            fsInputStream.Flush()
            Return data
        Catch ex As Exception
            log.Error("Error inside CreateZipFile Method ", ex)
            EventLog.WriteEntry("Inside CreateZipFile Method " + ex.Message, EventLogEntryType.FailureAudit)
            ' Nothing tells CreateXML that zipping failed; CreateXML passes that result straight
            ' back to its caller.
            Return Nothing
        Finally
            ' The archive file and the zip object are released here, so DeleteFileFolder can
            ' remove them later without a file-in-use error.
            fsInputStream.Dispose()
            fsInputStream.Close()
            zip.Dispose()
            zip = Nothing
            fsInputStream = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Update the existing appointment data which are updated on the Android application.
    ''' For past appointment, there is no code written to update / delete the existing appointment details
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateOrDeleteAppointments()
        log.Info("---------------UpdateAppointments - Start---------------")
        Try
            EventLog.WriteEntry("MoveMan Mobile Linker", "Updating appointments started")

            Dim odbcDataAdapter As OdbcDataAdapter = Nothing
            Dim dataSet As DataSet = Nothing
            Dim email As String = String.Empty
            Dim query As String = String.Empty
            Dim startDate As String
            ' The window matches GetAppointments: today through thirty days ahead. Unlike that
            ' query, this one has no email filter and no preferences join.
            Dim today As String = Format(DateTime.Now, "yyyy-MM-dd")
            ' Show only appointments for next 30 days.
            Dim endDate As String = Format(Date.Now.AddDays(30), "yyyy-MM-dd")
            ''only sync updated appointments from today to future date.
            log.Info(String.Format("Startdate : {0}", today))
            log.Info(String.Format("Enddate : {0}", endDate))

            ' These rows, with their rewritten Text, are the local snapshot that
            ' CompareAppointments checks against the server's copy.
            query = "select ta.ID,ta.Date,case when  tc.InvCompanyName <> '' then case " _
                          & "when CHARINDEX(CHAR(13), ta.text, 0)<> 0 then substring(ta.text,0,CHARINDEX(CHAR(13), Text, 0))+ " _
                          & "' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(CHAR(13), Text, 0)+1,DATALENGTH(ta.text)) " _
                          & "when CHARINDEX(' at ', ta.text, 0) <> 0 then substring(ta.text,0,CHARINDEX(' at ', Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + " _
                          & "CHAR(13) +  substring(ta.text,CHARINDEX(' at ', Text, 0)+1,DATALENGTH(ta.text)) else '(' + tc.InvCompanyName + ') ' + substring(ta.text,0,DATALENGTH(ta.text)) End " _
                          & "else ta.Text end as Text,ta.starttime,te.Email from tblAppointmentDiary ta " _
                          & "inner join tblClient tc on ta.ClientID = tc.ClientID " _
                          & "inner join tblEmployee te on ta.EmployeeID = te.EmployeeID " _
                          & "where ta.Date BETWEEN '" + today + "' AND '" + endDate + "' And ta.ClientID <> 0 "

            odbcDataAdapter = New OdbcDataAdapter(query, odbcConnection)
            dataSet = New DataSet()
            ' Fill opens the connection if it is closed, which is the state InsertAppointments
            ' leaves it in, and closes it again afterwards.
            odbcDataAdapter.Fill(dataSet)
            odbcDataAdapter.Dispose()
            odbcDataAdapter = Nothing

            ''Get updated records from the tblAppointmentDiary
            If dataSet IsNot Nothing AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                '' Provide the service which requires to update the appointment details.
                EventLog.WriteEntry("MoveMan Mobile Linker", "Count for update appointments at mover : " + dataSet.Tables(0).Rows.Count.ToString())
                log.Info(String.Format("Count for update appointments at mover : {0} ", dataSet.Tables(0).Rows.Count.ToString()))
                ' The whole DataSet goes to the server together with moverCompanyID. The IDs that
                ' come back are the appointments that are then re-read and pushed one by one.
                ' Nothing is treated as zero IDs.
                Dim appointmentIDs As Integer() = moveManMobileService.CompareAppointments(dataSet, moverCompanyID)
                If appointmentIDs Is Nothing Then
                    EventLog.WriteEntry("MoveMan Mobile Linker", "Count for update appointments at server : 0 ")
                    log.Info(String.Format("Count for update appointments at server : 0 "))
                Else
                    EventLog.WriteEntry("MoveMan Mobile Linker", "Count for update appointments at server : " + appointmentIDs.Count.ToString())
                    log.Info(String.Format("Count for update appointments at server : {0} ", appointmentIDs.Count.ToString()))
                End If

                If appointmentIDs IsNot Nothing AndAlso appointmentIDs.Count > 0 Then
                    For Each appointmentID As Integer In appointmentIDs
                        ' The ID condition is attached to the employee join's ON clause rather
                        ' than a WHERE. Because every join here is inner, only rows for that ID
                        ' come back. ClientID is included because CreateXML needs it.
                        query = "select ta.ID,ta.ClientID,ta.Date,ta.StartTime,case when  tc.InvCompanyName <> '' then case " _
                              & "when CHARINDEX(CHAR(13), ta.text, 0)<> 0 then substring(ta.text,0,CHARINDEX(CHAR(13), Text, 0))+ " _
                              & "' ' + '(' + tc.InvCompanyName + ')' + CHAR(13) +  substring(ta.text,CHARINDEX(CHAR(13), Text, 0)+1,DATALENGTH(ta.text)) " _
                              & "when CHARINDEX(' at ', ta.text, 0) <> 0 then substring(ta.text,0,CHARINDEX(' at ', Text, 0))+ ' ' + '(' + tc.InvCompanyName + ')' + " _
                              & "CHAR(13) +  substring(ta.text,CHARINDEX(' at ', Text, 0)+1,DATALENGTH(ta.text)) else '(' + tc.InvCompanyName + ') ' + substring(ta.text,0,DATALENGTH(ta.text)) End " _
                              & "Else ta.Text End as Text,te.Email from tblAppointmentDiary ta " _
                              & "inner join tblClient tc on ta.ClientID = tc.ClientID " _
                              & "inner join tblEmployee te on ta.EmployeeID = te.EmployeeID " _
                              & "and ta.ID= " + CStr(appointmentID)
                        odbcDataAdapter = New OdbcDataAdapter(query, odbcConnection)
                        dataSet = New DataSet()
                        odbcDataAdapter.Fill(dataSet)

                        If dataSet IsNot Nothing AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                            For Each dataRow As DataRow In dataSet.Tables(0).Rows
                                EventLog.WriteEntry("MoveMan Mobile Linker", "Updating appointment id : " + Convert.ToString(dataRow("ID")))
                                ' A full survey snapshot is rebuilt for every changed appointment.
                                ' Integer.Parse receives the ID through late-bound conversion of
                                ' the column value.
                                Dim xmlByteData As Byte() = CreateXML(Integer.Parse(dataRow("ID")), Convert.ToInt32(dataRow("ClientID")))
                                If xmlByteData IsNot Nothing AndAlso xmlByteData.Length > 0 Then
                                    log.Info(String.Format(" Survey data : {0} ", xmlByteData.Length.ToString()))
                                    EventLog.WriteEntry("MoveMan Mobile Linker", "Fetched data successfully for appointment id=" + Convert.ToString(dataRow("ID")))
                                Else
                                    log.Info("Survey data empty.")
                                    EventLog.WriteEntry("MoveMan Mobile Linker", "Failed to get data for appointment id : " + Convert.ToString(dataRow("ID")))
                                End If

                                ' Built the same way as in InsertAppointments, so the server
                                ' receives the same date and time layout for inserts and updates.
                                startDate = Format(dataRow("Date"), "yyyy-MM-dd") & " " & Format(dataRow("starttime"), "HH:mm:ss tt")
                                If Not IsDBNull(dataRow("Email")) Then
                                    email = Convert.ToString(dataRow("Email"))
                                End If

                                '' Update appointment here.
                                log.Info("Updating appointment")
                                ' The update is sent even when the snapshot is Nothing or empty;
                                ' that case differs only in what is logged above.
                                Dim result As String = moveManMobileService.UpdateAppointmentDetails(moverCompanyID, dataRow("ID"), startDate, dataRow("Text"), email, xmlByteData, ".zip")
                                log.Info(String.Format("Result : {0} for appointment ID : {1}", result, Convert.ToString(dataRow("ID"))))
                                EventLog.WriteEntry("MoveMan Mobile Linker", result + " for appointment id : " + Convert.ToString(dataRow("ID")))
                            Next
                        End If
                    Next
                Else
                    log.Info(String.Format("No appointments updated."))
                    EventLog.WriteEntry("No appointments updated.")
                End If
            End If
            log.Info(String.Format("---------------UpdateAppointments - Finish---------------"))
            EventLog.WriteEntry("MoveMan Mobile Linker", "Updating appointments stopped.")

            ' Delete appointments from the server
            dataSet.Dispose()
            dataSet = Nothing

            ''only sync appointments from today to future date already deleted in app.
            startDate = Format(DateTime.Now, "yyyy-MM-dd")
            log.Info("----------------DeleteAppointments - Start--------------")
            log.Info(String.Format("Startdate : {0}", startDate))
            log.Info(String.Format("Enddate : All future appointments"))

            ' Only IDs are needed here; the joins drop appointments whose client or employee row
            ' is missing, just as the other queries do.
            query = "select ta.ID from tblAppointmentDiary ta " _
                 & "inner join tblClient tc on ta.ClientID = tc.ClientID " _
                 & "inner join tblEmployee te on ta.EmployeeID = te.EmployeeID " _
                 & "where ta.Date >= '" + startDate + "' AND ta.ClientID <> 0 "

            odbcDataAdapter = New OdbcDataAdapter(query, odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet)
            If dataSet IsNot Nothing AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                Dim appointmentIDs As String = String.Empty
                EventLog.WriteEntry("MoveMan Mobile Linker", "Deleting appointments started.")
                For Each dataRow As Object In dataSet.Tables(0).Rows
                    ' Each ID is followed by a comma, so IDs 12 and 15 are sent as "12,15,",
                    ' trailing comma included.
                    appointmentIDs = appointmentIDs + dataRow("ID").ToString() + ","
                Next
                log.Info(String.Format("Appointment ID's from mover : {0}", appointmentIDs))
                If Not String.IsNullOrEmpty(appointmentIDs) Then
                    '' Now update the app database.
                    Dim appIDs As Integer() = moveManMobileService.DeleteAppointmentsByList_New(appointmentIDs, moverCompanyID, startDate)
                    If appIDs Is Nothing Then
                        log.Info("Failed to delete appointment on the server.")
                        EventLog.WriteEntry("MoveMan Mobile Linker", "No appointments deleted. Failed to delete appointments")
                    End If

                    If appIDs IsNot Nothing AndAlso appIDs.Count > 0 Then
                        Dim strAppID As String = String.Empty
                        For Each id As Integer In appIDs
                            strAppID = strAppID + id.ToString() + ","
                        Next
                        ' Removes the trailing comma for the log, so deleted IDs 3 and 7 are shown
                        ' as "3,7".
                        strAppID = strAppID.Remove(strAppID.LastIndexOf(","))
                        log.Info(String.Format("Appointment ID's {0} has been deleted", strAppID))
                        EventLog.WriteEntry("MoveMan Mobile Linker", "Appoinment has been deleted for appointment ids : " + strAppID)
                    Else
                        log.Info("No apointments deleted")
                        EventLog.WriteEntry("MoveMan Mobile Linker", "No appointments deleted.")
                    End If
                End If
            Else
                log.Info(String.Format("No appointments found after {0}", startDate))
                ' With no local appointments from today onward, the list-free call is used instead
                ' and the server decides what to delete from the mover ID and date alone.
                Dim appIDs As Integer() = moveManMobileService.DeleteAppointmentsByNoList_New(moverCompanyID, startDate)

                If appIDs Is Nothing Then
                    log.Info("Failed to delete appointment on the server.")
                    EventLog.WriteEntry("MoveMan Mobile Linker", "No appointments deleted. Failed to delete appointments")
                End If

                If appIDs IsNot Nothing AndAlso appIDs.Count > 0 Then
                    Dim strAppID As String = String.Empty
                    For Each id As Integer In appIDs
                        strAppID = strAppID + id.ToString() + ","
                    Next
                    strAppID = strAppID.Remove(strAppID.LastIndexOf(","))
                    log.Info(String.Format("Appointment ID's {0} has been deleted", strAppID))
                    EventLog.WriteEntry("MoveMan Mobile Linker", "Appoinment has been deleted for appointment ids : " + strAppID)
                Else
                    log.Info("No apointments deleted")
                    EventLog.WriteEntry("MoveMan Mobile Linker", "No appointments deleted.")
                End If
            End If
            EventLog.WriteEntry("MoveMan Mobile Linker", "Deleting appointments stopped.")
            log.Info("----------------DeleteAppointments - Finish--------------")

            ' Both objects were assigned in the delete phase on every path that reaches this
            ' point, so both can be disposed here.
            dataSet.Dispose()
            odbcDataAdapter.Dispose()
            dataSet = Nothing
            odbcDataAdapter = Nothing

        Catch ex As Exception
            ' Any error stops both phases. Updates already sent stay on the server, and the
            ' remaining work is repeated on the next tick.
            EventLog.WriteEntry("Error while updaing appointments " + ex.Message)
            log.Error("UpdateOrDeleteAppointments - Error", ex)
        Finally
            log.Info("---------------UpdateOrDeleteAppointments - End---------------")
        End Try
    End Sub

    ''' <summary>
    ''' This is a main method which will perform the following actions
    ''' <para>
    ''' 1) Deletes the old file and folder
    ''' 2) Creates a new folder and xml file in the "My Document" folder
    ''' 3) Write all the data to the xml file from the database
    ''' 4) Zip the imported data file
    ''' </para>
    ''' </summary>
    ''' <remarks></remarks>
    Public Function CreateXML(ByVal apointmentID As Integer, ByVal clientId As Integer) As Byte()
        Try
            ' The leading backslash lets the writer path below be directoryPath plus fileName with
            ' no separator. At 09:41 for appointment 12, the name ends "-09-41.xml".
            fileName = "\" + "Surveydata-" + apointmentID.ToString() + "-" + Now.ToString("dd-MM-yyyy-hh-mm") + ".xml"

            ''   Delete old file / folder if exists
            DeleteFileFolder(directoryPath)

            ''   Crate new directory if not exists
            If Not Directory.Exists(directoryPath) Then
                Directory.CreateDirectory(directoryPath)
            End If

            ''   Create xml writer object
            xmlWriter = New XmlTextWriter(directoryPath + fileName, System.Text.Encoding.UTF8)
            xmlWriter.Formatting = Formatting.Indented
            xmlWriter.WriteStartDocument()
            ' Everything written below goes under this single Root element, one child element per
            ' row for each table queried.
            xmlWriter.WriteStartElement("Root")

            ''   Adapters and datasets
            Dim odbcDataAdapter As OdbcDataAdapter = Nothing
            Dim dataSet As DataSet = Nothing

            ''get only selected appoint detail
            odbcDataAdapter = New OdbcDataAdapter()
            ' apointmentID is an Integer, so only digits reach the SQL text. This table is
            ' filtered to the one appointment; the client tables below use clientId the same way.
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblAppointmentDiary Where ID=" & apointmentID, odbcConnection)
            dataSet = New DataSet()
            ' The name passed to Fill becomes the DataTable name, and WriteToXMLWriter uses it as
            ' the element name for each row.
            odbcDataAdapter.Fill(dataSet, "tblAppointmentDiary")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get client information
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblClient WHERE ClientID=" & clientId, odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblClient")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get client's address information
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblClientAddress WHERE ClientID=" & clientId, odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblClientAddress")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get titles
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblTitle", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblTitle")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblClientCategory
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblClientCategory WHERE Discontinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblClientCategory")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblClientProperty
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblClientProperty WHERE Discontinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblClientProperty")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblClientReferral
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblClientReferral WHERE Discontinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblClientReferral")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblClientSource
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblClientSource  WHERE Discontinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblClientSource")
            WriteToXMLWriter(dataSet)
            odbcDataAdapter.Dispose()

            '' Get countries
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblCountry WHERE Discountinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblCountry")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblPropertySpec
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblPropertySpec WHERE Discontinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblPropertySpec")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get company
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblCompany WHERE Discontinued=0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblCompany")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get department
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblDepartment WHERE Discontinued= 0 ", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblDepartment")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyConditionTranslation
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyConditionTranslation", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyConditionTranslation")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblSurveyLanguage
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyLanguage", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyLanguage")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblSurveyMode
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyMode", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyMode")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblSurveyModeTranslation
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyModeTranslation", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyModeTranslation")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblSurveyPackType
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyPackType", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyPackType")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblSurveyPackTypeTranslation
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyPackTypeTranslation", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyPackTypeTranslation")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()

            ' Get tblSurveyPreference
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyPreferences", odbcConnection)
            dataSet = New DataSet()
            ' The element name comes from the Fill argument, not the SQL table, so rows from
            ' tblSurveyPreferences appear as tblSurveyPreference elements.
            odbcDataAdapter.Fill(dataSet, "tblSurveyPreference")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyRoomStandardItem
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyRoomStandardItem", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyRoomStandardItem")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyRoomType
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyRoomType", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyRoomType")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyRoomTypeProperty
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyRoomTypeProperty", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyRoomTypeProperty")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyRoomTypeTranslation
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyRoomTypeTranslation", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyRoomTypeTranslation")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardItem
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardItem WHERE Discontinued  = 0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardItem")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardItemMaterial
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardItemMaterial", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardItemMaterial")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardItemTranslation
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardItemTranslation", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardItemTranslation")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardQuestion
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardQuestion", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardQuestion")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardQuestionSet
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardQuestionSet", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardQuestionSet")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardQuestionType
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardQuestionType", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardQuestionType")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardQuestionTypeAnswer
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardQuestionTypeAnswer", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardQuestionTypeAnswer")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblSurveyStandardRoom
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblSurveyStandardRoom", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblSurveyStandardRoom")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            'Get Materials
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblMaterial WHERE Discontinued  = 0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblMaterial")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get Vehicle
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblVehicleType WHERE Discontinued  = 0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblVehicleType")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get EmployeesTypes 
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblEmployeeType WHERE Discontinue  = 0", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblEmployeeType")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblItemCondition 
            odbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblItemCondition ", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblItemCondition")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblQuoteDefault 
            odbcDataAdapter = New OdbcDataAdapter("SELECT QuoteDefaultID, ISNULL(QuoteDefaultType,0) QuoteDefaultType, ISNULL(Description,'') Description, ISNULL(PreQuoteNotes,'') PreQuoteNotes, ISNULL(PostQuoteNotes,'') PostQuoteNotes, ISNULL(PreAcceptanceNotes,'') PreAcceptanceNotes, ISNULL(PostAcceptanceNotes,'') PostAcceptanceNotes, ISNULL(ACCOUNT_REF,'') ACCOUNT_REF, ISNULL(DocumentName,'') DocumentName, ISNULL(InvoicePaymentID,0) InvoicePaymentID, ISNULL(QuoteReportLayout,'') QuoteReportLayout, ISNULL(AcceptanceReportLayout,'') AcceptanceReportLayout, ISNULL(EmailAdditionalAttachment1,'') EmailAdditionalAttachment1, ISNULL(EmailAdditionalAttachment2,'') EmailAdditionalAttachment2, ISNULL(EmailAttachment3,'') EmailAttachment3,ISNULL(DefaultTaxCode,'') DefaultTaxCode, ISNULL(DefaultTaxCode,'') DefaultTaxCode, ISNULL(EmailSurveyReportID,'') EmailSurveyReportID FROM tblQuoteDefault", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblQuoteDefault")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblQuoteLineDefault 
            odbcDataAdapter = New OdbcDataAdapter("SELECT QuoteLineDefaultID, ISNULL(QuoteDefaultID,0) QuoteDefaultID, ISNULL(ServiceID,0) ServiceID, ISNULL(Description,'') Description, ISNULL(Charge,0) Charge, ISNULL(TAX_CODE,'') TAX_CODE, ISNULL(TAX_RATE,0) TAX_RATE, ISNULL(InsuranceRate,0) InsuranceRate, ISNULL(Show,0) Show, ISNULL(Include,0) Include, ISNULL(Accepted,0) Accepted, ISNULL(QuoteSectionID,0) QuoteSectionID, ISNULL(Insurance,0) Insurance, ISNULL(ACCOUNT_REF,'') ACCOUNT_REF FROM tblQuoteLineDefault", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblQuoteLineDefault")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblService 
            odbcDataAdapter = New OdbcDataAdapter("SELECT ServiceID, ISNULL(Description,'') Description, ISNULL(Charge,0) Charge, ISNULL(TAX_CODE,'') TAX_CODE,  ISNULL(Show,0) Show, ISNULL(Include,'') Include, ISNULL(NominalCode,'') NominalCode, ISNULL(Insurance,0) Insurance, ISNULL(InsuranceRate,0) InsuranceRate, ISNULL(QuoteSectionID,0) QuoteSectionID, ISNULL(HideCharge,0) HideCharge, ISNULL(ShowOnQuote,0) ShowOnQuote, ISNULL(ShowOnJob,0) ShowOnJob, ISNULL(ShowOnInvoice,'') ShowOnInvoice, ISNULL(ShowOnStorage,0) ShowOnStorage, ISNULL(ShowOnCrate,0) ShowOnCrate, ISNULL(ShowOnPurchase,'') ShowOnPurchase FROM tblService", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblService")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ' Get tblTAX_CODE
            odbcDataAdapter = New OdbcDataAdapter("SELECT TaxCodeID, ISNULL(TAX_CODE,'') TAX_CODE, ISNULL(TAX_RATE,0) TAX_RATE FROM TAX_CODE ", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "TAX_CODE")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ''  Get tblNominalCode 
            odbcDataAdapter = New OdbcDataAdapter("SELECT NominalCodeID, ISNULL(ACCOUNT_REF,'') ACCOUNT_REF, ISNULL(NAME,0) NAME, ISNULL(UseNominal,0) UseNominal, ISNULL(NominalTypeID,0) NominalTypeID, ISNULL(CostCode,'') CostCode, ISNULL(DepartmentCode,'') DepartmentCode FROM tblNominalCode ", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblNominalCode")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get VehicleCost
            odbcDataAdapter = New OdbcDataAdapter("SELECT tblVehicleType.VehicleTypeID, tblVehicleType.Description, COALESCE(Avg(([Deprecation] + [Maintainance] + [Insurance] + [RoadTax]) / NULLIF([DaysUsed], 0)), 0) AS CostPerDay, COALESCE( Avg([FuelCostPGallon]/NULLIF([AverageMPG],0)),0)  AS FuelCostPMile ,  COALESCE( Avg([FuelCostPLitre]/NULLIF([AverageKPL],0)),0) AS FuelCostPKM FROM (tblVehicleFuel RIGHT JOIN tblVehicle ON tblVehicleFuel.FuelID = tblVehicle.FuelID) INNER JOIN tblVehicleType ON tblVehicle.VehicleTypeID = tblVehicleType.VehicleTypeID GROUP BY tblVehicleType.VehicleTypeID, tblVehicleType.Description ORDER BY tblVehicleType.Description", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblVehicleTypeCost")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()

            '' Get Employee Cost
            odbcDataAdapter = New OdbcDataAdapter("SELECT tblEmployeeType.EmployeeTypeID, tblEmployeeType.Description, Avg(tblEmployee.NormalRate) AS AvgOfNormalRate, Avg(tblEmployee.OT1Rate) AS AvgOfOT1Rate, Avg(tblEmployee.OT2Rate) AS AvgOfOT2Rate, Avg(tblEmployee.Overnight) AS AvgOfOvernight FROM tblEmployeeType INNER JOIN tblEmployee ON tblEmployeeType.EmployeeTypeID = tblEmployee.EmployeeTypeID WHERE(((tblEmployeeType.Discontinue) = 0) And ((tblEmployee.Discontinued) = 0))  GROUP BY tblEmployeeType.EmployeeTypeID, tblEmployeeType.Description ORDER BY tblEmployeeType.Description", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblEmployeeTypeCost")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            '' Get tblQuoteSection
            odbcDataAdapter = New OdbcDataAdapter("SELECT ID, QuoteSectionID, QuoteSectionShortDesc, QuoteSectionLongDesc,ISNULL(IncludedHeader,'') IncludedHeader, ISNULL(AdditionalHeader,'') AdditionalHeader FROM tblQuoteSection", odbcConnection)
            dataSet = New DataSet()
            odbcDataAdapter.Fill(dataSet, "tblQuoteSection")
            WriteToXMLWriter(dataSet)
            dataSet.Dispose()
            odbcDataAdapter.Dispose()

            ''   Write end element
            xmlWriter.WriteEndElement()
            ''   xml flush the stream
            xmlWriter.Flush()
            ''   Write the end of the xml document
            xmlWriter.WriteEndDocument()

            '' set the adapter object to nothing after use
            odbcDataAdapter = Nothing

            ''   Zip the imported data file
            Dim zipFileStream As Byte() = CreateZipFile(apointmentID)

            ''   Close the connection
            odbcConnection.Close()
            ' The root element was closed and the writer flushed before CreateZipFile read the
            ' file, so the archive holds the complete XML even though the writer is closed only in
            ' Finally. The connection is closed here, and later adapter fills reopen it
            ' themselves.
            Return zipFileStream
        Catch ex As Exception
            log.Error("Error occured while creating xml file ", ex)
            EventLog.WriteEntry("Error occured while creating xml file : " + ex.Message)
            ' Nothing goes back to InsertAppointments or UpdateOrDeleteAppointments, which log it
            ' and still call the web service.
            Return Nothing
        Finally
            ' The writer is closed and the field cleared on every path, so the next CreateXML call
            ' opens a fresh writer on a fresh file.
            If xmlWriter IsNot Nothing Then
                xmlWriter.Close()
            End If
            xmlWriter = Nothing
        End Try
    End Function

    ''' <summary>
    '''  Method to Create the Main xml Entities from Database
    ''' </summary>
    ''' <param name="dataSet"></param>
    ''' <remarks></remarks>
    Private Sub WriteToXMLWriter(ByVal dataSet As DataSet)
        Try
            ' A Nothing data set writes nothing and is not an error.
            If dataSet Is Nothing Then
                Return
            End If

            ' Rows.Count is used directly as the condition, so zero is False. An empty table
            ' writes no element at all, not even an empty one.
            If dataSet.Tables(0).Rows.Count Then
                For Each dataRow In dataSet.Tables(0).Rows
                    ' One element per row, named after the DataTable, holding one child element
                    ' per column.
                    xmlWriter.WriteStartElement(dataSet.Tables(0).TableName)
                    For Each column In dataSet.Tables(0).Columns
                        ' The rowguid and upsize_ts columns are never written. "And" evaluates
                        ' both comparisons, which is harmless here.
                        If column.ToString() <> "rowguid" And column.ToString() <> "upsize_ts" Then
                            xmlWriter.WriteStartElement(column.ToString())
                            '' Added code for backward compatibility. This code writes proper data in RemovalPackDate, RemovalDate, RemovalDeliveryDate.
                            If column.DataType = System.Type.GetType("System.DateTime") And dataSet.Tables(0).TableName.ToLower() = "tblclient" And _
                                (column.ToString() = "RemovalPackDate" Or column.ToString() = "RemovalDate" Or column.ToString() = "RemovalDeliveryDate") Then
                                ' Only the three removal dates of tblClient get this branch; the
                                ' table name is compared in lower case. They are written
                                ' month-first as MM/dd/yyyy, the same layout
                                ' GetRemovalDatesFromXml reads back when SaveClientData updates
                                ' the client.
                                If Not IsDBNull(dataRow(column)) Then
                                    xmlWriter.WriteString(Convert.ToDateTime(dataRow(column)).ToString("MM/dd/yyyy"))
                                Else
                                    xmlWriter.WriteString(String.Empty)
                                End If
                            Else
                                '' Original code. 
                                xmlWriter.WriteString(Convert.ToString(dataRow(column.ToString())))
                            End If

                            ' Every other value is written as Convert.ToString of the cell; DBNull
                            ' becomes an empty string and closes as an empty element.
                            xmlWriter.WriteEndElement()
                        End If
                    Next
                    xmlWriter.WriteEndElement()
                Next
            End If
        Catch ex As Exception
            log.Error("Error inside WriteToXMLWriter ", ex)
            EventLog.WriteEntry("Inside WriteToXMLWriter, Error occured while writing data to xmlwriter : " + ex.Message)
            ' Rethrowing makes CreateXML fail as a whole and return Nothing rather than zip a
            ' partly written file.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Reads the mover company id from the preferences table
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GetMoverCompanyID()
        ' Reset first, so a failed or empty lookup leaves 0 rather than the value from the
        ' previous data source.
        moverCompanyID = 0
        Try
            If odbcConnection Is Nothing Then
                Return
            End If
            Dim odbcDataAdapter As OdbcDataAdapter = New OdbcDataAdapter("SELECT * FROM tblPreferences where ClientID <> 0", odbcConnection)
            Dim dataSet As New DataSet()
            odbcDataAdapter.Fill(dataSet)
            If dataSet IsNot Nothing AndAlso dataSet.Tables(0).Rows.Count > 0 Then
                For Each row In dataSet.Tables(0).Rows
                    ' With several qualifying rows the last one wins. Rows with ClientID 5 and
                    ' then 9 leave 9, and the Object value converts implicitly to Integer.
                    moverCompanyID = row("ClientID")
                Next
            End If
            log.Info(String.Format("MoverCompanyID : {0} ", moverCompanyID))
            odbcDataAdapter.Dispose()
            dataSet.Dispose()
            odbcDataAdapter = Nothing
            dataSet = Nothing
        Catch ex As Exception
            ' The error is only logged. moverCompanyID stays 0, and the rest of the tick uses that
            ' value.
            log.Error("GetMoverCompanyID - Error : " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Download the data from the MoveManMobilewebservice and update into the database
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DownloadSurvey()
        log.Info("---------------Downloadsurvey Start---------------")
        Dim zip As ZipFile = Nothing
        ' Counts archives that had data; it is incremented for each one and not read anywhere.
        Dim importFileCount As Integer
        Try
            Dim xmlByte As Byte() = Nothing
            log.Info("Getting finished surveys from the server")
            ' If the service returns Nothing, ToList throws and the Catch below ends the download
            ' for this tick.
            Dim importList As List(Of String) = moveManMobileService.GetTabletUploadedFiles(moverCompanyID).ToList()
            log.Info("Done")
            If importList IsNot Nothing AndAlso importList.Count > 0 Then
                ' The folder may have been removed by an earlier CreateXML or DeleteFileFolder
                ' call, so it is recreated before any archive is written.
                If Not Directory.Exists(directoryPath) Then
                    Directory.CreateDirectory(directoryPath)
                End If
                EventLog.WriteEntry("MoveMan Mobile Linker", importList.Count.ToString() + " surveys found.")
                For Each importFileName As String In importList
                    log.Info(String.Format("Import data file name {0}", importFileName))
                    ' Each named file is fetched separately; an empty or Nothing result skips only
                    ' that file.
                    xmlByte = moveManMobileService.GetTabletUploadedFileData(importFileName)
                    If xmlByte IsNot Nothing AndAlso xmlByte.Length > 0 Then
                        '' Delete File if exists
                        Dim filePath As String = directoryPath + "\" + "Auto_TabletUpload.zip"
                        If File.Exists(filePath) Then
                            File.Delete(filePath)
                        End If

                        '' Create file to save the file
                        Dim fileStream As New FileStream(filePath, FileMode.Create, FileAccess.Write)
                        '' Write data into file
                        fileStream.Write(xmlByte, 0, xmlByte.Length)
                        '' Flush and close the file stream
                        fileStream.Flush()
                        fileStream.Close()
                        fileStream.Dispose()
                        fileStream = Nothing

                        '' Unzip the file
                        zip = ZipFile.Read(filePath)
                        '' The file is marked done on the server only when every entry has imported
                        Dim allImported As Boolean = zip.Count > 0
                        ' allImported starts as zip.Count > 0, so an archive with no entries is
                        ' never marked as done on the server.
                        For Each entry As ZipEntry In zip.Entries
                            ' Any same-named file from an earlier archive is removed first,
                            ' because DotNetZip's Extract by default refuses to overwrite an
                            ' existing file.
                            If File.Exists(directoryPath + "\" + entry.FileName) Then
                                File.Delete(directoryPath + "\" + entry.FileName)
                            End If
                            '' Extract file to specified location
                            entry.Extract(directoryPath)
                            ' Each entry is imported on its own, and a survey entry gets its own
                            ' transaction, so one bad entry rolls back only that entry's inserts.
                            Dim result As Boolean = SaveDataToDatabase(entry.FileName)
                            If result Then
                                log.Info(String.Format("Data has imported successfully for {0}", importFileName))
                                EventLog.WriteEntry("Data has imported successfully for " + importFileName, EventLogEntryType.SuccessAudit)
                            Else
                                allImported = False
                                log.Warn("Failed to import the data.")
                                EventLog.WriteEntry("Data has failed to import for " + importFileName, EventLogEntryType.FailureAudit)
                            End If
                        Next
                        If allImported Then
                            '' Now update the app database.
                            Dim strFiles As String() = New String(0) {}
                            ' New String(0) creates a one-element array, which holds just this
                            ' file's name.
                            strFiles(0) = importFileName
                            ' The file is renamed on the server only after every entry imported. A
                            ' file with a failed entry is left unchanged there.
                            moveManMobileService.RenameSurveyDataFile(strFiles)
                        End If

                        '' Dispose the zip. To avoid file being in use error while deleting the folder
                        zip.Dispose()
                        zip = Nothing
                        ' Counted only for archives that had data; files with no data do not
                        ' count.
                        importFileCount += 1
                    Else
                        ' A file with no data is skipped without touching the server, so it is
                        ' left as it was there.
                        log.Info(String.Format("Data not found for file : {0}.", importFileName))
                        EventLog.WriteEntry("MoveMan Mobile Linker", "Data not found for File " + importFileName)
                    End If
                Next
                EventLog.WriteEntry("MoveMan Mobile Linker", "Download process completed.")
            Else
                ' Reached when the list is empty as well as when the server has nothing, since
                ' both give a count of zero.
                EventLog.WriteEntry("MoveMan Mobile Linker", "Failed to get survey(s).")
                log.Info("Finished surveys do not exist on the server.")
            End If
        Catch ex As Exception
            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while downloading the surveys. Details : " + ex.Message)
            log.Error("DownloadSurvey - Error", ex)
        Finally
            ' Releases the archive if an exception left the loop before its own Dispose, so the
            ' folder can be deleted in the tick's Finally.
            If zip IsNot Nothing Then
                zip.Dispose()
                zip = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Reads dates in month-first order: split(0) is the month, split(1) the day and split(2) the
    ''' year. This matches the MM/dd/yyyy layout WriteToXMLWriter sends for the client's removal
    ''' dates.
    ''' </summary>
    Private Function GetRemovalDatesFromXml(surveyDate As String) As DateTime
        Dim removalDate As DateTime
        Dim split As String() = Nothing
        ' Splitting on slash, space, colon and dash gives three parts for a date alone and six for
        ' date plus hours, minutes and seconds.
        split = surveyDate.Split(New [Char]() {"/"c, " "c, ":"c, "-"c})

        ' More than three parts is read as a date and time from the first six. A value with four
        ' or five parts throws, as does one with fewer than three.
        If split.Length > 3 Then
            removalDate = New DateTime(split(2), split(0), split(1), split(3), split(4), split(5))
        Else
            ' The string parts convert implicitly to Integer through late binding, so a
            ' non-numeric part throws rather than being skipped.
            removalDate = New DateTime(split(2), split(0), split(1))
        End If
        Return removalDate
    End Function

    ''' <summary>
    ''' Same splitting as GetRemovalDatesFromXml but day-first: split(0) is the day and split(1) the
    ''' month. It is used for survey and quote dates, while removal dates in the client update use
    ''' the month-first reader.
    ''' </summary>
    Private Function GetDateFromXml(surveyDate As String) As DateTime
        Dim parsedDate As DateTime
        Dim split As String() = Nothing
        split = surveyDate.Split(New [Char]() {"/"c, " "c, ":"c, "-"c})

        If split.Length > 3 Then
            parsedDate = New DateTime(split(2), split(1), split(0), split(3), split(4), split(5))
        Else
            parsedDate = New DateTime(split(2), split(1), split(0))
        End If
        Return parsedDate
    End Function

    ''' <summary>
    ''' Parse and save data into database
    ''' </summary>
    ''' <param name="fileName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveDataToDatabase(ByVal fileName As String) As Boolean
        ' Stays empty until the tblSurvey insert returns the new identity. The room, item and
        ' question inserts all use it as their survey key.
        Dim surveyID As String = String.Empty
        Dim insertSQL As String = String.Empty

        log.Info("---------------SaveDataToDatabase Start---------------")
        Try

            Dim doc As XmlDocument = New XmlDocument
            ' With no resolver, external DTDs and entities referenced by the file are not fetched
            ' while it loads.
            doc.XmlResolver = Nothing
            doc.Load(String.Concat(directoryPath, "\", fileName))
            ' The loaded XML is re-parsed into an XDocument for the LINQ queries below. It is
            ' stored in the field because UpdateRoomItem reads it during the room loop.
            xDocument = XDocument.Parse(doc.InnerXml.Trim())

            '' Update client data
            log.Info("Call to SaveClientData")
            ' Runs before the transaction is begun, so the client update is not part of it and
            ' stays even when the rest of this import rolls back. Its Boolean result is not
            ' checked.
            SaveClientData(xDocument)

            '' Import survey data
            Dim tblSurvey As XElement = (From tbl In xDocument.Descendants("tblXMLSurvey")
                                        Select tbl).SingleOrDefault()
            ' SingleOrDefault gives Nothing when the file has no survey element and throws when it
            ' has more than one, which sends control to the rollback.
            If tblSurvey IsNot Nothing Then
                ' SaveClientData usually opens the connection already; this covers the case where
                ' it returned early without opening it.
                If odbcConnection.State = ConnectionState.Closed Then
                    odbcConnection.Open()
                End If
                ' Every insert from here until Commit belongs to this transaction, including the
                ' room items inserted by UpdateRoomItem.
                odbcTransaction = odbcConnection.BeginTransaction()
                EventLog.WriteEntry("MoveMan Mobile Linker", "Inserting survey data")

                Dim odbcCommand As OdbcCommand

                ''   Insert into the tblSurvey
                log.Info("Update survey table")
                ' ODBC binds "?" markers by position, so the "@" names below are only labels.
                ' Parameters must be added in the column order of this list. The trailing SELECT
                ' SCOPE_IDENTITY() makes ExecuteScalar return the new survey's identity.
                insertSQL = "INSERT INTO tblSurvey(Inventory,ClientID,QuoteID,EmployeeID,SurveyMode,SurveyPackType,SurveyDate,ChargeSchedule,SurveyNotes1," _
                    & "SurveyNotes2,ClientSignature,SurveyorSignature,CostCalculatorID,CollectionAccessNotes,CollectionAccessImage,DeliveryAccessNotes,DeliveryAccessImage," _
                    & "Finished,Transfered,DistanceM,DistanceKm) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);SELECT SCOPE_IDENTITY();"
                odbcCommand = New OdbcCommand(insertSQL, odbcConnection)
                ' Bit parameter set to 0 or 1 from the XML text below.
                odbcCommand.Parameters.Add("@inventory", OdbcType.Bit)
                '' If Inventory is empty, then set it as false.
                If tblSurvey.Descendants("Inventory") Is Nothing OrElse String.IsNullOrEmpty(tblSurvey.Descendants("Inventory").Value()) Then
                    ' Descendants never returns Nothing. A missing element is caught by
                    ' IsNullOrEmpty, because the VB Value extension returns Nothing for an empty
                    ' sequence. Missing or empty gives 0.
                    odbcCommand.Parameters.Item("@inventory").Value = 0
                Else
                    If tblSurvey.Descendants("Inventory").Value() = "0" Then
                        ' Only the exact text "0" gives 0 here; any other non-empty text, such as
                        ' "1" or "true", gives 1.
                        odbcCommand.Parameters.Item("@inventory").Value = 0
                    Else
                        odbcCommand.Parameters.Item("@inventory").Value = 1
                    End If
                End If

                odbcCommand.Parameters.Add("@clinetid", OdbcType.Int)
                ' Numeric columns follow one pattern: missing or empty becomes 0, and otherwise
                ' the raw text is passed and converted by the ODBC layer when the command runs.
                odbcCommand.Parameters.Item("@clinetid").Value = If(tblSurvey.Descendants("ClientID") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("ClientID").Value), 0, tblSurvey.Descendants("ClientID").Value))

                odbcCommand.Parameters.Add("@quoteid", OdbcType.Int)
                odbcCommand.Parameters.Item("@quoteid").Value = If(tblSurvey.Descendants("QuoteID") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("QuoteID").Value), 0, tblSurvey.Descendants("QuoteID").Value))

                odbcCommand.Parameters.Add("@employeeid", OdbcType.Int)
                odbcCommand.Parameters.Item("@employeeid").Value = If(tblSurvey.Descendants("EmployeeID") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("EmployeeID").Value), 0, tblSurvey.Descendants("EmployeeID").Value))

                odbcCommand.Parameters.Add("@surveymode", OdbcType.Int)
                odbcCommand.Parameters.Item("@surveymode").Value = If(tblSurvey.Descendants("SurveyMode") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("SurveyMode").Value), 0, tblSurvey.Descendants("SurveyMode").Value))

                odbcCommand.Parameters.Add("@surveypacktype", OdbcType.Int)
                odbcCommand.Parameters.Item("@surveypacktype").Value = If(tblSurvey.Descendants("SurveyPackType") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("SurveyPackType").Value), 0, tblSurvey.Descendants("SurveyPackType").Value))

                odbcCommand.Parameters.Add("@surveydate", OdbcType.DateTime)
                ' A missing or empty date becomes DateTime.MinValue. Otherwise the text is read
                ' day-first by GetDateFromXml.
                odbcCommand.Parameters.Item("@surveydate").Value = If(tblSurvey.Descendants("SurveyDate") Is Nothing, DateTime.MinValue, If(String.IsNullOrEmpty(tblSurvey.Descendants("SurveyDate").Value), DateTime.MinValue, GetDateFromXml(tblSurvey.Descendants("SurveyDate").Value)))

                odbcCommand.Parameters.Add("@chargeschedule", OdbcType.NText)
                ' Text columns follow the same pattern with an empty string in place of 0, so the
                ' column receives '' rather than NULL.
                odbcCommand.Parameters.Item("@chargeschedule").Value = If(tblSurvey.Descendants("ChargeSchedule") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblSurvey.Descendants("ChargeSchedule").Value), String.Empty, tblSurvey.Descendants("ChargeSchedule").Value))

                odbcCommand.Parameters.Add("@surveynotes1", OdbcType.NText)
                odbcCommand.Parameters.Item("@surveynotes1").Value = If(tblSurvey.Descendants("SurveyNotes1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblSurvey.Descendants("SurveyNotes1").Value), String.Empty, tblSurvey.Descendants("SurveyNotes1").Value))

                odbcCommand.Parameters.Add("@surveynotes2", OdbcType.NText)
                odbcCommand.Parameters.Item("@surveynotes2").Value = If(tblSurvey.Descendants("SurveyNotes2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblSurvey.Descendants("SurveyNotes2").Value), String.Empty, tblSurvey.Descendants("SurveyNotes2").Value))

                odbcCommand.Parameters.Add("@clientsignature", OdbcType.VarBinary)
                ' Signatures travel as base64 text and are stored as bytes. Missing or empty gives
                ' DBNull, and text that is not valid base64 throws FormatException, which rolls
                ' the import back.
                odbcCommand.Parameters.Item("@clientsignature").Value = If(tblSurvey.Descendants("ClientSignature") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("ClientSignature").Value), Convert.FromBase64String(tblSurvey.Descendants("ClientSignature").Value), DBNull.Value), DBNull.Value)

                odbcCommand.Parameters.Add("@surveyorsignature", OdbcType.VarBinary)
                odbcCommand.Parameters.Item("@surveyorsignature").Value = If(tblSurvey.Descendants("SurveyorSignature") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("SurveyorSignature").Value), Convert.FromBase64String(tblSurvey.Descendants("SurveyorSignature").Value), DBNull.Value), DBNull.Value)

                odbcCommand.Parameters.Add("@costcalculatorid", OdbcType.Int)
                odbcCommand.Parameters.Item("@costcalculatorid").Value = If(tblSurvey.Descendants("CostCalculatorID") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("CostCalculatorID").Value), 0, tblSurvey.Descendants("CostCalculatorID").Value))

                odbcCommand.Parameters.Add("@collectionaccessnotes", OdbcType.VarBinary)
                ' These notes are stored as binary too, decoded from base64 the same way as the
                ' signatures.
                odbcCommand.Parameters.Item("@collectionaccessnotes").Value = If(tblSurvey.Descendants("CollectionAccessNotes") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("CollectionAccessNotes").Value), Convert.FromBase64String(tblSurvey.Descendants("CollectionAccessNotes").Value), DBNull.Value), DBNull.Value)

                odbcCommand.Parameters.Add("@collectionaccessimage", OdbcType.VarBinary)
                ' When IsSynced is present and true, the image is decoded; when it is present and
                ' false, the column gets DBNull. When IsSynced is absent or empty, the image is
                ' decoded. CBool accepts "True"/"False" in any case and numeric text such as "1".
                If tblSurvey.Descendants("IsSynced") IsNot Nothing Then
                    If Not String.IsNullOrEmpty(tblSurvey.Descendants("IsSynced").Value) Then
                        If CBool(tblSurvey.Descendants("IsSynced").Value) Then
                            odbcCommand.Parameters.Item("@collectionaccessimage").Value = If(tblSurvey.Descendants("CollectionAccessImage") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("CollectionAccessImage").Value), Convert.FromBase64String(tblSurvey.Descendants("CollectionAccessImage").Value), DBNull.Value), DBNull.Value)
                        Else
                            odbcCommand.Parameters.Item("@collectionaccessimage").Value = DBNull.Value
                        End If
                    Else
                        odbcCommand.Parameters.Item("@collectionaccessimage").Value = If(tblSurvey.Descendants("CollectionAccessImage") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("CollectionAccessImage").Value), Convert.FromBase64String(tblSurvey.Descendants("CollectionAccessImage").Value), DBNull.Value), DBNull.Value)
                    End If
                Else
                    odbcCommand.Parameters.Item("@collectionaccessimage").Value = If(tblSurvey.Descendants("CollectionAccessImage") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("CollectionAccessImage").Value), Convert.FromBase64String(tblSurvey.Descendants("CollectionAccessImage").Value), DBNull.Value), DBNull.Value)
                End If

                odbcCommand.Parameters.Add("@deliveryaccessnotes", OdbcType.VarBinary)
                ' Delivery notes are decoded from base64 like the collection notes.
                odbcCommand.Parameters.Item("@deliveryaccessnotes").Value = If(tblSurvey.Descendants("DeliveryAccessNotes") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("DeliveryAccessNotes").Value), Convert.FromBase64String(tblSurvey.Descendants("DeliveryAccessNotes").Value), DBNull.Value), DBNull.Value)

                odbcCommand.Parameters.Add("@deliveryaccessimage", OdbcType.VarBinary)
                ' Same IsSynced rule as the collection image, applied to the delivery image.
                If tblSurvey.Descendants("IsSynced") IsNot Nothing Then
                    If Not String.IsNullOrEmpty(tblSurvey.Descendants("IsSynced").Value) Then
                        If CBool(tblSurvey.Descendants("IsSynced").Value) Then
                            odbcCommand.Parameters.Item("@deliveryaccessimage").Value = If(tblSurvey.Descendants("DeliveryAccessImage") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("DeliveryAccessImage").Value), Convert.FromBase64String(tblSurvey.Descendants("DeliveryAccessImage").Value), DBNull.Value), DBNull.Value)
                        Else
                            odbcCommand.Parameters.Item("@deliveryaccessimage").Value = DBNull.Value
                        End If
                    Else
                        odbcCommand.Parameters.Item("@deliveryaccessimage").Value = If(tblSurvey.Descendants("DeliveryAccessImage") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("DeliveryAccessImage").Value), Convert.FromBase64String(tblSurvey.Descendants("DeliveryAccessImage").Value), DBNull.Value), DBNull.Value)
                    End If
                Else
                    odbcCommand.Parameters.Item("@deliveryaccessimage").Value = If(tblSurvey.Descendants("DeliveryAccessImage") IsNot Nothing, If(Not String.IsNullOrEmpty(tblSurvey.Descendants("DeliveryAccessImage").Value), Convert.FromBase64String(tblSurvey.Descendants("DeliveryAccessImage").Value), DBNull.Value), DBNull.Value)
                End If

                odbcCommand.Parameters.Add("@finished", OdbcType.Bit)
                ' Convert.ToBoolean on a string accepts only "true" or "false", ignoring case and
                ' surrounding spaces. Text such as "1" throws FormatException and rolls back the
                ' whole import.
                odbcCommand.Parameters.Item("@finished").Value = If(tblSurvey.Descendants("Finished") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("Finished").Value), 0, If(Convert.ToBoolean(tblSurvey.Descendants("Finished").Value), 1, 0)))

                odbcCommand.Parameters.Add("@transferred", OdbcType.Bit)
                odbcCommand.Parameters.Item("@transferred").Value = If(tblSurvey.Descendants("Transfered") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("Transfered").Value), 0, If(Convert.ToBoolean(tblSurvey.Descendants("Transfered").Value), 1, 0)))

                odbcCommand.Parameters.Add("@distancem", OdbcType.Int)
                ' Both distances use the numeric pattern; each is sent as given and not derived
                ' from the other.
                odbcCommand.Parameters.Item("@distancem").Value = If(tblSurvey.Descendants("DistanceM") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("DistanceM").Value), 0, tblSurvey.Descendants("DistanceM").Value))

                odbcCommand.Parameters.Add("@distancekm", OdbcType.Int)
                odbcCommand.Parameters.Item("@distancekm").Value = If(tblSurvey.Descendants("DistanceKm") Is Nothing, 0, If(String.IsNullOrEmpty(tblSurvey.Descendants("DistanceKm").Value), 0, tblSurvey.Descendants("DistanceKm").Value))

                ' With a local transaction open, an OdbcCommand on that connection must carry it,
                ' or execution throws. Every insert below sets it for the same reason.
                odbcCommand.Transaction = odbcTransaction
                Try
                    ' ExecuteScalar returns the identity from SCOPE_IDENTITY, for example 118,
                    ' which is kept as the string "118".
                    surveyID = odbcCommand.ExecuteScalar().ToString()
                    log.Info(String.Format("New Survey ID : {0}", surveyID))
                Catch ex As Exception
                    log.Error("Survey table update", ex)
                    ' Rethrowing lets the outer Catch roll back rather than go on with an empty
                    ' surveyID.
                    Throw
                End Try
                EventLog.WriteEntry("MoveMan Mobile Linker", "Survey successfully saved with survey id " + surveyID)
            Else
                log.Info("tblXmlSurvey is not found.")
            End If
            log.Info("End of tblSurvey")

            '' Import survey room data
            log.Info("tblSurveyRoom - Start")
            ' Rooms are found anywhere in the document. Each one is inserted, and its items are
            ' then inserted before the next room.
            Dim tblSurveyRoom As IEnumerable(Of XElement) = From tbl In xDocument.Descendants("tblXMLSurveyRoom") Select tbl
            Dim odbcCommandST As OdbcCommand = Nothing
            For Each roomTable As XElement In tblSurveyRoom
                '' Insert into the tblSurveyRoom
                insertSQL = "INSERT INTO tblSurveyRoom(SurveyID,Description,RoomNotes,RoomImage1,RoomNotes1,RoomImage2,RoomNotes2,RoomImage3,RoomNotes3) " _
                            & "VALUES(?,?,?,?,?,?,?,?,?);SELECT SCOPE_IDENTITY();"
                ' A new command is built for every room, so parameters from the previous room
                ' never carry over.
                odbcCommandST = New OdbcCommand(insertSQL, odbcConnection)
                '' Fixing duplicate parameter error
                odbcCommandST.Parameters.Clear()
                odbcCommandST.Parameters.Add("@surveyid", OdbcType.Int)
                ' The string survey ID is bound to an Int parameter; the ODBC layer converts it
                ' when the command runs.
                odbcCommandST.Parameters.Item("@surveyid").Value = surveyID

                ' Only logs the description; a missing element gives Nothing, which
                ' Convert.ToString turns into an empty string.
                log.Info(String.Format("Room description : {0}", Convert.ToString(roomTable.Descendants("Description").Value)))
                odbcCommandST.Parameters.Add("@description", OdbcType.NVarChar)
                odbcCommandST.Parameters.Item("@description").Value = If(roomTable.Descendants("Description") Is Nothing, String.Empty, If(String.IsNullOrEmpty(roomTable.Descendants("Description").Value), String.Empty, roomTable.Descendants("Description").Value))

                odbcCommandST.Parameters.Add("@roomnotes", OdbcType.NText)
                odbcCommandST.Parameters.Item("@roomnotes").Value = If(roomTable.Descendants("RoomNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(roomTable.Descendants("RoomNotes").Value), String.Empty, roomTable.Descendants("RoomNotes").Value))

                odbcCommandST.Parameters.Add("@roomimage1", OdbcType.VarBinary)
                ' Each of the three room images follows the IsSynced rule used for the survey
                ' images: an explicit false stores DBNull, and anything else decodes the base64
                ' image.
                If roomTable.Descendants("IsSynced") IsNot Nothing Then
                    If Not String.IsNullOrEmpty(roomTable.Descendants("IsSynced").Value) Then
                        If CBool(roomTable.Descendants("IsSynced").Value) Then
                            odbcCommandST.Parameters.Item("@roomimage1").Value = If(roomTable.Descendants("RoomImage1") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage1").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage1").Value), DBNull.Value), DBNull.Value)
                        Else
                            odbcCommandST.Parameters.Item("@roomimage1").Value = DBNull.Value
                        End If
                    Else
                        odbcCommandST.Parameters.Item("@roomimage1").Value = If(roomTable.Descendants("RoomImage1") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage1").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage1").Value), DBNull.Value), DBNull.Value)
                    End If
                Else
                    odbcCommandST.Parameters.Item("@roomimage1").Value = If(roomTable.Descendants("RoomImage1") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage1").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage1").Value), DBNull.Value), DBNull.Value)
                End If

                odbcCommandST.Parameters.Add("@roomnotes1", OdbcType.VarBinary)
                ' The per-image notes are base64 text stored as bytes, with DBNull when missing or
                ' empty.
                odbcCommandST.Parameters.Item("@roomnotes1").Value = If(roomTable.Descendants("RoomNotes1") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomNotes1").Value), Convert.FromBase64String(roomTable.Descendants("RoomNotes1").Value), DBNull.Value), DBNull.Value)

                odbcCommandST.Parameters.Add("@roomimage2", OdbcType.VarBinary)
                If roomTable.Descendants("IsSynced") IsNot Nothing Then
                    If Not String.IsNullOrEmpty(roomTable.Descendants("IsSynced").Value) Then
                        If CBool(roomTable.Descendants("IsSynced").Value) Then
                            odbcCommandST.Parameters.Item("@roomimage2").Value = If(roomTable.Descendants("RoomImage2") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage2").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage2").Value), DBNull.Value), DBNull.Value)
                        Else
                            odbcCommandST.Parameters.Item("@roomimage2").Value = DBNull.Value
                        End If
                    Else
                        odbcCommandST.Parameters.Item("@roomimage2").Value = If(roomTable.Descendants("RoomImage2") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage2").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage2").Value), DBNull.Value), DBNull.Value)
                    End If
                Else
                    odbcCommandST.Parameters.Item("@roomimage2").Value = If(roomTable.Descendants("RoomImage2") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage2").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage2").Value), DBNull.Value), DBNull.Value)
                End If

                odbcCommandST.Parameters.Add("@roomnotes2", OdbcType.VarBinary)
                odbcCommandST.Parameters.Item("@roomnotes2").Value = If(roomTable.Descendants("RoomNotes2") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomNotes2").Value), Convert.FromBase64String(roomTable.Descendants("RoomNotes2").Value), DBNull.Value), DBNull.Value)

                odbcCommandST.Parameters.Add("@roomimage3", OdbcType.VarBinary)
                If roomTable.Descendants("IsSynced") IsNot Nothing Then
                    If Not String.IsNullOrEmpty(roomTable.Descendants("IsSynced").Value) Then
                        If CBool(roomTable.Descendants("IsSynced").Value) Then
                            odbcCommandST.Parameters.Item("@roomimage3").Value = If(roomTable.Descendants("RoomImage3") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage3").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage3").Value), DBNull.Value), DBNull.Value)
                        Else
                            odbcCommandST.Parameters.Item("@roomimage3").Value = DBNull.Value
                        End If
                    Else
                        odbcCommandST.Parameters.Item("@roomimage3").Value = If(roomTable.Descendants("RoomImage3") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage3").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage3").Value), DBNull.Value), DBNull.Value)
                    End If
                Else
                    odbcCommandST.Parameters.Item("@roomimage3").Value = If(roomTable.Descendants("RoomImage3") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomImage3").Value), Convert.FromBase64String(roomTable.Descendants("RoomImage3").Value), DBNull.Value), DBNull.Value)
                End If

                odbcCommandST.Parameters.Add("@roomnotes3", OdbcType.VarBinary)
                odbcCommandST.Parameters.Item("@roomnotes3").Value = If(roomTable.Descendants("RoomNotes3") IsNot Nothing, If(Not String.IsNullOrEmpty(roomTable.Descendants("RoomNotes3").Value), Convert.FromBase64String(roomTable.Descendants("RoomNotes3").Value), DBNull.Value), DBNull.Value)

                odbcCommandST.Transaction = odbcTransaction
                ' The new room's identity comes back from the trailing SCOPE_IDENTITY select.
                Dim surveyRoomID As String = odbcCommandST.ExecuteScalar().ToString()
                log.Info(String.Format("Survey room update done. New Room ID : {0}", surveyRoomID))

                ' Two room IDs go to UpdateRoomItem. The ID from the XML matches items to this
                ' room, and the new database ID is written into each item row.
                EventLog.WriteEntry("MoveMan Mobile Linker", "Survey room successfully added with room id " + surveyRoomID)
                '' Import survey room item data
                UpdateRoomItem(surveyID, surveyRoomID, roomTable.Descendants("SurveyRoomID").Value())

            Next
            '' Import survey question data
            log.Info("Importing survey question...")
            ' Unlike rooms, questions are taken only from direct children of Root.
            Dim tblQuestion As IEnumerable(Of XElement) = From tbl In xDocument.Element("Root").Elements("tblSurveyQuestion") Select tbl
            If tblQuestion IsNot Nothing AndAlso tblQuestion.Count() > 0 Then
                log.Info("Found survey questions...")
                For Each questionTable As XElement In tblQuestion
                    Dim SurveyQuestionAnswer As String = String.Empty
                    ' A non-empty SurveyQuestionAnswerDetails is used first. Otherwise a non-empty
                    ' SurveyQuestionAnswer is used, and failing both the answer is an empty
                    ' string.
                    If questionTable.Element("SurveyQuestionAnswerDetails") Is Nothing Then
                        If questionTable.Element("SurveyQuestionAnswer") IsNot Nothing AndAlso Not String.IsNullOrEmpty(questionTable.Element("SurveyQuestionAnswer").Value) Then
                            SurveyQuestionAnswer = questionTable.Element("SurveyQuestionAnswer").Value
                        End If
                    ElseIf String.IsNullOrEmpty(questionTable.Element("SurveyQuestionAnswerDetails").Value) Then
                        If questionTable.Element("SurveyQuestionAnswer") IsNot Nothing AndAlso Not String.IsNullOrEmpty(questionTable.Element("SurveyQuestionAnswer").Value) Then
                            SurveyQuestionAnswer = questionTable.Element("SurveyQuestionAnswer").Value
                        End If
                    Else
                        ' Details win even when a plain answer is also present.
                        SurveyQuestionAnswer = questionTable.Element("SurveyQuestionAnswerDetails").Value
                    End If

                    Dim odbcCommand As OdbcCommand = New OdbcCommand
                    Dim sql As String = "INSERT INTO tblSurveyQuestion(SurveyID,SurveyStandardQuestionID,SurveyStandardQuestion,SurveyQuestionAnswer) VALUES (?,?,?,?)"
                    odbcCommand.CommandText = sql
                    odbcCommand.Connection = odbcConnection
                    ' AddWithValue infers the ODBC type from the .NET value, so surveyID is sent
                    ' as text and converted by the database.
                    odbcCommand.Parameters.AddWithValue("@SurveyID", surveyID)
                    ' Uses the same missing-or-empty-to-0 pattern as the survey columns.
                    odbcCommand.Parameters.AddWithValue("@SurveyStandardQuestionID", If(questionTable.Element("SurveyStandardQuestionID") Is Nothing, 0, If(String.IsNullOrEmpty(questionTable.Element("SurveyStandardQuestionID").Value), 0, questionTable.Element("SurveyStandardQuestionID").Value)))
                    ' SurveyStandardQuestion has no missing-element check. A question without it
                    ' throws NullReferenceException and the import rolls back.
                    odbcCommand.Parameters.AddWithValue("@SurveyStandardQuestion", questionTable.Element("SurveyStandardQuestion").Value())
                    odbcCommand.Parameters.AddWithValue("@SurveyQuestionAnswer", SurveyQuestionAnswer)

                    odbcCommand.Transaction = odbcTransaction
                    odbcCommand.ExecuteNonQuery()
                    log.Info("Imported survey questions..." + Convert.ToString(questionTable.Element("SurveyStandardQuestionID").Value()))
                Next
            End If

            log.Info("Done importing survey question...")
            '' Import quote data
            Dim tblQuote As XElement = (From tbl In xDocument.Root.Elements("tblQuote") Select tbl).SingleOrDefault()
            If tblQuote IsNot Nothing Then
                '' Insert into tblQuote
                insertSQL = "INSERT INTO tblQuote(QuoteTypeID,QuoteRefID,QuoteDefaultID,ClientID,QuoteDate,ACCOUNT_REF, " _
                            & "EmployeeID,CreatedEmployeeID,CreatedDate,InvoicePaymentID,RemovalPackDate, " _
                            & "RemovalDate,RemovalDeliveryDate,GrossVolumeFt,GrossVolumeM,CompanyName,Title,Firstname, " _
                            & "Surname, Position, Address1,Address2,Address3,Address4,Postcode,CountryID,Zone,Telephone,Mobile,Fax, " _
                            & "Email,DirectionNotes,BuildingType,Access,Parking,PortCode,DCompanyName,DTitle, " _
                            & "DFirstname,DSurname,DPosition, DAddress1,DAddress2,DAddress3,DAddress4,DPostcode,DTelephone,DMobile,DFax,DEmail,DCountryID,DZone, " _
                            & "DDirectionNotes,DBuildingType,DAccess,DParking,DPortCode,DefaultTaxCode) " _
                            & "VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?); " _
                            & "SELECT SCOPE_IDENTITY();"

                ' Each AddWithValue below must follow the column order of the INSERT, since ODBC
                ' binds by position.
                Dim odbcCommand As OdbcCommand = New OdbcCommand(insertSQL, odbcConnection)
                odbcCommand.Parameters.Clear()
                ' Quotes imported here always get type 0.
                odbcCommand.Parameters.AddWithValue("@QuoteTypeID", 0)
                ' The reference is the client ID followed by a backslash and 1, so client 42 gives
                ' "42\1". Without a ClientID it is 0.
                odbcCommand.Parameters.AddWithValue("@QuoteRefID", If(tblQuote.Element("ClientID") Is Nothing, 0, If(String.IsNullOrEmpty(tblQuote.Element("ClientID").Value), 0, Convert.ToString(tblQuote.Element("ClientID").Value) + "\1")))
                '' Parameter validation. 
                '' If value is not sent from app to create a new quote then set default value as 0
                odbcCommand.Parameters.AddWithValue("@QuoteDefaultID", If(tblQuote.Element("QuoteDefaultID") Is Nothing, 0, If(String.IsNullOrEmpty(tblQuote.Element("QuoteDefaultID").Value), 0, tblQuote.Element("QuoteDefaultID").Value)))
                odbcCommand.Parameters.AddWithValue("@ClientID", If(tblQuote.Element("ClientID") Is Nothing, 0, If(String.IsNullOrEmpty(tblQuote.Element("ClientID").Value), 0, tblQuote.Element("ClientID").Value)))
                ' Quote dates are read day-first by GetDateFromXml, and a missing or empty date
                ' stores NULL.
                odbcCommand.Parameters.AddWithValue("@QuoteDate", If(tblQuote.Element("QuoteDate") Is Nothing, DBNull.Value, If(String.IsNullOrEmpty(tblQuote.Element("QuoteDate").Value), DBNull.Value, GetDateFromXml(tblQuote.Element("QuoteDate").Value()))))
                odbcCommand.Parameters.AddWithValue("@ACCOUNT_REF", If(tblQuote.Element("AccountRef") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblQuote.Element("AccountRef").Value), String.Empty, tblQuote.Element("AccountRef").Value)))
                odbcCommand.Parameters.AddWithValue("@EmployeeID", If(tblQuote.Element("EmployeeID") Is Nothing, 0, If(String.IsNullOrEmpty(tblQuote.Element("EmployeeID").Value), 0, tblQuote.Element("EmployeeID").Value)))
                odbcCommand.Parameters.AddWithValue("@CreatedEmployeeID", If(tblQuote.Element("CreatedEmployeeID") Is Nothing, 0, If(String.IsNullOrEmpty(tblQuote.Element("CreatedEmployeeID").Value), 0, tblQuote.Element("CreatedEmployeeID").Value)))
                odbcCommand.Parameters.AddWithValue("@CreatedDate", If(tblQuote.Element("CreatedDate") Is Nothing, DBNull.Value, If(String.IsNullOrEmpty(tblQuote.Element("CreatedDate").Value), DBNull.Value, GetDateFromXml(tblQuote.Element("CreatedDate").Value()))))
                odbcCommand.Parameters.AddWithValue("@InvoicePaymentID", If(tblQuote.Element("InvoicePaymentID") Is Nothing, 0, If(String.IsNullOrEmpty(tblQuote.Element("InvoicePaymentID").Value), 0, tblQuote.Element("InvoicePaymentID").Value)))
                odbcCommand.Parameters.AddWithValue("@RemovalPackDate", If(tblQuote.Element("RemovalPackDate") Is Nothing, DBNull.Value, If(String.IsNullOrEmpty(tblQuote.Element("RemovalPackDate").Value), DBNull.Value, GetDateFromXml(tblQuote.Element("RemovalPackDate").Value()))))
                ' The RemovalDate column is filled from the RemovalCollectionDate element; the XML
                ' and database names differ here.
                odbcCommand.Parameters.AddWithValue("@RemovalDate", If(tblQuote.Element("RemovalCollectionDate") Is Nothing, DBNull.Value, If(String.IsNullOrEmpty(tblQuote.Element("RemovalCollectionDate").Value), DBNull.Value, GetDateFromXml(tblQuote.Element("RemovalCollectionDate").Value()))))
                odbcCommand.Parameters.AddWithValue("@RemovalDeliveryDate", If(tblQuote.Element("RemovalDeliveryDate") Is Nothing, DBNull.Value, If(String.IsNullOrEmpty(tblQuote.Element("RemovalDeliveryDate").Value), DBNull.Value, GetDateFromXml(tblQuote.Element("RemovalDeliveryDate").Value()))))
                odbcCommand.Parameters.AddWithValue("@GrossVolumeFt", If(tblQuote.Element("GrossVolumeFt") Is Nothing, 0.00, If(String.IsNullOrEmpty(tblQuote.Element("GrossVolumeFt").Value), 0.00, Convert.ToDouble(tblQuote.Element("GrossVolumeFt").Value()))))
                odbcCommand.Parameters.AddWithValue("@GrossVolumeM", If(tblQuote.Element("GrossVolumeM") Is Nothing, 0.00, If(String.IsNullOrEmpty(tblQuote.Element("GrossVolumeM").Value), 0.00, Convert.ToDouble(tblQuote.Element("GrossVolumeM").Value()))))

                'The quote Categories, Contact details and Delivery details

                Dim tblClient As XElement = (From tbl In xDocument.Elements("Root").Elements("tblClient") Select tbl).SingleOrDefault()

                ' Contact and delivery details come from the file's tblClient element, not from
                ' the quote element. A file with a quote but no client element throws here and
                ' rolls back.
                odbcCommand.Parameters.AddWithValue("@CompanyName", If(tblClient.Element("CompanyName") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("CompanyName").Value), String.Empty, tblClient.Element("CompanyName").Value)))
                odbcCommand.Parameters.AddWithValue("@Title", If(tblClient.Element("Title") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Title").Value), String.Empty, tblClient.Element("Title").Value)))
                odbcCommand.Parameters.AddWithValue("@Firstname", If(tblClient.Element("Firstname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Firstname").Value), String.Empty, tblClient.Element("Firstname").Value)))
                odbcCommand.Parameters.AddWithValue("@Surname", If(tblClient.Element("Surname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Surname").Value), String.Empty, tblClient.Element("Surname").Value)))
                odbcCommand.Parameters.AddWithValue("@Position", If(tblClient.Element("Position") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Position").Value), String.Empty, tblClient.Element("Position").Value)))
                odbcCommand.Parameters.AddWithValue("@Address1", If(tblClient.Element("Address1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address1").Value), String.Empty, tblClient.Element("Address1").Value)))
                odbcCommand.Parameters.AddWithValue("@Address2", If(tblClient.Element("Address2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address2").Value), String.Empty, tblClient.Element("Address2").Value)))
                odbcCommand.Parameters.AddWithValue("@Address3", If(tblClient.Element("Address3") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address3").Value), String.Empty, tblClient.Element("Address3").Value)))
                odbcCommand.Parameters.AddWithValue("@Address4", If(tblClient.Element("Address4") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address4").Value), String.Empty, tblClient.Element("Address4").Value)))
                odbcCommand.Parameters.AddWithValue("@Postcode", If(tblClient.Element("Postcode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Postcode").Value), String.Empty, tblClient.Element("Postcode").Value)))
                odbcCommand.Parameters.AddWithValue("@CountryID", If(tblClient.Element("CountryID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("CountryID").Value), 0, tblClient.Element("CountryID").Value)))
                odbcCommand.Parameters.AddWithValue("@Zone", If(tblClient.Element("Zone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Zone").Value), String.Empty, tblClient.Element("Zone").Value)))
                odbcCommand.Parameters.AddWithValue("@Telephone", If(tblClient.Element("Telephone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Telephone").Value), String.Empty, tblClient.Element("Telephone").Value)))
                odbcCommand.Parameters.AddWithValue("@Mobile", If(tblClient.Element("Mobile") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Mobile").Value), String.Empty, tblClient.Element("Mobile").Value)))
                odbcCommand.Parameters.AddWithValue("@Fax", If(tblClient.Element("Fax") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Fax").Value), String.Empty, tblClient.Element("Fax").Value)))
                odbcCommand.Parameters.AddWithValue("@Email", If(tblClient.Element("Email") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Email").Value), String.Empty, tblClient.Element("Email").Value)))
                odbcCommand.Parameters.AddWithValue("@DirectionNotes", If(tblClient.Element("DirectionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DirectionNotes").Value), String.Empty, tblClient.Element("DirectionNotes").Value)))
                odbcCommand.Parameters.AddWithValue("@BuildingType", If(tblClient.Element("BuildingType") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("BuildingType").Value), String.Empty, tblClient.Element("BuildingType").Value)))
                odbcCommand.Parameters.AddWithValue("@Access", If(tblClient.Element("Access") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Access").Value), String.Empty, tblClient.Element("Access").Value)))
                odbcCommand.Parameters.AddWithValue("@Parking", If(tblClient.Element("Parking") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Parking").Value), String.Empty, tblClient.Element("Parking").Value)))
                ' Port codes are always stored empty for imported quotes.
                odbcCommand.Parameters.AddWithValue("@PortCode", String.Empty)
                odbcCommand.Parameters.AddWithValue("@DCompanyName", If(tblClient.Element("DCompanyName") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DCompanyName").Value), String.Empty, tblClient.Element("DCompanyName").Value)))
                odbcCommand.Parameters.AddWithValue("@DTitle", If(tblClient.Element("DTitle") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DTitle").Value), String.Empty, tblClient.Element("DTitle").Value)))
                odbcCommand.Parameters.AddWithValue("@DFirstname", If(tblClient.Element("DFirstname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DFirstname").Value), String.Empty, tblClient.Element("DFirstname").Value)))
                odbcCommand.Parameters.AddWithValue("@DSurname", If(tblClient.Element("DSurname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DSurname").Value), String.Empty, tblClient.Element("DSurname").Value)))
                odbcCommand.Parameters.AddWithValue("@DPosition", If(tblClient.Element("DPosition") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DPosition").Value), String.Empty, tblClient.Element("DPosition").Value)))
                odbcCommand.Parameters.AddWithValue("@DAddress1", If(tblClient.Element("DAddress1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress1").Value), String.Empty, tblClient.Element("DAddress1").Value)))
                odbcCommand.Parameters.AddWithValue("@DAddress2", If(tblClient.Element("DAddress2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress2").Value), String.Empty, tblClient.Element("DAddress2").Value)))
                odbcCommand.Parameters.AddWithValue("@DAddress3", If(tblClient.Element("DAddress3") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress3").Value), String.Empty, tblClient.Element("DAddress3").Value)))
                odbcCommand.Parameters.AddWithValue("@DAddress4", If(tblClient.Element("DAddress4") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress4").Value), String.Empty, tblClient.Element("DAddress4").Value)))
                odbcCommand.Parameters.AddWithValue("@DPostcode", If(tblClient.Element("DPostcode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DPostcode").Value), String.Empty, tblClient.Element("DPostcode").Value)))
                odbcCommand.Parameters.AddWithValue("@DTelephone", If(tblClient.Element("DTelephone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DTelephone").Value), String.Empty, tblClient.Element("DTelephone").Value)))
                odbcCommand.Parameters.AddWithValue("@DMobile", If(tblClient.Element("DMobile") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DMobile").Value), String.Empty, tblClient.Element("DMobile").Value)))
                odbcCommand.Parameters.AddWithValue("@DFax", If(tblClient.Element("DFax") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DFax").Value), String.Empty, tblClient.Element("DFax").Value)))
                odbcCommand.Parameters.AddWithValue("@DEmail", If(tblClient.Element("DEmail") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DEmail").Value), String.Empty, tblClient.Element("DEmail").Value)))
                odbcCommand.Parameters.AddWithValue("@DCountryID", If(tblClient.Element("DCountryID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("DCountryID").Value), 0, tblClient.Element("DCountryID").Value)))
                odbcCommand.Parameters.AddWithValue("@DZone", If(tblClient.Element("DZone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DZone").Value), String.Empty, tblClient.Element("DZone").Value)))
                odbcCommand.Parameters.AddWithValue("@DDirectionNotes", If(tblClient.Element("DDirectionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DDirectionNotes").Value), String.Empty, tblClient.Element("DDirectionNotes").Value)))
                odbcCommand.Parameters.AddWithValue("@DBuildingType", If(tblClient.Element("DBuildingType") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DBuildingType").Value), String.Empty, tblClient.Element("DBuildingType").Value)))
                odbcCommand.Parameters.AddWithValue("@DAccess", If(tblClient.Element("DAccess") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAccess").Value), String.Empty, tblClient.Element("DAccess").Value)))
                odbcCommand.Parameters.AddWithValue("@DParking", If(tblClient.Element("DParking") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DParking").Value), String.Empty, tblClient.Element("DParking").Value)))
                odbcCommand.Parameters.AddWithValue("@DPortCode", String.Empty)

                ' The tax code is also taken from the client element.
                odbcCommand.Parameters.AddWithValue("@DefaultTaxCode", If(tblClient.Element("DefaultTaxCode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DefaultTaxCode").Value), String.Empty, tblClient.Element("DefaultTaxCode").Value)))

                odbcCommand.Transaction = odbcTransaction
                ' The new quote's identity links every quote line inserted below.
                Dim quoteID As String = odbcCommand.ExecuteScalar().ToString()

                '' Import quote line data
                Dim tblQuoteLine As IEnumerable(Of XElement) = (From tbl In xDocument.Descendants("tblQuoteLine") Select tbl)
                ' Every tblQuoteLine element anywhere in the file is attached to this one quote.
                If tblQuoteLine IsNot Nothing AndAlso tblQuoteLine.Count > 0 Then
                    For Each dataRow As XElement In tblQuoteLine
                        insertSQL = "INSERT INTO tblQuoteLine(QuoteID,ServiceID,Description,Charge,TAX_CODE,TAX_RATE,InsuranceRate,Show, " _
                                    & "Include,QuoteSectionID,Accepted,Insurance,Account_Ref)" _
                                    & "VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?);"
                        ' Each line gets its own command, bound to the same transaction below.
                        odbcCommand = New OdbcCommand(insertSQL, odbcConnection)

                        odbcCommand.Parameters.AddWithValue("@QuoteID", quoteID)
                        odbcCommand.Parameters.AddWithValue("@ServiceID", If(dataRow.Elements("ServiceID") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("ServiceID").Value), 0, dataRow.Elements("ServiceID").Value)))
                        odbcCommand.Parameters.AddWithValue("@Description1", If(dataRow.Elements("Description") Is Nothing, String.Empty, If(String.IsNullOrEmpty(dataRow.Elements("Description").Value), String.Empty, dataRow.Elements("Description").Value)))
                        odbcCommand.Parameters.AddWithValue("@Charge", If(dataRow.Elements("Charge") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("Charge").Value), 0, dataRow.Elements("Charge").Value)))
                        odbcCommand.Parameters.AddWithValue("@TAX_CODE", If(dataRow.Elements("TAX_CODE") Is Nothing, String.Empty, If(String.IsNullOrEmpty(dataRow.Elements("TAX_CODE").Value), String.Empty, dataRow.Elements("TAX_CODE").Value)))
                        odbcCommand.Parameters.AddWithValue("@TAX_RATE", If(dataRow.Elements("TAX_RATE") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("TAX_RATE").Value), 0, dataRow.Elements("TAX_RATE").Value)))
                        odbcCommand.Parameters.AddWithValue("@InsuranceRate", If(dataRow.Elements("InsuranceRate") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("InsuranceRate").Value), 0, dataRow.Elements("InsuranceRate").Value)))
                        ' Flag columns convert the text with Convert.ToBoolean, so only "true" or
                        ' "false" are accepted; other text throws and rolls back the import.
                        odbcCommand.Parameters.AddWithValue("@Show", If(dataRow.Elements("Show") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("Show").Value), 0, If(Convert.ToBoolean(dataRow.Elements("Show").Value), 1, 0))))
                        odbcCommand.Parameters.AddWithValue("@Include", If(dataRow.Elements("Include") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("Include").Value), 0, If(Convert.ToBoolean(dataRow.Elements("Include").Value), 1, 0))))
                        odbcCommand.Parameters.AddWithValue("@QuoteSectionID", If(dataRow.Elements("QuoteSectionID") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("QuoteSectionID").Value), 0, dataRow.Elements("QuoteSectionID").Value)))
                        odbcCommand.Parameters.AddWithValue("@Accepted", If(dataRow.Elements("Accepted") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("Accepted").Value), 0, If(Convert.ToBoolean(dataRow.Elements("Accepted").Value), 1, 0))))
                        odbcCommand.Parameters.AddWithValue("@Insurance", If(dataRow.Elements("Insurance") Is Nothing, 0, If(String.IsNullOrEmpty(dataRow.Elements("Insurance").Value), 0, If(Convert.ToBoolean(dataRow.Elements("Insurance").Value), 1, 0))))
                        odbcCommand.Parameters.AddWithValue("@Account_Ref1", If(dataRow.Elements("ACCOUNT_REF") Is Nothing, String.Empty, If(String.IsNullOrEmpty(dataRow.Elements("ACCOUNT_REF").Value), String.Empty, dataRow.Elements("ACCOUNT_REF").Value)))

                        odbcCommand.Transaction = odbcTransaction
                        Dim i As Integer = odbcCommand.ExecuteNonQuery()
                        ' Clearing the parameters has no effect on the next line, which builds a
                        ' new command anyway.
                        odbcCommand.Parameters.Clear()
                    Next

                End If

            End If

            '  IMPORT DONE
            doc = Nothing
            ' Clearing the field ends UpdateRoomItem's access to this file; a later call would
            ' take its null branch.
            xDocument = Nothing
            ' The commit makes the survey, rooms, items, questions, quote and lines durable
            ' together. DownloadSurvey then treats the entry as imported.
            If odbcTransaction IsNot Nothing Then
                '' Commit the transaction    
                odbcTransaction.Commit()
            End If
            Return True
        Catch ex As Exception
            ' The transaction is rolled back if anything goes wrong
            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while inserting data into the database " + ex.Message)
            log.Error(ex)
            ' Undoes every insert of this import; the client update made earlier by SaveClientData
            ' is not undone.
            odbcTransaction.Rollback()
            ' False marks the entry as failed, so DownloadSurvey does not rename the file on the
            ' server.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns the highest SurveyRoomID as text. An empty table or NULL maximum gives "0", and the
    ''' Integer 0 on the other branch converts to "0" as well.
    ''' </summary>
    Private Function GetLatestRoomID() As String
        Dim odbcDataReader As OdbcDataReader = Nothing
        Try
            Dim odbcCommand As OdbcCommand = New OdbcCommand("select MAX(SurveyRoomID) from tblSurveyRoom")
            odbcCommand.Connection = odbcConnection
            odbcDataReader = odbcCommand.ExecuteReader()
            If odbcDataReader.HasRows Then
                odbcDataReader.Read()
                ' HasRows is true for an aggregate even on an empty table, so the NULL check is
                ' what produces "0" in that case.
                Return If(odbcDataReader.IsDBNull(0), "0", odbcDataReader.Item(0).ToString())
            Else
                Return 0
            End If
        Catch ex As Exception
            log.Error("GetLatestRoomID Error ", ex)
            Throw
        Finally
            ' The reader is closed in Finally, so the connection is free for the next command
            ' after an error.
            odbcDataReader.Close()
            odbcDataReader = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Import the room items into the database with the help of supplied roomid and surveyid
    ''' </summary>
    ''' <param name="surveyID"></param>
    ''' <param name="roomID"></param>
    ''' <param name="xmlRoomID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function UpdateRoomItem(ByVal surveyID As String, ByVal roomID As String, ByVal xmlRoomID As String) As Boolean
        ' Called from the room loop in SaveDataToDatabase while its transaction is open. Its
        ' inserts commit or roll back with that import.
        log.Info("---------------UpdateRoomItem Start---------------")

        ' Depends on SaveDataToDatabase having set the field. Outside that flow it returns False
        ' without touching the database.
        If xDocument IsNot Nothing Then
            ' An item is kept when its SurveyRoomID text equals xmlRoomID and its NumberOf is
            ' non-zero. For room "4", an item with NumberOf "2" is kept; NumberOf "0", empty or
            ' missing is skipped. NumberOf "1.5" makes Convert.ToInt32 throw, and since there is
            ' no Catch here the whole import rolls back.
            Dim tblSurveyItem As IEnumerable(Of XElement) = (From tbl In xDocument.Descendants("tblXMLSurveyItem").Where(Function(item) item.Descendants("SurveyRoomID").Value.Equals(xmlRoomID) AndAlso (If(item.Element("NumberOf") Is Nothing, 0, If(Not String.IsNullOrEmpty(item.Element("NumberOf").Value), Convert.ToInt32(item.Element("NumberOf").Value), 0))) <> 0)
                                                             Select tbl)
            Dim odbcCommand As OdbcCommand = Nothing
            ' The query is deferred, so Count runs it once and the For Each runs it again over the
            ' same document.
            If tblSurveyItem IsNot Nothing AndAlso tblSurveyItem.Count > 0 Then
                '' Insert survey item
                For Each surveyItem As XElement In tblSurveyItem
                    ' The parameters below are added in this column order, since ODBC binds the
                    ' markers by position.
                    odbcCommand = New OdbcCommand("INSERT INTO tblSurveyItem(SurveyStandardItemID,SurveyID,SurveyRoomID,SurveyModeID," _
                                                  & "SurveyPackTypeID,Description,VolumeFt,VolumeM,InsuranceValue," _
                                                  & "WeightKG,WeightLBS,NumberOf,ConditionID,ConditionNotes," _
                                                  & "ItemHeightCM,ItemHeightINS,ItemWidthCM,ItemWidthINS,ItemDepthCM,ItemDepthINS," _
                                                  & "ItemNotes,ItemImage,NotGoing,ItemNumber,ContainerNo,SerialNumber) " _
                                                  & "VALUES(?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)")
                    odbcCommand.Connection = odbcConnection

                    '' Print out the Itemid value being imported
                    log.Info(String.Format("SurveyItemID : {0}", surveyItem.Descendants("SurveyItemID").Value()))
                    odbcCommand.Parameters.Add("@standarditemid", OdbcType.Int)
                    odbcCommand.Parameters.Item("@standarditemid").Value = If(surveyItem.Descendants("SurveyStandardItemID") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("SurveyStandardItemID").Value), 0, surveyItem.Descendants("SurveyStandardItemID").Value))

                    odbcCommand.Parameters.Add("@surveyid", OdbcType.Int)
                    ' The string survey and room IDs are bound to Int parameters and converted
                    ' when the command runs.
                    odbcCommand.Parameters.Item("@surveyid").Value = surveyID

                    odbcCommand.Parameters.Add("@surveyroomid", OdbcType.Int)
                    odbcCommand.Parameters.Item("@surveyroomid").Value = roomID

                    odbcCommand.Parameters.Add("@surveymodeid", OdbcType.Int)
                    odbcCommand.Parameters.Item("@surveymodeid").Value = If(surveyItem.Descendants("SurveyModeID") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("SurveyModeID").Value), 0, surveyItem.Descendants("SurveyModeID").Value))

                    odbcCommand.Parameters.Add("@surveypacktypeid", OdbcType.Int)
                    odbcCommand.Parameters.Item("@surveypacktypeid").Value = If(surveyItem.Descendants("SurveyPackTypeID") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("SurveyPackTypeID").Value), 0, surveyItem.Descendants("SurveyPackTypeID").Value))

                    odbcCommand.Parameters.Add("@description", OdbcType.NVarChar)
                    odbcCommand.Parameters.Item("@description").Value = If(surveyItem.Descendants("Description") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("Description").Value), String.Empty, surveyItem.Descendants("Description").Value))

                    odbcCommand.Parameters.Add("@volumeft", OdbcType.Real)
                    ' Volumes, weights and the count are passed as raw text to Real parameters,
                    ' with 0 when missing or empty.
                    odbcCommand.Parameters.Item("@volumeft").Value = If(surveyItem.Descendants("VolumeFT") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("VolumeFT").Value), 0, surveyItem.Descendants("VolumeFT").Value))

                    odbcCommand.Parameters.Add("@volumem", OdbcType.Real)
                    odbcCommand.Parameters.Item("@volumem").Value = If(surveyItem.Descendants("VolumeM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("VolumeM").Value), 0, surveyItem.Descendants("VolumeM").Value))

                    odbcCommand.Parameters.Add("@insuarancevalue", OdbcType.Real)
                    odbcCommand.Parameters.Item("@insuarancevalue").Value = If(surveyItem.Descendants("InsuranceValue") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("InsuranceValue").Value), 0, surveyItem.Descendants("InsuranceValue").Value))

                    odbcCommand.Parameters.Add("@wieghtkg", OdbcType.Real)
                    odbcCommand.Parameters.Item("@wieghtkg").Value = If(surveyItem.Descendants("WeightKg") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("WeightKg").Value), 0, surveyItem.Descendants("WeightKg").Value))

                    odbcCommand.Parameters.Add("@weightlbs", OdbcType.Real)
                    odbcCommand.Parameters.Item("@weightlbs").Value = If(surveyItem.Descendants("WeightLbs") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("WeightLbs").Value), 0, surveyItem.Descendants("WeightLbs").Value))

                    odbcCommand.Parameters.Add("@numberof", OdbcType.Real)
                    odbcCommand.Parameters.Item("@numberof").Value = If(surveyItem.Descendants("NumberOf") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("NumberOf").Value), 0, surveyItem.Descendants("NumberOf").Value))

                    odbcCommand.Parameters.Add("@condition", OdbcType.Int)
                    odbcCommand.Parameters.Item("@condition").Value = If(surveyItem.Descendants("ConditionId") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ConditionId").Value), 0, surveyItem.Descendants("ConditionId").Value))

                    odbcCommand.Parameters.Add("@conditionnotes", OdbcType.NVarChar)
                    odbcCommand.Parameters.Item("@conditionnotes").Value = If(surveyItem.Descendants("ConditionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("ConditionNotes").Value), String.Empty, surveyItem.Descendants("ConditionNotes").Value))

                    odbcCommand.Parameters.Add("@heightcm", OdbcType.Int)
                    odbcCommand.Parameters.Item("@heightcm").Value = If(surveyItem.Descendants("ItemHeightCM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemHeightCM").Value), 0, Convert.ToDouble(surveyItem.Descendants("ItemHeightCM").Value)))

                    odbcCommand.Parameters.Add("@heightins", OdbcType.Int)
                    odbcCommand.Parameters.Item("@heightins").Value = If(surveyItem.Descendants("ItemHeightINS") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemHeightINS").Value), 0, Convert.ToDouble(surveyItem.Descendants("ItemHeightINS").Value)))

                    odbcCommand.Parameters.Add("@widthcm", OdbcType.Int)
                    odbcCommand.Parameters.Item("@widthcm").Value = If(surveyItem.Descendants("ItemWidthCM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemWidthCM").Value), 0, Convert.ToDouble(surveyItem.Descendants("ItemWidthCM").Value)))

                    odbcCommand.Parameters.Add("@widthins", OdbcType.Int)
                    odbcCommand.Parameters.Item("@widthins").Value = If(surveyItem.Descendants("ItemWidthINS") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemWidthINS").Value), 0, Convert.ToDouble(surveyItem.Descendants("ItemWidthINS").Value)))

                    odbcCommand.Parameters.Add("@depthcm", OdbcType.Int)
                    odbcCommand.Parameters.Item("@depthcm").Value = If(surveyItem.Descendants("ItemDepthCM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemDepthCM").Value), 0, Convert.ToDouble(surveyItem.Descendants("ItemDepthCM").Value)))

                    odbcCommand.Parameters.Add("@depthins", OdbcType.Int)
                    odbcCommand.Parameters.Item("@depthins").Value = If(surveyItem.Descendants("ItemDepthINS") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemDepthINS").Value), 0, Convert.ToDouble(surveyItem.Descendants("ItemDepthINS").Value)))

                    odbcCommand.Parameters.Add("@itemnotes", OdbcType.VarBinary)
                    ' Item notes are base64 text stored as bytes; missing or empty stores DBNull.
                    If surveyItem.Descendants("ItemNotes") IsNot Nothing AndAlso Not String.IsNullOrEmpty(surveyItem.Descendants("ItemNotes").Value) Then
                        odbcCommand.Parameters.Item("@itemnotes").Value = Convert.FromBase64String(surveyItem.Descendants("ItemNotes").Value)
                    Else
                        odbcCommand.Parameters.Item("@itemnotes").Value = DBNull.Value
                    End If

                    odbcCommand.Parameters.Add("@itemimage", OdbcType.VarBinary)
                    ' Same IsSynced rule as the survey and room images: an explicit false stores
                    ' DBNull, and anything else decodes the image.
                    If surveyItem.Descendants("IsSynced") IsNot Nothing Then
                        If Not String.IsNullOrEmpty(surveyItem.Descendants("IsSynced").Value) Then
                            If CBool(surveyItem.Descendants("IsSynced").Value) Then
                                odbcCommand.Parameters.Item("@itemimage").Value = If(surveyItem.Descendants("ItemImage") IsNot Nothing, If(Not String.IsNullOrEmpty(surveyItem.Descendants("ItemImage").Value), Convert.FromBase64String(surveyItem.Descendants("ItemImage").Value), DBNull.Value), DBNull.Value)
                            Else
                                odbcCommand.Parameters.Item("@itemimage").Value = DBNull.Value
                            End If
                        Else
                            odbcCommand.Parameters.Item("@itemimage").Value = If(surveyItem.Descendants("ItemImage") IsNot Nothing, If(Not String.IsNullOrEmpty(surveyItem.Descendants("ItemImage").Value), Convert.FromBase64String(surveyItem.Descendants("ItemImage").Value), DBNull.Value), DBNull.Value)
                        End If
                    Else
                        odbcCommand.Parameters.Item("@itemimage").Value = If(surveyItem.Descendants("ItemImage") IsNot Nothing, If(Not String.IsNullOrEmpty(surveyItem.Descendants("ItemImage").Value), Convert.FromBase64String(surveyItem.Descendants("ItemImage").Value), DBNull.Value), DBNull.Value)
                    End If

                    odbcCommand.Parameters.Add("@notgoing", OdbcType.Bit)
                    ' The raw NotGoing text is bound to the Bit parameter, or False when missing
                    ' or empty.
                    odbcCommand.Parameters.Item("@notgoing").Value = If(surveyItem.Descendants("NotGoing") Is Nothing, False, If(String.IsNullOrEmpty(surveyItem.Descendants("NotGoing").Value), False, surveyItem.Descendants("NotGoing").Value))

                    odbcCommand.Parameters.Add("@itemnumber", OdbcType.NVarChar)
                    odbcCommand.Parameters.Item("@itemnumber").Value = If(surveyItem.Descendants("ItemNumber") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemNumber").Value), String.Empty, surveyItem.Descendants("ItemNumber").Value))

                    odbcCommand.Parameters.Add("@containerno", OdbcType.NVarChar)
                    odbcCommand.Parameters.Item("@containerno").Value = If(surveyItem.Descendants("ContainerNo") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("ContainerNo").Value), String.Empty, surveyItem.Descendants("ContainerNo").Value))

                    odbcCommand.Parameters.Add("@serialnumber", OdbcType.NVarChar)
                    ' The XML element is SerialNo while the column is SerialNumber.
                    odbcCommand.Parameters.Item("@serialnumber").Value = If(surveyItem.Descendants("SerialNo") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("SerialNo").Value), String.Empty, surveyItem.Descendants("SerialNo").Value))

                    ' Item inserts join the caller's transaction, so they are rolled back with the
                    ' survey if anything later fails.
                    odbcCommand.Transaction = odbcTransaction
                    odbcCommand.ExecuteNonQuery()
                    log.Info("Survey item update done.")
                Next
                log.Info("All survey item update done.")
                EventLog.WriteEntry("MoveMan Mobile Linker", "Successfully imported survey room items for room id " + roomID)

                ' True when at least one item was inserted; SaveDataToDatabase does not use the
                ' result.
                Return True
            Else
                log.Info("Survey item not found.")
                EventLog.WriteEntry("MoveMan Mobile Linker", "Survey room items not found for room id " + roomID)
                ' A room with no qualifying items still keeps its inserted row; only this message
                ' records the gap.
                Return False
            End If

        Else
            log.Info("UpdateRoomItem Error : Null reference")
            EventLog.WriteEntry("MoveMan Mobile Linker", "Error occured while inserting room items. Details : Null reference.")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Insert client data
    ''' </summary>
    ''' <param name="xDocument"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function SaveClientData(ByVal xDocument As XDocument) As Boolean
        ' Any error, including a missing or non-numeric ClientID, is logged and turned into False.
        ' The caller goes on with the import either way.
        Try
            If xDocument Is Nothing Then
                Return False
            End If

            '' Update client data.
            Dim tblClient As XElement = (From tbl In xDocument.Elements("Root").Elements("tblClient") Select tbl).SingleOrDefault()

            ' A file without a client element updates nothing.
            If tblClient IsNot Nothing Then
                ' The element text converts implicitly to Integer. A missing element throws
                ' NullReferenceException and non-numeric text throws, and both reach the Catch.
                Dim clientID As Integer = tblClient.Element("ClientID").Value
                log.Info(String.Format("Client ID : {0}", Convert.ToString(clientID)))
                EventLog.WriteEntry("MoveMan Mobile Linker", "Updating the clientid " + clientID.ToString())
                Dim odbcCommand As OdbcCommand = Nothing
                odbcCommand = New OdbcCommand()
                odbcCommand.Connection = odbcConnection
                Dim sql As String = String.Empty

                ' The WHERE clause is built from the Integer, so only digits reach the SQL text.
                ' The other values bind by position through the markers.
                sql = "UPDATE tblClient SET CompanyName = ?,Title = ?,Firstname = ?,Surname = ?,Position = ?,Address1 = ?,Address2 = ?,Address3 = ?," _
                        & "Address4 = ?,Postcode = ?,CountryID = ?, Zone = ?,Telephone = ?,Mobile = ?,Fax = ?,Email = ?,DirectionNotes = ?,BuildingType = ?,Access = ?," _
                        & "Parking = ?,EnquiryNotes = ?,ClientCategoryID = ?, ClientPropertyID = ?,ClientSourceID = ?,ClientReferralID = ?,RemovalPackDate = ?," _
                        & "RemovalDate = ?,RemovalDeliveryDate = ?,RemovalPeriod = ?, DCompanyName = ?,DTitle = ?,DFirstname = ?,DSurname = ?,DPosition = ?,DAddress1 = ?," _
                        & "DAddress2 = ?,DAddress3 = ?,DAddress4 = ?,DPostcode = ?,DCountryID = ?, DZone = ?,DTelephone = ?,DMobile = ?,DFax = ?,DEmail = ?,DDirectionNotes = ?," _
                        & "DBuildingType = ?,DAccess = ?,DParking = ?,ParentRefNumber = ? WHERE ClientID = " + clientID.ToString()

                odbcCommand.Parameters.Add("@CompanyName", OdbcType.NVarChar)
                ' An absent or empty element writes an empty string, so any listed column the
                ' tablet omitted is cleared rather than left unchanged.
                odbcCommand.Parameters.Item("@CompanyName").Value = If(tblClient.Element("CompanyName") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("CompanyName").Value), String.Empty, tblClient.Element("CompanyName").Value))

                odbcCommand.Parameters.Add("@Title", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Title").Value = If(tblClient.Element("Title") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Title").Value), String.Empty, tblClient.Element("Title").Value))

                odbcCommand.Parameters.Add("@Firstname", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Firstname").Value = If(tblClient.Element("Firstname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Firstname").Value), String.Empty, tblClient.Element("Firstname").Value))

                odbcCommand.Parameters.Add("@Surname", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Surname").Value = If(tblClient.Element("Surname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Surname").Value), String.Empty, tblClient.Element("Surname").Value))

                odbcCommand.Parameters.Add("@Position", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Position").Value = If(tblClient.Element("Position") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Position").Value), String.Empty, tblClient.Element("Position").Value))

                odbcCommand.Parameters.Add("@Address1", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Address1").Value = If(tblClient.Element("Address1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address1").Value), String.Empty, tblClient.Element("Address1").Value))

                odbcCommand.Parameters.Add("@Address2", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Address2").Value = If(tblClient.Element("Address2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address2").Value), String.Empty, tblClient.Element("Address2").Value))

                odbcCommand.Parameters.Add("@Address3", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Address3").Value = If(tblClient.Element("Address3") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address3").Value), String.Empty, tblClient.Element("Address3").Value))

                odbcCommand.Parameters.Add("@Address4", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Address4").Value = If(tblClient.Element("Address4") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address4").Value), String.Empty, tblClient.Element("Address4").Value))

                odbcCommand.Parameters.Add("@Postcode", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Postcode").Value = If(tblClient.Element("Postcode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Postcode").Value), String.Empty, tblClient.Element("Postcode").Value))

                odbcCommand.Parameters.Add("@CountryID", OdbcType.NVarChar)
                ' Country IDs are the exception: missing or empty stores NULL, and a present value
                ' is bound as text.
                odbcCommand.Parameters.Item("@CountryID").Value = If(tblClient.Element("CountryID") Is Nothing, DBNull.Value, If(Not String.IsNullOrEmpty(tblClient.Element("CountryID").Value), tblClient.Element("CountryID").Value, DBNull.Value))

                odbcCommand.Parameters.Add("@Zone", OdbcType.VarChar)
                odbcCommand.Parameters.Item("@Zone").Value = If(tblClient.Element("Zone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Zone").Value), String.Empty, tblClient.Element("Zone").Value))

                odbcCommand.Parameters.Add("@Telephone", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Telephone").Value = If(tblClient.Element("Telephone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Telephone").Value), String.Empty, tblClient.Element("Telephone").Value))

                odbcCommand.Parameters.Add("@Mobile", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Mobile").Value = If(tblClient.Element("Mobile") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Mobile").Value), String.Empty, tblClient.Element("Mobile").Value))

                odbcCommand.Parameters.Add("@Fax", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Fax").Value = If(tblClient.Element("Fax") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Fax").Value), String.Empty, tblClient.Element("Fax").Value))

                odbcCommand.Parameters.Add("@Email", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Email").Value = If(tblClient.Element("Email") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Email").Value), String.Empty, tblClient.Element("Email").Value))

                odbcCommand.Parameters.Add("@DirectionNotes", OdbcType.NText)
                odbcCommand.Parameters.Item("@DirectionNotes").Value = If(tblClient.Element("DirectionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DirectionNotes").Value), String.Empty, tblClient.Element("DirectionNotes").Value))

                odbcCommand.Parameters.Add("@BuildingType", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@BuildingType").Value = If(tblClient.Element("BuildingType") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("BuildingType").Value), String.Empty, tblClient.Element("BuildingType").Value))

                odbcCommand.Parameters.Add("@Access", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Access").Value = If(tblClient.Element("Access") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Access").Value), String.Empty, tblClient.Element("Access").Value))

                odbcCommand.Parameters.Add("@Parking", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@Parking").Value = If(tblClient.Element("Parking") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Parking").Value), String.Empty, tblClient.Element("Parking").Value))

                odbcCommand.Parameters.Add("@EnquiryNotes", OdbcType.NText)
                odbcCommand.Parameters.Item("@EnquiryNotes").Value = If(tblClient.Element("EnquiryNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("EnquiryNotes").Value), String.Empty, tblClient.Element("EnquiryNotes").Value))

                odbcCommand.Parameters.Add("@ClientCategoryID", OdbcType.Int)
                ' Category, property, source and referral IDs become 0 when missing or empty.
                odbcCommand.Parameters.Item("@ClientCategoryID").Value = If(tblClient.Element("ClientCategoryID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientCategoryID").Value), 0, tblClient.Element("ClientCategoryID").Value))

                odbcCommand.Parameters.Add("@ClientPropertyID", OdbcType.Int)
                odbcCommand.Parameters.Item("@ClientPropertyID").Value = If(tblClient.Element("ClientPropertyID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientPropertyID").Value), 0, tblClient.Element("ClientPropertyID").Value))

                odbcCommand.Parameters.Add("@ClientSourceID", OdbcType.Int)
                odbcCommand.Parameters.Item("@ClientSourceID").Value = If(tblClient.Element("ClientSourceID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientSourceID").Value), 0, tblClient.Element("ClientSourceID").Value))

                odbcCommand.Parameters.Add("@ClientReferralID", OdbcType.Int)
                odbcCommand.Parameters.Item("@ClientReferralID").Value = If(tblClient.Element("ClientReferralID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientReferralID").Value), 0, tblClient.Element("ClientReferralID").Value))

                odbcCommand.Parameters.Add("@RemovalPackDate", OdbcType.DateTime)
                If tblClient.Element("RemovalPackDate") IsNot Nothing AndAlso Not String.IsNullOrEmpty(tblClient.Element("RemovalPackDate").Value) Then
                    ' Removal dates are read month-first, matching the MM/dd/yyyy text CreateXML
                    ' sent for these three columns. Missing or empty stores NULL.
                    odbcCommand.Parameters.Item("@RemovalPackDate").Value = GetRemovalDatesFromXml(tblClient.Element("RemovalPackDate").Value)
                Else
                    odbcCommand.Parameters.Item("@RemovalPackDate").Value = DBNull.Value
                End If

                odbcCommand.Parameters.Add("@RemovalDate", OdbcType.DateTime)
                If tblClient.Element("RemovalDate") IsNot Nothing AndAlso Not String.IsNullOrEmpty(tblClient.Element("RemovalDate").Value) Then
                    odbcCommand.Parameters.Item("@RemovalDate").Value = GetRemovalDatesFromXml(tblClient.Element("RemovalDate").Value)
                Else
                    odbcCommand.Parameters.Item("@RemovalDate").Value = DBNull.Value
                End If

                odbcCommand.Parameters.Add("@RemovalDeliveryDate", OdbcType.DateTime)
                If tblClient.Element("RemovalDeliveryDate") IsNot Nothing AndAlso Not String.IsNullOrEmpty(tblClient.Element("RemovalDeliveryDate").Value) Then
                    odbcCommand.Parameters.Item("@RemovalDeliveryDate").Value = GetRemovalDatesFromXml(tblClient.Element("RemovalDeliveryDate").Value)
                Else
                    odbcCommand.Parameters.Item("@RemovalDeliveryDate").Value = DBNull.Value
                End If

                odbcCommand.Parameters.Add("@RemovalPeriod", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@RemovalPeriod").Value = If(tblClient.Element("RemovalPeriod") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("RemovalPeriod").Value), String.Empty, tblClient.Element("RemovalPeriod").Value))

                'The quote Categories, Contact details and Delivery details

                odbcCommand.Parameters.Add("@DCompanyName", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DCompanyName").Value = If(tblClient.Element("DCompanyName") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DCompanyName").Value), String.Empty, tblClient.Element("DCompanyName").Value))

                odbcCommand.Parameters.Add("@DTitle", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DTitle").Value = If(tblClient.Element("DTitle") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DTitle").Value), String.Empty, tblClient.Element("DTitle").Value))

                odbcCommand.Parameters.Add("@DFirstname", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DFirstname").Value = If(tblClient.Element("DFirstname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DFirstname").Value), String.Empty, tblClient.Element("DFirstname").Value))

                odbcCommand.Parameters.Add("@DSurname", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DSurname").Value = If(tblClient.Element("DSurname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DSurname").Value), String.Empty, tblClient.Element("DSurname").Value))

                odbcCommand.Parameters.Add("@DPosition", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DPosition").Value = If(tblClient.Element("DPosition") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DPosition").Value), String.Empty, tblClient.Element("DPosition").Value))

                odbcCommand.Parameters.Add("@DAddress1", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DAddress1").Value = If(tblClient.Element("DAddress1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress1").Value), String.Empty, tblClient.Element("DAddress1").Value))

                odbcCommand.Parameters.Add("@DAddress2", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DAddress2").Value = If(tblClient.Element("DAddress2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress2").Value), String.Empty, tblClient.Element("DAddress2").Value))

                odbcCommand.Parameters.Add("@DAddress3", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DAddress3").Value = If(tblClient.Element("DAddress3") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress3").Value), String.Empty, tblClient.Element("DAddress3").Value))

                odbcCommand.Parameters.Add("@DAddress4", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DAddress4").Value = If(tblClient.Element("DAddress4") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress4").Value), String.Empty, tblClient.Element("DAddress4").Value))

                odbcCommand.Parameters.Add("@DPostcode", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DPostcode").Value = If(tblClient.Element("DPostcode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DPostcode").Value), String.Empty, tblClient.Element("DPostcode").Value))

                odbcCommand.Parameters.Add("@DCountryID", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DCountryID").Value = If(tblClient.Element("DCountryID") Is Nothing, DBNull.Value, If(Not String.IsNullOrEmpty(tblClient.Element("DCountryID").Value), tblClient.Element("DCountryID").Value, DBNull.Value))

                odbcCommand.Parameters.Add("@DZone", OdbcType.VarChar)
                odbcCommand.Parameters.Item("@DZone").Value = If(tblClient.Element("DZone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DZone").Value), String.Empty, tblClient.Element("DZone").Value))

                odbcCommand.Parameters.Add("@DTelephone", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DTelephone").Value = If(tblClient.Element("DTelephone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DTelephone").Value), String.Empty, tblClient.Element("DTelephone").Value))

                odbcCommand.Parameters.Add("@DMobile", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DMobile").Value = If(tblClient.Element("DMobile") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DMobile").Value), String.Empty, tblClient.Element("DMobile").Value))

                odbcCommand.Parameters.Add("@DFax", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DFax").Value = If(tblClient.Element("DFax") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DFax").Value), String.Empty, tblClient.Element("DFax").Value))

                odbcCommand.Parameters.Add("@DEmail", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DEmail").Value = If(tblClient.Element("DEmail") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DEmail").Value), String.Empty, tblClient.Element("DEmail").Value))

                odbcCommand.Parameters.Add("@DDirectionNotes", OdbcType.NText)
                odbcCommand.Parameters.Item("@DDirectionNotes").Value = If(tblClient.Element("DDirectionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DDirectionNotes").Value), String.Empty, tblClient.Element("DDirectionNotes").Value))

                odbcCommand.Parameters.Add("@DBuildingType", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DBuildingType").Value = If(tblClient.Element("DBuildingType") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DBuildingType").Value), String.Empty, tblClient.Element("DBuildingType").Value))

                odbcCommand.Parameters.Add("@DAccess", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DAccess").Value = If(tblClient.Element("DAccess") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAccess").Value), String.Empty, tblClient.Element("DAccess").Value))

                odbcCommand.Parameters.Add("@DParking", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@DParking").Value = If(tblClient.Element("DParking") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DParking").Value), String.Empty, tblClient.Element("DParking").Value))

                odbcCommand.Parameters.Add("@ParentRefNumber", OdbcType.NVarChar)
                odbcCommand.Parameters.Item("@ParentRefNumber").Value = If(tblClient.Element("ParentRefNumber") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("ParentRefNumber").Value), String.Empty, tblClient.Element("ParentRefNumber").Value))

                odbcCommand.CommandText = sql

                ' In the import flow this is where the connection is opened. SaveDataToDatabase
                ' then finds it open when it begins its transaction.
                If odbcConnection.State <> ConnectionState.Open Then
                    odbcConnection.Open()
                End If
                ' The row count is only logged. An unknown ClientID updates 0 rows and the method
                ' still returns True.
                Dim result As Integer = odbcCommand.ExecuteNonQuery()
                log.Info("Updated client." + "Count of records updated : " + result.ToString())
                Return True
            Else
                ''   client Is Nothing
                Return False
            End If
        Catch ex As Exception
            log.Error("saveClientData - Error", ex)
            EventLog.WriteEntry("Error : " + ex.Message, EventLogEntryType.Error)
            ' False is returned after logging; the survey import itself continues.
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Deletes file and folder
    ''' </summary>
    ''' <param name="directoryPath"></param>
    ''' <remarks></remarks>
    Private Sub DeleteFileFolder(ByVal directoryPath As String)
        ' Used with directoryPath at the start and end of each tick and at the start of every
        ' CreateXML. It removes the folder itself, not just its contents.
        log.Info("Deleting old file and folder.")
        ' A missing folder is not an error; nothing happens.
        If Directory.Exists(directoryPath) Then
            log.Info(directoryPath + " directory exists.")
            '' Delete all the files and sub directory
            Dim subDirectoryList As IEnumerable(Of String) = Directory.GetDirectories(directoryPath).AsEnumerable()
            ' Subfolders are handled depth-first: their files are removed, then the recursive call
            ' empties and deletes each one.
            If subDirectoryList IsNot Nothing AndAlso subDirectoryList.Count > 0 Then
                For Each subDirectory As String In subDirectoryList
                    log.Info(String.Format("Deleting file {0} ", subDirectory))
                    ' The recursive call below deletes these files again if any reappeared, then
                    ' deletes the subfolder.
                    DeleteFile(subDirectory)
                    log.Info(String.Format("File has deleted {0} ", subDirectory))
                    log.Info(String.Format("Deleting directory {0} ", subDirectory))
                    DeleteFileFolder(subDirectory)
                    log.Info(String.Format("Directory deleted {0} ", subDirectory))
                Next
            End If

            '' Delete files 
            DeleteFile(directoryPath)

            '' Delete directory
            log.Info(String.Format("Deleting directory {0} ", directoryPath))
            ' Directory.Delete without the recursive flag needs an empty folder, which the steps
            ' above provide. A file still held open makes File.Delete throw an IOException to the
            ' caller.
            Directory.Delete(directoryPath)
            log.Info(String.Format("Directory deleted {0} ", directoryPath))

        End If
        log.Info("End of DeleteFileFolder.")
    End Sub

    ''' <summary>
    ''' Method deletes all the files from the specified folder
    ''' </summary>
    ''' <param name="directoryName"></param>
    ''' <remarks></remarks>
    Private Sub DeleteFile(ByVal directoryName As String)
        ' Only files directly in the folder are listed; subfolders are left to DeleteFileFolder.
        Dim fileList As IEnumerable(Of String) = Directory.GetFiles(directoryName).AsEnumerable()
        If fileList IsNot Nothing AndAlso fileList.Count > 0 Then
            For Each filePath As String In fileList
                ' Each delete can throw if the file is in use, stopping the rest of the list.
                File.Delete(filePath)
            Next
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Releases the designer's component container when disposing is true, before the base
            ' class releases its own resources.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Dispose runs even when the container's Dispose throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <MTAThread()> _
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Shared Sub Main()
        Try
            ' The process hosts exactly one service, this class.
            Dim ServicesToRun() As System.ServiceProcess.ServiceBase = New System.ServiceProcess.ServiceBase() {New Service1}
            ' Run blocks until the service control manager stops the service, so Main returns only
            ' at shutdown.
            System.ServiceProcess.ServiceBase.Run(ServicesToRun)
        Catch ex As Exception
            ' A start-up failure is written to the event log and swallowed, and the process then
            ' exits.
            System.Diagnostics.EventLog.WriteEntry("MoveMan Mobile Linker", String.Format("MoveMan Mobile Linker failed to start: {0}", ex.Message))
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Timer_App = New System.Timers.Timer()
        Me.Timer_Job = New System.Timers.Timer()
        CType(Me.Timer_App, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Timer_Job, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Timer_App
        '
        Me.Timer_App.Enabled = True
        Me.Timer_App.Interval = 600000.0R
        '
        'Timer_Job
        '
        Me.Timer_Job.Interval = 900000.0R
        '
        'Service1
        '
        Me.ServiceName = "MoveMan Mobile Linker"
        CType(Me.Timer_App, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Timer_Job, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' WithEvents is what lets the Handles clause attach the tick handler. InitializeComponent
    ''' enables this timer with an interval of 600000 ms, which is ten minutes. Elapsed is raised on
    ''' a thread-pool thread, so a tick longer than the interval can overlap the next one, which the
    ''' TryEnter in the handler turns away.
    ''' </summary>
    Friend WithEvents Timer_App As System.Timers.Timer
    ''' <summary>
    ''' Given a 900000 ms interval, fifteen minutes, and left disabled in InitializeComponent.
    ''' </summary>
    Friend WithEvents Timer_Job As System.Timers.Timer

End Class
