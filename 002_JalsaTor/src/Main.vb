' Uploads survey appointments from the local SQL Server database to a remote web service, as a
' Windows Forms window. The constructor sets up logging and builds the connection string from user
' settings. It then creates one SqlConnection, shares it with a MoveManMobileJobs instance,
' creates the service client and clears the temporary folder. The upload button handler fetches
' the mover company ID, sends each appointment the server lacks with its zipped survey data, and
' then updates or deletes appointments for that company. After each upload attempt, whether it
' succeeds or not, the shared connection is closed if open and the temporary folder is deleted
' again.
#Region " Namespaces "
Imports System.Data.Odbc
Imports Ionic.Zip
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Data
Imports System.IO
Imports System.ServiceModel
Imports System.Data.OleDb
Imports System.Linq
Imports System.Collections.Generic
Imports JalsaTor.MoveManJobs
Imports System.Xml.Serialization
Imports System.Configuration
Imports log4net
Imports System.Windows.Forms
Imports System.Drawing
#End Region

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Structures / Constants"

#Region " Constants "

    ''' <summary>
    ''' One logger is shared by every instance of the form, and it writes through whatever appenders
    ''' XmlConfigurator.Configure sets up in the constructor.
    ''' </summary>
    Private Shared ReadOnly log As ILog = LogManager.GetLogger(GetType(Main))
#End Region

#Region " Variables "

    Private sqlConnection As SqlConnection = Nothing
    Private sqlCommand As SqlCommand = Nothing
    Private xDocument As XDocument = Nothing
    Private fileList() As String
    ''' <summary>
    ''' This is a scratch folder under the user's Personal folder; it is deleted when the form is
    ''' built and again after every upload attempt, so nothing in it survives between runs.
    ''' </summary>
    Public Shared DirectoryPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\TempXML"


    'WS Object


    Private xmlWriter As XmlTextWriter = Nothing
    Private linq As LinqToSql
    Private fileName As String = String.Empty
    Private zipFileName As String = String.Empty
    Private transaction As SqlTransaction = Nothing
    Public Shared ConnectionString As String = String.Empty

#End Region
#End Region

    Sub New()

        ' Any exception below is logged and shown and the remaining steps are skipped, so fields
        ' set after the failing step stay Nothing while the constructor still returns.
        Try


            InitializeComponent()

            'Start point for logging
            log4net.Config.XmlConfigurator.Configure()

            log.Info(String.Format("DrareNexLinker Manual App started"))
            log.Info("==============================")

            GeneralUtility.CenterForm(Me)

            ' MultipleActiveResultSets=true lets several commands keep readers open on this single
            ' connection at once.
            ConnectionString = "Data Source=" + My.Settings.SQLServer + ";Initial Catalog=" + My.Settings.SQLDatabase + ";User ID=" + My.Settings.SQLUsername + ";Password=" + My.Settings.SQLPassword + ";MultipleActiveResultSets=true"
            ' The connection is only created here, not opened; the upload handler's Finally closes
            ' it whenever it is left open.
            sqlConnection = New SqlConnection(ConnectionString)

            log.Info(String.Format("App connected to database {0} on server {1} ", My.Settings.SQLDatabase, My.Settings.SQLServer))

            log.Info("==============================")


            ' This receives the same connection and logger, so both objects work over one
            ' connection.
            moveManMobileJob = New MoveManMobileJobs(sqlConnection, log)

            moveManMobileService = New MoveManMobileWebService.Service1SoapClient()

            linq = New LinqToSql

            ' The same appSettings version value is sent with every upload; if the key is absent,
            ' ToString on Nothing throws and the Catch skips the folder cleanup below.
            lblVersion.Text = ConfigurationManager.AppSettings("version").ToString()
            log.Info("Deleting files and folder")

            ' This clears files left from an earlier run before any new ones are written.
            DeleteFileFolder(DirectoryPath)

            log.Info("End of DeleteFileFolder.")
            log.Info("==============================")

        Catch ex As Exception
            log.Error("Error on loading ", ex)
            MessageBox.Show("Error on loading " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The company ID is read before the inserts, and the update or delete step runs only if
    ''' InsertAppointments returns; if it throws, that step is skipped and only the error message is
    ''' shown.
    ''' </summary>
    Private Sub OnUploadSurveydata(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdUploadSurveydata.Click
        Try
            Cursor = Cursors.WaitCursor
            SetStatusMessage("Fetching Mover Company ID...")
            Dim moverCompanyID As Integer = GetMoverCompanyID()

            SetStatusMessage("Mover Company ID : " & moverCompanyID)

            ' The Integer result converts to Boolean, so 0 becomes False and any other value, such
            ' as -1, becomes True.
            Dim appointmentFound As Boolean = InsertAppointments()
            UpdateOrDeleteAppointments(moverCompanyID)

            If appointmentFound = True Then
                MessageBox.Show("Appointments uploaded successfully.")
            Else
                MessageBox.Show("No appointment found to upload.")
            End If
        Catch ex As Exception
            MessageBox.Show("Error occured while uploading the appointments: " + ex.Message)
        Finally
            Cursor = Cursors.Default
            SetStatusMessage("Ready")
            ' The same connection object is handed to MoveManMobileJobs in the constructor, so
            ' closing it here also closes it for that object.
            If Not sqlConnection Is Nothing Then
                If sqlConnection.State = ConnectionState.Open Then
                    sqlConnection.Close()
                End If
            End If
            DeleteFileFolder(DirectoryPath)
        End Try
    End Sub


#Region "Appointment"

    ''' <summary>
    ''' Returns nonzero once any row was absent on the server, even when its survey data came back
    ''' empty. The Catch logs an exception and stops the loop, so rows after a failing one are not
    ''' uploaded in that run. The exception is then passed on to the caller.
    ''' </summary>
    Private Function InsertAppointments() As Integer
        ' This starts at 0, and assigning True later stores -1, which is VB's Integer value for
        ' True.
        Dim appointmentFound As Integer
        Try
            log.Info("===============InsertAppointment - Start===============")

            Cursor = Cursors.WaitCursor
            SetStatusMessage("Uploading survey appointments...")

            Dim dataSet As DataSet = GetAppointments()

            If Not dataSet Is Nothing Then
                ' Only the first table is read; a Nothing data set, or one with no rows, returns 0
                ' without calling the service.
                If dataSet.Tables(0).Rows.Count > 0 Then
                    For Each row In dataSet.Tables(0).Rows
                        log.Info(String.Format("-----Appointment details-----"))

                        ' Columns convert to String implicitly, so a DBNull in ID, Text,
                        ' MoverCompanyID or Email throws InvalidCastException, which ends the loop
                        ' through the Catch.
                        Dim appointmentID As String = row("ID")
                        Dim appointmentText As String = row("Text")
                        Dim moverCompanyID As String = row("MoverCompanyID")
                        ' The date part comes from the Date column and the time part from
                        ' starttime, formatted as 24-hour time followed by the AM/PM designator.
                        Dim appointmentDate As String = Format(row("Date"), "yyyy-MM-dd") & " " & Format(row("starttime"), "HH:mm:ss tt")
                        Dim userEmail As String = row("Email")


                        log.Info("Checking appointment is exist on the server")
                        ' Only appointments the server does not already hold for this mover are
                        ' uploaded, so a second run sends nothing for rows already sent.
                        Dim appointmentExist As Boolean = moveManMobileService.CheckAppointmentByAppIDAndMoverID(appointmentID, moverCompanyID)

                        If appointmentExist = False Then
                            log.Info(String.Format("Appointment {0} does not exist on the server", appointmentID))

                            'Generate the xml file for survey data
                            Dim zipSurveyData() As Byte = CreateXml(Integer.Parse(appointmentID), Convert.ToInt32(row("ClientID")))


                            ' A Nothing result from CreateXml skips the upload for this row only,
                            ' and the loop goes on to the next row.
                            If Not zipSurveyData Is Nothing Then
                                log.Info(String.Format("Survey data : {0}", zipSurveyData.Length.ToString))
                                SetStatusMessage("Uploading survey data for appointment ID " + appointmentID)

                                log.Info(String.Format("Uploading survey data for appointment ID {0}", appointmentID))
                                ' This sends the bytes with a .zip extension argument, Nothing for
                                ' the following argument, and the configured version string.
                                Dim result As String = moveManMobileService.MoveManMobileMoverUpload1(moverCompanyID, appointmentID, appointmentDate, appointmentText, userEmail, zipSurveyData, ".zip", Nothing, ConfigurationManager.AppSettings("version").ToString())
                                ' This drops everything from the last period on; for example, a
                                ' result of "Saved.1" is logged as "Saved".
                                result = result.Remove(result.LastIndexOf("."))
                                log.Info(String.Format("Done. Result : {0}", result))

                            Else
                                log.Info(String.Format("Survey data is empty for appointment id {0} :", appointmentID))
                            End If

                            appointmentFound = True
                        Else
                            log.Info("Appointment already exists on the server.")

                        End If


                    Next

                End If

            End If

        Catch ex As Exception
            log.Info(String.Format("InsertAppointment - Error : {0}", ex.Message))
            ' Throw without an operand keeps the original stack trace, and the Finally still
            ' writes the end marker before the caller sees the exception.
            Throw
        Finally
            log.Info("===============InsertAppointment - End===============")
        End Try

        Return appointmentFound
    End Function

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Designer components are released only on an explicit Dispose, not on the finalizer
            ' path; the base form is disposed either way.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.cmdUploadSurveydata = New System.Windows.Forms.Button()
        Me.cmdDownloadfinishsurvey = New System.Windows.Forms.Button()
        Me.lblUserName = New System.Windows.Forms.Label()
        Me.cmdSettings = New System.Windows.Forms.Button()
        Me.lblApplicationStatusMessage = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmdMoveManMobileJobs = New System.Windows.Forms.Button()
        Me.cmdDownloadJobData = New System.Windows.Forms.Button()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdUploadSurveydata
        '
        Me.cmdUploadSurveydata.Location = New System.Drawing.Point(22, 71)
        Me.cmdUploadSurveydata.Name = "cmdUploadSurveydata"
        Me.cmdUploadSurveydata.Size = New System.Drawing.Size(259, 40)
        Me.cmdUploadSurveydata.TabIndex = 1
        Me.cmdUploadSurveydata.Text = "Upload survey appointments"
        Me.cmdUploadSurveydata.UseVisualStyleBackColor = True
        '
        'cmdDownloadfinishsurvey
        '
        Me.cmdDownloadfinishsurvey.Location = New System.Drawing.Point(22, 125)
        Me.cmdDownloadfinishsurvey.Name = "cmdDownloadfinishsurvey"
        Me.cmdDownloadfinishsurvey.Size = New System.Drawing.Size(259, 44)
        Me.cmdDownloadfinishsurvey.TabIndex = 2
        Me.cmdDownloadfinishsurvey.Text = "Download finished surveys"
        Me.cmdDownloadfinishsurvey.UseVisualStyleBackColor = True
        '
        'lblUserName
        '
        Me.lblUserName.AutoSize = True
        Me.lblUserName.Location = New System.Drawing.Point(533, 9)
        Me.lblUserName.Name = "lblUserName"
        Me.lblUserName.Size = New System.Drawing.Size(0, 13)
        Me.lblUserName.TabIndex = 2
        '
        'cmdSettings
        '
        Me.cmdSettings.Location = New System.Drawing.Point(22, 17)
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(259, 40)
        Me.cmdSettings.TabIndex = 0
        Me.cmdSettings.Text = "Settings"
        Me.cmdSettings.UseVisualStyleBackColor = True
        '
        'lblApplicationStatusMessage
        '
        Me.lblApplicationStatusMessage.Name = "lblApplicationStatusMessage"
        Me.lblApplicationStatusMessage.Size = New System.Drawing.Size(39, 17)
        Me.lblApplicationStatusMessage.Text = "Ready"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblApplicationStatusMessage, Me.lblVersion})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 288)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(304, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblVersion
        '
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(219, 17)
        Me.lblVersion.Spring = True
        Me.lblVersion.Text = "ToolStripStatusLabel1"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmdMoveManMobileJobs
        '
        Me.cmdMoveManMobileJobs.Location = New System.Drawing.Point(23, 183)
        Me.cmdMoveManMobileJobs.Name = "cmdMoveManMobileJobs"
        Me.cmdMoveManMobileJobs.Size = New System.Drawing.Size(259, 40)
        Me.cmdMoveManMobileJobs.TabIndex = 4
        Me.cmdMoveManMobileJobs.Text = "Upload DrareNex Mobile Jobs"
        Me.cmdMoveManMobileJobs.UseVisualStyleBackColor = True
        '
        'cmdDownloadJobData
        '
        Me.cmdDownloadJobData.Location = New System.Drawing.Point(22, 237)
        Me.cmdDownloadJobData.Name = "cmdDownloadJobData"
        Me.cmdDownloadJobData.Size = New System.Drawing.Size(259, 40)
        Me.cmdDownloadJobData.TabIndex = 5
        Me.cmdDownloadJobData.Text = "Download Job Data"
        Me.cmdDownloadJobData.UseVisualStyleBackColor = True
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(304, 310)
        Me.Controls.Add(Me.cmdDownloadJobData)
        Me.Controls.Add(Me.cmdMoveManMobileJobs)
        Me.Controls.Add(Me.cmdSettings)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.lblUserName)
        Me.Controls.Add(Me.cmdDownloadfinishsurvey)
        Me.Controls.Add(Me.cmdUploadSurveydata)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DrareNex Mobile Linker"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' WithEvents lets OnUploadSurveydata attach to this button's Click through its Handles clause.
    ''' </summary>
    Friend WithEvents cmdUploadSurveydata As System.Windows.Forms.Button
    Friend WithEvents cmdDownloadfinishsurvey As System.Windows.Forms.Button
    Friend WithEvents lblUserName As System.Windows.Forms.Label
    Friend WithEvents cmdSettings As System.Windows.Forms.Button
    Friend WithEvents lblApplicationStatusMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblVersion As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents cmdMoveManMobileJobs As System.Windows.Forms.Button
    Friend WithEvents cmdDownloadJobData As System.Windows.Forms.Button

End Class
