' Builds the survey data package for one appointment and handles the two mobile job buttons.
' CreateXml opens an XML file under DirectoryPath and runs a fixed series of SQL queries: the
' appointment, its client, addresses and employee, then lookup, survey, quote, tax and cost
' tables. Each result row is written as an element under a single Root element. CreateXml owns the
' shared xmlWriter for the whole call, and WriteToXmlWriter writes into it, so WriteToXmlWriter
' only works between CreateXml opening and closing that writer. The finished file is passed to
' CreateZipFile and its bytes returned, or Nothing if any step throws. The button handlers share
' one lazily created job object and report its result codes in message boxes.
Imports System.IO
Imports System.Data.SqlClient
Imports Ionic.Zip
Imports System.Xml
Imports log4net
Imports System.Data
Imports System.Xml.Serialization
Imports System.ServiceModel
Imports JalsaTor.SendSurveyReportService
Imports JalsaTor.MoveManJobs
Imports System.Text
Imports System.Linq

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Created on the first upload click and then kept, so later upload and download clicks use the
    ''' same instance, connection and logger.
    ''' </summary>
    Private moveManMobileJob As MoveManMobileJobs

#Region "Functions"
    ''' <summary>
    ''' This function create an XML file 
    ''' </summary>
    ''' <param name="appointmentID">Selected Appointment ID</param>
    ''' <returns>Returns the zip archive bytes, or nothing on error</returns>
    ''' <remarks></remarks>
    Public Function CreateXml(ByVal appointmentID As Integer, ByVal clientID As Integer) As Byte()
        ' Queries run one after another on the shared sqlConnection, and each is written straight
        ' to the open writer before the next starts. The element order in the file therefore
        ' follows the order of the blocks below. Any exception, including one rethrown by
        ' WriteToXmlWriter, ends the whole run and returns Nothing.
        Try
            ' fileName starts with a backslash because it is appended directly to DirectoryPath.
            ' For appointment 42 the name reads "\Surveydata-42-" followed by
            ' day-month-year-hour-minute, with a 12-hour hour. Two runs in the same minute
            ' therefore produce the same name.
            fileName = "\Surveydata-" & appointmentID.ToString & "-" & Now.ToString("dd-MM-yyyy-hh-mm") & ".xml"

            'Create a directory of the Zip file creation if not exists
            DeleteFileFolder(DirectoryPath)
            ' The writer below cannot create its file in a folder that does not exist, so the
            ' directory is created here when it is missing.
            If Not Directory.Exists(DirectoryPath) Then
                Directory.CreateDirectory(DirectoryPath)
            End If

            'create XML file
            xmlWriter = New XmlTextWriter(DirectoryPath & fileName, Encoding.UTF8)
            ' Indented formatting only adds line breaks and indentation between elements and does
            ' not change the element values.
            xmlWriter.Formatting = Formatting.Indented

            ' Writes the XML declaration with the UTF-8 encoding given to the writer, ahead of the
            ' single Root element.
            xmlWriter.WriteStartDocument()

            'Write Root Element
            xmlWriter.WriteStartElement("Root")

            ' The connection is opened only when it is not already open, and this method never
            ' closes it.
            If sqlConnection.State <> ConnectionState.Open Then sqlConnection.Open()

            Dim adp As SqlDataAdapter = Nothing
            Dim ds As DataSet = Nothing

            adp = New SqlDataAdapter

            ' The LEFT OUTER JOIN still writes the appointment row when no employee matches, with
            ' an empty EmployeeEmail element.
            adp = New SqlDataAdapter("SELECT tad.*, te.Email AS EmployeeEmail FROM tblAppointmentDiary tad LEFT OUTER JOIN tblEmployee te ON tad.EmployeeID = te.EmployeeID WHERE tad.ID=@appointmentID", sqlConnection)
            adp.SelectCommand.Parameters.AddWithValue("@appointmentID", appointmentID)

            ds = New DataSet
            ' The name given to Fill becomes the DataTable name, and WriteToXmlWriter uses that
            ' name as the element name for every row.
            adp.Fill(ds, "tblAppointmentDiary")

            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' Client and address rows are selected by the clientID argument, not by a value read
            ' from the appointment row.
            adp = New SqlDataAdapter("SELECT * FROM tblClient WHERE ClientID=@clientID", sqlConnection)
            adp.SelectCommand.Parameters.AddWithValue("@clientID", clientID)

            ds = New DataSet
            adp.Fill(ds, "tblClient")

            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblClientAddress WHERE ClientID=@clientID", sqlConnection)
            adp.SelectCommand.Parameters.AddWithValue("@clientID", clientID)

            ds = New DataSet
            adp.Fill(ds, "tblClientAddress")

            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' The INNER JOIN writes no employee element at all when the appointment has no
            ' matching employee.
            adp = New SqlDataAdapter("SELECT te.* FROM tblEmployee te INNER JOIN tblAppointmentDiary tad ON te.EmployeeID = tad.EmployeeID WHERE tad.ID =@appointmentID", sqlConnection)
            adp.SelectCommand.Parameters.AddWithValue("@appointmentID", appointmentID)

            ds = New DataSet
            adp.Fill(ds, "tblEmployee")

            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' Lookup tables from here on are copied in full, apart from those filtered on a
            ' discontinued flag. Filtered tables send only rows whose flag is 0.
            adp = New SqlDataAdapter("SELECT * FROM tblTitle", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblTitle")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblClientCategory WHERE Discontinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblClientCategory")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblClientProperty WHERE Discontinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblClientProperty")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblClientReferral WHERE Discontinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblClientReferral")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblClientSource  WHERE Discontinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblClientSource")
            WriteToXmlWriter(ds)
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblCountry WHERE Discountinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblCountry")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblPropertySpec WHERE Discontinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblPropertySpec")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblCompany WHERE Discontinued=0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblCompany")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblDepartment WHERE Discontinued= 0 ", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblDepartment")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' The survey definition tables are sent unfiltered.
            adp = New SqlDataAdapter("SELECT * FROM tblSurveyConditionTranslation", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyConditionTranslation")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyLanguage", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyLanguage")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyMode", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyMode")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyModeTranslation", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyModeTranslation")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyPackType", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyPackType")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyPackTypeTranslation", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyPackTypeTranslation")
            WriteToXmlWriter(ds)
            ds.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyPreferences", sqlConnection)
            ds = New DataSet
            ' The element name here is tblSurveyPreference, without the trailing s of the table
            ' queried, and readers of the file see that name.
            adp.Fill(ds, "tblSurveyPreference")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyRoomStandardItem", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyRoomStandardItem")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyRoomType", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyRoomType")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyRoomTypeProperty", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyRoomTypeProperty")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyRoomTypeTranslation", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyRoomTypeTranslation")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardItem WHERE Discontinued  = 0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardItem")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardItemMaterial", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardItemMaterial")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardItemTranslation", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardItemTranslation")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardQuestion", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardQuestion")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardQuestionSet", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardQuestionSet")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardQuestionType", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardQuestionType")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardQuestionTypeAnswer", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardQuestionTypeAnswer")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblSurveyStandardRoom", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblSurveyStandardRoom")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblMaterial WHERE Discontinued  = 0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblMaterial")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblVehicleType WHERE Discontinued  = 0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblVehicleType")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblEmployeeType WHERE Discontinue  = 0", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblEmployeeType")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("SELECT * FROM tblItemCondition ", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblItemCondition")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            'Schema for Quote
            adp = New SqlDataAdapter("select QuoteDefaultID,ISNULL(QuoteDefaultType,0) QuoteDefaultType,ISNULL(Description,'') Description,ISNULL(PreQuoteNotes,'') PreQuoteNotes, ISNULL(PostQuoteNotes,'') PostQuoteNotes,ISNULL(PreAcceptanceNotes,'') PreAcceptanceNotes,ISNULL(PostAcceptanceNotes,'') PostAcceptanceNotes,ISNULL(ACCOUNT_REF,'') ACCOUNT_REF, ISNULL(DocumentName,'') DocumentName,ISNULL(InvoicePaymentID,0) InvoicePaymentID,ISNULL(QuoteReportLayout,'') QuoteReportLayout,ISNULL(AcceptanceReportLayout,'') AcceptanceReportLayout, ISNULL(EmailAdditionalAttachment1,'') EmailAdditionalAttachment1,ISNULL(EmailAdditionalAttachment2,'') EmailAdditionalAttachment2,ISNULL(EmailAttachment3,'') EmailAttachment3,ISNULL(DefaultTaxCode,'') DefaultTaxCode,ISNULL(DefaultTaxCode,'') DefaultTaxCode,ISNULL(EmailSurveyReportID,'') EmailSurveyReportID FROM tblQuoteDefault", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblQuoteDefault")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' ISNULL in these quote queries replaces nulls with 0 or an empty string under the
            ' same column alias. A numeric column therefore writes 0 instead of an empty element.
            adp = New SqlDataAdapter("select QuoteLineDefaultID,ISNULL(QuoteDefaultID,0) QuoteDefaultID,ISNULL(ServiceID,0) ServiceID,ISNULL(Description,'') Description,ISNULL(Charge,0) Charge, ISNULL(TAX_CODE,'') TAX_CODE,ISNULL(TAX_RATE,0) TAX_RATE,ISNULL(InsuranceRate,0) InsuranceRate,ISNULL(Show,0) Show,ISNULL(Include,0) Include,ISNULL(Accepted,0) Accepted, ISNULL(QuoteSectionID,0) QuoteSectionID,ISNULL(Insurance,0) Insurance,ISNULL(ACCOUNT_REF,'') ACCOUNT_REF FROM tblQuoteLineDefault", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblQuoteLineDefault")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("select ServiceID,ISNULL(Description,'') Description,ISNULL(Charge,0) Charge,ISNULL(TAX_CODE,'') TAX_CODE,ISNULL(Show,0) Show,ISNULL(Include,'') Include, ISNULL(NominalCode,'') NominalCode,ISNULL(Insurance,0) Insurance,ISNULL(InsuranceRate,0) InsuranceRate,ISNULL(QuoteSectionID,0) QuoteSectionID,ISNULL(HideCharge,0) HideCharge, ISNULL(ShowOnQuote,0) ShowOnQuote,ISNULL(ShowOnJob,0) ShowOnJob,ISNULL(ShowOnInvoice,'') ShowOnInvoice,ISNULL(ShowOnStorage,0) ShowOnStorage,ISNULL(ShowOnCrate,0) ShowOnCrate, ISNULL(ShowOnPurchase,'') ShowOnPurchase FROM tblService", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblService")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' Rows are written as TAX_CODE elements, and each holds child elements TaxCodeID,
            ' TAX_CODE and TAX_RATE.
            adp = New SqlDataAdapter("select TaxCodeID,ISNULL(TAX_CODE,'') TAX_CODE,ISNULL(TAX_RATE,0) TAX_RATE FROM TAX_CODE ", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "TAX_CODE")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("select NominalCodeID,ISNULL(ACCOUNT_REF,'') ACCOUNT_REF,ISNULL(NAME,0) NAME,ISNULL(UseNominal,0) UseNominal,ISNULL(NominalTypeID,0) NominalTypeID, ISNULL(CostCode,'') CostCode,ISNULL(DepartmentCode,'') DepartmentCode FROM tblNominalCode ", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblNominalCode")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' Costs are averaged per vehicle type. NULLIF turns a zero divisor into NULL, so that
            ' row drops out of Avg instead of dividing by zero. For example, running costs summing
            ' to 3650 over 365 DaysUsed give 10 per day. COALESCE writes 0 when every row of a
            ' type was dropped. The RIGHT JOIN keeps vehicles without a fuel row, which only
            ' affect the fuel averages. The INNER JOIN means only types with at least one vehicle
            ' appear.
            adp = New SqlDataAdapter("SELECT tblVehicleType.VehicleTypeID,tblVehicleType.Description, COALESCE(Avg(([Deprecation] + [Maintainance] + [Insurance] + [RoadTax]) / NULLIF([DaysUsed], 0)), 0) AS CostPerDay, COALESCE( Avg([FuelCostPGallon]/NULLIF([AverageMPG],0)),0)  AS FuelCostPMile ,  COALESCE( Avg([FuelCostPLitre]/NULLIF([AverageKPL],0)),0) AS FuelCostPKM FROM (tblVehicleFuel RIGHT JOIN tblVehicle ON tblVehicleFuel.FuelID = tblVehicle.FuelID) INNER JOIN tblVehicleType ON tblVehicle.VehicleTypeID = tblVehicleType.VehicleTypeID GROUP BY tblVehicleType.VehicleTypeID, tblVehicleType.Description ORDER BY tblVehicleType.Description", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblVehicleTypeCost")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            ' Averages pay rates over active employees of active employee types, so a type with no
            ' active employees gets no row.
            adp = New SqlDataAdapter("SELECT tblEmployeeType.EmployeeTypeID,tblEmployeeType.Description,Avg(tblEmployee.NormalRate) AS AvgOfNormalRate, Avg(tblEmployee.OT1Rate) AS AvgOfOT1Rate,Avg(tblEmployee.OT2Rate) AS AvgOfOT2Rate,Avg(tblEmployee.Overnight) AS AvgOfOvernight FROM tblEmployeeType INNER JOIN tblEmployee ON tblEmployeeType.EmployeeTypeID = tblEmployee.EmployeeTypeID WHERE(((tblEmployeeType.Discontinue) = 0) And ((tblEmployee.Discontinued) = 0))  GROUP BY tblEmployeeType.EmployeeTypeID, tblEmployeeType.Description ORDER BY tblEmployeeType.Description", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblEmployeeTypeCost")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            adp = New SqlDataAdapter("select ID,QuoteSectionID,QuoteSectionShortDesc,QuoteSectionLongDesc,ISNULL(IncludedHeader,'') IncludedHeader, ISNULL(AdditionalHeader,'') AdditionalHeader FROM tblQuoteSection", sqlConnection)
            ds = New DataSet
            adp.Fill(ds, "tblQuoteSection")
            WriteToXmlWriter(ds)
            ds.Dispose()
            adp.Dispose()

            'Write End Element Root
            xmlWriter.WriteEndElement()

            ' The Root element is already closed, so the file holds the complete document once it
            ' is flushed. WriteEndDocument then has no open element left to close.
            xmlWriter.Flush()
            xmlWriter.WriteEndDocument()

            adp = Nothing

            'Create the zip archieve
            Dim bytes As Byte() = CreateZipFile(appointmentID)
            ' The bytes come from CreateZipFile for this appointment. The caller receives either
            ' these bytes or Nothing from the Catch below.
            Return bytes

        Catch ex As Exception
            ' The error is logged with its exception, and Nothing tells the caller that no archive
            ' was produced.
            log.Error("Error occured while creating xml file ", ex)
            Return Nothing
        Finally
            ' The writer is closed on success and on failure, so the file handle is released even
            ' when a query or write fails part way.
            If xmlWriter IsNot Nothing Then
                xmlWriter.Close()
            End If
            ' The field is cleared so that no later call can write into a closed writer left over
            ' from this run.
            xmlWriter = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Common sub routine to write the xml
    ''' </summary>
    ''' <param name="dataSet"></param>
    ''' <remarks></remarks>
    Private Sub WriteToXmlWriter(ByVal dataSet As DataSet)
        ' Writes one element per row, named after the DataTable, and inside it one child element
        ' per column with the value as text. Only the first table of the set is read, which
        ' matches the one result set each query returns. The columns are typed as Object, so
        ' DataType and the row indexer are resolved at run time, and ToString gives the column
        ' name.
        Try
            If dataSet Is Nothing Then Exit Sub

            ' An empty result writes nothing at all, not even an empty table element, so a reader
            ' must treat a missing element name as no rows.
            If dataSet.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If

            ' Every row gets its own element named after the table, so a table with three rows
            ' produces three sibling elements directly under Root.
            For Each dr As Object In dataSet.Tables(0).Rows
                xmlWriter.WriteStartElement(dataSet.Tables(0).TableName)

                For Each column As Object In dataSet.Tables(0).Columns

                    ' The rowguid and upsize_ts columns are left out of every table, and no
                    ' element is written for them.
                    If column.ToString = "rowguid" Or column.ToString = "upsize_ts" Then
                        Continue For
                    End If

                    xmlWriter.WriteStartElement(column.ToString)

                    ' Three DateTime columns of tblclient are formatted month first as MM/dd/yyyy
                    ' with no time part. Every other value, including dates in other tables, goes
                    ' through Convert.ToString and follows the current culture.
                    If column.DataType = Type.GetType("System.DateTime") And dataSet.Tables(0).TableName.ToLower = "tblclient" And (column.ToString = "RemovalPackDate" Or column.ToString = "RemovalDate" Or column.ToString = "RemovalDeliveryDate") Then

                        If Not IsDBNull(dr(column)) Then
                            xmlWriter.WriteString(Convert.ToDateTime(dr(column)).ToString("MM/dd/yyyy"))

                        Else
                            ' A null removal date still writes its element, with empty text, so
                            ' the element is always present for a client row.
                            xmlWriter.WriteString(String.Empty)

                        End If

                    Else
                        ' The value is read by column name here but by column object in the date
                        ' branch above, and both read the same cell.
                        xmlWriter.WriteString(Convert.ToString(dr(column.ToString)))

                    End If

                    xmlWriter.WriteEndElement()
                Next

                ' Closes the row element. The Root element stays open for the next table and is
                ' closed only by CreateXml.
                xmlWriter.WriteEndElement()
            Next
        Catch ex As Exception
            ' Errors are logged here and passed on, so CreateXml stops and returns Nothing
            ' instead of the archive.
            log.Error("Error occured inside WriteToXmlWriter ", ex)
            Throw
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Shows a wait cursor while the upload runs synchronously on the UI thread, then maps the
    ''' returned code to one of three messages.
    ''' </summary>
    Private Sub OnMoveManMobileJobsClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMoveManMobileJobs.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The job object is built once with the form's connection and logger and reused on every
        ' later click.
        If moveManMobileJob Is Nothing Then
            moveManMobileJob = New MoveManMobileJobs(sqlConnection, log)
        End If

        ' Any value other than Success and Failed is reported as no data to upload.
        Dim uploadResult As Integer = moveManMobileJob.UploadMoveManMobileJobData()

        ' Compares the integer result against the Result values. Success and Failed each have
        ' their own message, and any other value shows the no-data message.
        If uploadResult = Result.Success Then
            MessageBox.Show("MoveManMobile Jobs data uploaded successfully.")
        ElseIf uploadResult = Result.Failed Then
            MessageBox.Show("Failed to upload the MoveManMobile Jobs data.")
        Else
            MessageBox.Show("No Jobs Data found to upload.")
        End If

        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs the download and import on the UI thread with a wait cursor. Only Success counts as an
    ''' import, and every other code shows the failure warning.
    ''' </summary>
    Private Sub OnDownloadJobData(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdDownloadJobData.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            Dim downloadResult As Integer = moveManMobileJob.DownloadMoveManMobileJobData()
            ' Any result other than Success is reported as a failed import.
            If downloadResult = Result.Success Then
                MessageBox.Show("Job details has been imported successfully.", "MoveMan Job", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Failed to import the MoveMan Job data.", "MoveMan Job", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        Catch ex As Exception
            ' An exception is shown to the user with its message in an error box instead of being
            ' passed on.
            MessageBox.Show("Error details : " & ex.Message, "MoveMan Job", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' The cursor is restored in Finally, so it returns to normal after success, failure or
            ' an exception.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

End Class
