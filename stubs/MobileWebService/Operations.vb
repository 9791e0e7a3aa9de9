' Stand-in for the mobile web service (not the real thing): the work of each operation the programs
' call, done on files in the data folder. Layout, per mover company id:
'   <data>/<mover>/appointments/<appointmentID>.xml   appointment (mover, id, date, details, email, file)
'   <data>/<mover>/appointments/<appointmentID>.zip   its survey-data zip
'   <data>/<mover>/surveys/<name>.zip                 finished survey left by a tablet; done/ once renamed
'   <data>/<mover>/jobs/<yyyy-MM-dd>.zip              job data uploaded for that date
'   <data>/<mover>/crew/<TableName>/<id>.xml          crew record; acknowledged/ once acknowledged

Imports System.Globalization
Imports System.IO
Imports System.Xml
Imports System.Xml.Linq

Namespace MobileWebService

    Module Operations

        Public DataFolder As String
        ReadOnly Xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"

        ''' <summary>Crew tables and their fields, in the order of the client's proxy classes.</summary>
        ReadOnly CrewTables As New Dictionary(Of String, String()) From {
            {"tblMoveManMobileJob", {"MoveManMobileJobID", "MoverCompanyID", "JobID", "ShippingContainerNo", "ContainerSealNo", "NumberPieces", "NumberCases", "MoverUpdated", "JobNotes", "QualityClientFeedback"}},
            {"tblMoveManMobileJobDate", {"MoveManMobileJobDateID", "MoverCompanyID", "JobID", "JobDateID", "TimeDepot", "TimeStart", "TimeFinish", "TimeFinishDepot", "MoverUpdated"}},
            {"tblMoveManMobileJobDateMaterial", {"MoveManMobileJobDateMaterialID", "MoverCompanyID", "JobMaterialID", "JobDateID", "MaterialID", "NumberOfPurchased", "NumberOfSupplied", "NumberOf", "NumberOfReturned", "MoverUpdated"}},
            {"tblMoveManMobileJobVehicleLog", {"MoveManMobileVehicleLogID", "MoverCompanyID", "VehicleID", "Description", "LogDate", "EmployeeID", "LogEmployeeID", "VehicleLogPriorityID", "Notes", "MoverUpdated"}},
            {"tblMoveManMobileJobQualityControl", {"JobQualityControlID", "JobID", "MoverCompanyID", "QuailtyControlQuestionID", "JobQualityControlQuestion", "JobQualityControlAnswer", "JobQualityControlAnswerScore", "MoverUpdated"}}}

        Function Run(operation As String, w As XElement) As Object
            Select Case operation
                Case "CheckAppointmentByAppIDAndMoverID"
                    Return File.Exists(AppointmentFile(Int(w, "companyID"), Int(w, "appointmentID")))
                Case "NewUpload"
                    Dim stored = StoreAppointment(w, True)
                    Return If(stored Is Nothing, $"Appointment {Int(w, "appointmentID")} uploaded without survey data.",
                              $"Appointment {Int(w, "appointmentID")} uploaded successfully, stored as {stored}")
                Case "UpdateAppointmentDetails"
                    Dim stored = StoreAppointment(w, False)
                    Return $"Appointment {Int(w, "appointmentID")} updated successfully" & If(stored Is Nothing, "", $", stored as {stored}")
                Case "CompareAppointments"
                    Return CompareAppointments(w.Element(Tns + "appointmentDetails"), Int(w, "moverCompanyID"))
                Case "DeleteAppointmentsByList_New"
                    Return DeleteAppointments(Int(w, "moverCompanyID"), Text(w, "appointmentIDList"), Text(w, "currentDate"))
                Case "DeleteAppointmentsByNoList_New"
                    Return DeleteAppointments(Int(w, "moverCompanyID"), "", Text(w, "currentDate"))
                Case "GetTabletUploadedFiles"
                    Dim folder = Path.Combine(MoverFolder(Int(w, "moverCompanyID")), "surveys")
                    If Not Directory.Exists(folder) Then Return New String() {}
                    Return Directory.GetFiles(folder, "*.zip").Select(Function(f) Path.GetFileName(f)).OrderBy(Function(n) n, StringComparer.Ordinal).ToArray()
                Case "GetTabletUploadedFileData"
                    Dim found = FindInMovers(Path.Combine("surveys", Path.GetFileName(Text(w, "fileName"))))
                    Return If(found Is Nothing, Nothing, File.ReadAllBytes(found))
                Case "RenameSurveyDataFile"
                    Dim allFound = True
                    For Each name In w.Element(Tns + "fileName").Elements().Select(Function(e) Path.GetFileName(e.Value))
                        allFound = MoveInto(FindInMovers(Path.Combine("surveys", name)), "done") AndAlso allFound
                    Next
                    Return allFound
                Case "MoveManMobileJobUpload"
                    Dim data = Text(w, "dataFile")
                    If data Is Nothing Then Throw New Exception("No job data file was sent.")
                    Dim folder = Path.Combine(MoverFolder(Int(w, "moverCompanyID")), "jobs")
                    Directory.CreateDirectory(folder)
                    File.WriteAllBytes(Path.Combine(folder, Wall(Text(w, "jobDate")).Substring(0, 10) & Extension(Text(w, "fileExtension"))), Convert.FromBase64String(data))
                    Return "success"
                Case "GetMoveManMobileJobList"
                    Return CrewRecords(Int(w, "moverCompanyID"), "tblMoveManMobileJob")
                Case "GetMoveManMobileJobDateList"
                    Return CrewRecords(Int(w, "moverCompanyID"), "tblMoveManMobileJobDate")
                Case "GetMoveManMobileJobDateMaterialList"
                    Return CrewRecords(Int(w, "moverCompanyID"), "tblMoveManMobileJobDateMaterial")
                Case "GetMoveManMobileJobVehicleLog"
                    Return CrewRecords(Int(w, "moverCompanyID"), "tblMoveManMobileJobVehicleLog")
                Case "GetMoveManMobileJobQuestions"
                    Return CrewRecords(Int(w, "moverCompanyID"), "tblMoveManMobileJobQualityControl")
                Case "UpdateDownloadSuccessToMoveMan"
                    Dim table = Text(w, "tableName")
                    If table Is Nothing OrElse Not CrewTables.ContainsKey(table) Then Throw New Exception($"Unknown table name: {table}")
                    Return MoveInto(FindInMovers(Path.Combine("crew", table, Int(w, "id") & ".xml")), "acknowledged")
            End Select
            Throw New Exception($"Operation not answered by this stand-in: {operation}")
        End Function

        ' ---- appointments ----

        ''' <summary>Writes the appointment file and its zip; returns the zip's name, or Nothing when no file came.</summary>
        Function StoreAppointment(w As XElement, withVersions As Boolean) As String
            Dim mover = Int(w, "moverCompanyID"), id = Int(w, "appointmentID")
            Directory.CreateDirectory(Path.GetDirectoryName(AppointmentFile(mover, id)))
            Dim zipName As String = Nothing
            Dim data = Text(w, "uploadedFile")
            If Not String.IsNullOrEmpty(data) Then
                zipName = id & Extension(Text(w, "uploadedFileExt"))
                File.WriteAllBytes(Path.Combine(MoverFolder(mover), "appointments", zipName), Convert.FromBase64String(data))
            ElseIf File.Exists(AppointmentFile(mover, id)) Then
                zipName = XElement.Load(AppointmentFile(mover, id)).Element("uploadedFile")?.Value
                If zipName = "" Then zipName = Nothing
            End If
            Dim appointment As New XElement("appointment",
                New XElement("moverCompanyID", mover),
                New XElement("appointmentID", id),
                New XElement("appointmentDate", Text(w, "appointmentDate")),
                New XElement("appointmentDetails", If(Text(w, "appointmentDetails"), "")),
                New XElement("emailAddress", If(Text(w, "emailAddress"), "")),
                New XElement("uploadedFile", If(zipName, "")))
            If withVersions Then
                appointment.Add(New XElement("tabletVersion", If(Text(w, "tabletVersion"), "")),
                                New XElement("linkerVersion", If(Text(w, "linkerVersion"), "")))
            End If
            Using writer = XmlWriter.Create(AppointmentFile(mover, id), New XmlWriterSettings With {.Indent = True, .NewLineHandling = NewLineHandling.Entitize, .Encoding = New Text.UTF8Encoding(False)})
                appointment.Save(writer)
            End Using
            Return zipName
        End Function

        ''' <summary>
        ''' The DataSet (schema, then diffgram) holds one row per appointment with columns ID, Date,
        ''' Text, starttime and Email. Returns the IDs held for the mover whose date (Date's day plus
        ''' starttime's time of day), text or email differ from what is stored.
        ''' </summary>
        Function CompareAppointments(dataSet As XElement, mover As Integer) As Integer()
            Dim changed As New List(Of Integer)
            Dim diffgram = dataSet?.Descendants().FirstOrDefault(Function(e) e.Name.LocalName = "diffgram")
            Dim tableData = diffgram?.Elements().FirstOrDefault(Function(e) e.Name.Namespace <> diffgram.Name.Namespace)
            If tableData Is Nothing Then Return changed.ToArray()
            For Each row In tableData.Elements()
                Dim id = Integer.Parse(Column(row, "ID"))
                If Not File.Exists(AppointmentFile(mover, id)) Then Continue For
                Dim stored = XElement.Load(AppointmentFile(mover, id))
                Dim day = Wall(Column(row, "Date"))
                Dim start = If(Column(row, "starttime") Is Nothing, day, Wall(Column(row, "starttime")))
                Dim rowDate = day.Substring(0, 10) & start.Substring(10)
                If rowDate <> Wall(stored.Element("appointmentDate").Value) OrElse
                   Lines(Column(row, "Text")) <> Lines(stored.Element("appointmentDetails").Value) OrElse
                   Lines(Column(row, "Email")) <> Lines(stored.Element("emailAddress").Value) Then
                    changed.Add(id)
                End If
            Next
            Return changed.ToArray()
        End Function

        ''' <summary>Deletes the mover's appointments dated on or after currentDate whose ID is not in the list.</summary>
        Function DeleteAppointments(mover As Integer, idList As String, currentDate As String) As Integer()
            Dim keep = If(idList, "").Split(","c).Select(Function(s) s.Trim()).Where(Function(s) s <> "").ToList()
            Dim fromDay = Wall(currentDate).Substring(0, 10)
            Dim deleted As New List(Of Integer)
            Dim folder = Path.Combine(MoverFolder(mover), "appointments")
            If Not Directory.Exists(folder) Then Return deleted.ToArray()
            For Each storedFile In Directory.GetFiles(folder, "*.xml")
                Dim stored = XElement.Load(storedFile)
                Dim id = stored.Element("appointmentID").Value
                If String.CompareOrdinal(Wall(stored.Element("appointmentDate").Value).Substring(0, 10), fromDay) >= 0 AndAlso Not keep.Contains(id) Then
                    Dim zipName = stored.Element("uploadedFile").Value
                    If zipName <> "" Then File.Delete(Path.Combine(folder, zipName))
                    File.Delete(storedFile)
                    deleted.Add(Integer.Parse(id))
                End If
            Next
            deleted.Sort()
            Return deleted.ToArray()
        End Function

        ' ---- crew records ----

        ''' <summary>The mover's records of one crew table not yet acknowledged, fields in proxy-class order.</summary>
        Function CrewRecords(mover As Integer, table As String) As List(Of XElement)
            Dim records As New List(Of XElement)
            Dim folder = Path.Combine(MoverFolder(mover), "crew", table)
            If Not Directory.Exists(folder) Then Return records
            For Each recordFile In Directory.GetFiles(folder, "*.xml").OrderBy(Function(f) Integer.Parse(Path.GetFileNameWithoutExtension(f)))
                Dim source = XElement.Load(recordFile)
                Dim record As New XElement(Tns + table)
                For Each field In CrewTables(table)
                    Dim value = source.Elements().FirstOrDefault(Function(e) e.Name.LocalName = field)
                    If value Is Nothing Then Continue For
                    If value.Attribute(Xsi + "nil")?.Value = "true" Then
                        record.Add(New XElement(Tns + field, New XAttribute(Xsi + "nil", "true")))
                    Else
                        record.Add(New XElement(Tns + field, value.Value))
                    End If
                Next
                records.Add(record)
            Next
            Return records
        End Function

        ' ---- helpers ----

        Function MoverFolder(mover As Integer) As String
            Return Path.Combine(DataFolder, mover.ToString(CultureInfo.InvariantCulture))
        End Function

        Function AppointmentFile(mover As Integer, id As Integer) As String
            Return Path.Combine(MoverFolder(mover), "appointments", id & ".xml")
        End Function

        ''' <summary>The first mover folder holding this relative path, or Nothing.</summary>
        Function FindInMovers(relativePath As String) As String
            Return Directory.GetDirectories(DataFolder).Select(Function(d) Path.Combine(d, relativePath)).FirstOrDefault(Function(p) File.Exists(p))
        End Function

        ''' <summary>Moves a file into a subfolder beside it (marks it done); False when there is no file.</summary>
        Function MoveInto(filePath As String, subfolder As String) As Boolean
            If filePath Is Nothing Then Return False
            Dim target = Path.Combine(Path.GetDirectoryName(filePath), subfolder)
            Directory.CreateDirectory(target)
            File.Move(filePath, Path.Combine(target, Path.GetFileName(filePath)), True)
            Return True
        End Function

        ''' <summary>A request parameter's text; Nothing when absent or nil.</summary>
        Function Text(w As XElement, name As String) As String
            Dim e = w.Elements().FirstOrDefault(Function(x) x.Name.LocalName = name)
            If e Is Nothing OrElse e.Attribute(Xsi + "nil")?.Value = "true" Then Return Nothing
            Return e.Value
        End Function

        Function Int(w As XElement, name As String) As Integer
            Dim value = Text(w, name)
            If value Is Nothing Then Throw New Exception($"Missing parameter {name}")
            Return Integer.Parse(value, CultureInfo.InvariantCulture)
        End Function

        ''' <summary>A DataSet row's column value by name, any letter case; Nothing when the column is null.</summary>
        Function Column(row As XElement, name As String) As String
            Return row.Elements().FirstOrDefault(Function(e) String.Equals(e.Name.LocalName, name, StringComparison.OrdinalIgnoreCase))?.Value
        End Function

        ''' <summary>The wall-clock part of an xs:dateTime (yyyy-MM-ddTHH:mm:ss), offset and fraction dropped.</summary>
        Function Wall(value As String) As String
            If value Is Nothing Then Throw New Exception("Missing date")
            If value.Length >= 19 AndAlso value(10) = "T"c Then Return value.Substring(0, 19)
            Return DateTime.Parse(value, CultureInfo.InvariantCulture).ToString("yyyy-MM-dd'T'HH:mm:ss", CultureInfo.InvariantCulture)
        End Function

        Function Lines(value As String) As String
            Return If(value, "").Replace(vbCrLf, vbLf).Replace(vbCr, vbLf)
        End Function

        Function Extension(ext As String) As String
            If String.IsNullOrEmpty(ext) Then Return ".zip"
            Return If(ext.StartsWith("."), ext, "." & ext)
        End Function

    End Module

End Namespace
