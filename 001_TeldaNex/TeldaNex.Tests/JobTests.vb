Imports System.IO
Imports Xunit

''' <summary>MoveManMobileJobs: job data up per job date, crew records down into the job tables.</summary>
Public Class JobTests

    ''' <summary>
    ''' Job dates are placed at -8, -7, 14 and 15 days. The inner two sit on the edges of the upload
    ''' window and the outer two lie just past it, so a window that is one day too wide or too
    ''' narrow makes the test fail.
    ''' </summary>
    <Fact>
    Public Sub UploadsTheJobDataOfEachJobDateFromSevenDaysBackToFourteenAhead()
        ' Insert returns the SCOPE_IDENTITY of the new row, so job is the JobID that the rows in
        ' the uploaded zips must carry.
        Dim job = Insert("tblJob", "JobRefID", "J-UP", "Surname", "Mover")
        ' Turns a day offset into the path of the zip that the server keeps for one job date,
        ' named by that date in yyyy-MM-dd form. For example, -7 gives the file named for the date
        ' a week before today.
        Dim jobsZip = Function(days As Integer) Path.Combine(MoverFolder("jobs"), Today.AddDays(days).ToString("yyyy-MM-dd") & ".zip")
        For Each days In {-8, -7, 14, 15}
            Insert("tblJobDate", "JobID", job, "JobDate", Today.AddDays(days))
            ' Any earlier run may have left a zip for the same date. Deleting it first means a
            ' file found after the tick was written by this tick.
            File.Delete(jobsZip(days))
        Next

        ' Tick first puts the mover id into tblPreferences, then lets the service's timer fire
        ' once and waits for the handler to finish.
        Tick()

        Assert.False(File.Exists(jobsZip(-8)))
        Assert.False(File.Exists(jobsZip(15)))
        For Each days In {-7, 14}
            ' ZipXml requires the zip to hold exactly one entry and returns its root element.
            Dim jobData = ZipXml(jobsZip(days))
            ' Other jobs may share the date, so this looks for any tblJob row that has this JobID
            ' and a JobDate starting with that day, rather than expecting a single row.
            Assert.Contains(jobData.<tblJob>, Function(row) row.<JobID>.Value = job.ToString() AndAlso row.<JobDate>.Value.StartsWith(Today.AddDays(days).ToString("yyyy-MM-dd")))
        Next
    End Sub

    <Fact>
    Public Sub DownloadsCrewRecordsIntoTheJobTablesAndAcknowledgesEach()
        ' Mover leaves 5005 as the only non-zero tblPreferences row. Each crew record carries it
        ' as MoverCompanyID.
        Dim mover = TestData.Mover()
        Dim job = Insert("tblJob", "JobRefID", "J-CREW", "Surname", "Mover")
        Dim jobDate = Insert("tblJobDate", "JobID", job, "JobDate", Today.AddDays(40))
        ' This material row is the one that the crew record's JobMaterialID names, so its counts
        ' are overwritten by the tick.
        Dim material = Insert("tblJobDateMaterial", "JobDateID", jobDate, "MaterialID", 1, "NumberOf", 1)
        ' The job id is built into the text so that the tblVehicleLog row this test causes can be
        ' found by Description alone among rows from other runs.
        Dim defect = "Brake light, job " & job
        ' Each PutCrewRecord writes crew/table/id.xml. Here the id is the job id, which fixes the
        ' name of the acknowledgement file checked at the end.
        PutCrewRecord("tblMoveManMobileJob", job, "MoveManMobileJobID", job, "MoverCompanyID", mover, "JobID", job,
                      "ShippingContainerNo", "CONT-7", "ContainerSealNo", "SEAL-3", "NumberPieces", 12, "NumberCases", 4,
                      "JobNotes", "Piano first", "QualityClientFeedback", "Very careful")
        ' The crew times carry a full date and time, but only the time of day is expected to reach
        ' tblJobDate.
        PutCrewRecord("tblMoveManMobileJobDate", jobDate, "MoveManMobileJobDateID", jobDate, "MoverCompanyID", mover, "JobID", job, "JobDateID", jobDate,
                      "TimeDepot", New Date(2026, 12, 14, 7, 15, 0), "TimeStart", New Date(2026, 12, 14, 8, 0, 5),
                      "TimeFinish", New Date(2026, 12, 14, 16, 30, 0), "TimeFinishDepot", New Date(2026, 12, 14, 17, 45, 0))
        ' Four different counts are sent so that any two columns swapped in the import would show
        ' up.
        PutCrewRecord("tblMoveManMobileJobDateMaterial", material, "MoveManMobileJobDateMaterialID", material, "MoverCompanyID", mover,
                      "JobMaterialID", material, "JobDateID", jobDate, "MaterialID", 1,
                      "NumberOfPurchased", 2, "NumberOfSupplied", 5, "NumberOf", 4, "NumberOfReturned", 1)
        ' The record carries no JobID. It is filed under the job id only to give the file a unique
        ' name.
        PutCrewRecord("tblMoveManMobileJobVehicleLog", job, "MoveManMobileVehicleLogID", job, "MoverCompanyID", mover, "VehicleID", 3,
                      "Description", defect, "LogDate", New Date(2026, 12, 14, 18, 0, 0), "EmployeeID", 5, "LogEmployeeID", 6,
                      "VehicleLogPriorityID", 2, "Notes", "Replace bulb")
        ' The column name QuailtyControlQuestionID is spelled as the record and the table use it.
        PutCrewRecord("tblMoveManMobileJobQualityControl", job, "JobQualityControlID", job, "JobID", job, "MoverCompanyID", mover,
                      "QuailtyControlQuestionID", 2, "JobQualityControlQuestion", "Floors protected?", "JobQualityControlAnswer", "Yes",
                      "JobQualityControlAnswerScore", 9)

        Tick()

        ' Row fails unless the query finds exactly one row.
        Dim jobRow = Row("SELECT * FROM tblJob WHERE JobID = @p0", job)
        ' The crew's JobNotes is expected in the Schedule column of tblJob, not in a column of the
        ' same name.
        Assert.Equal({"CONT-7", "SEAL-3", "Piano first", "Very careful"},
                     {CStr(jobRow("ShippingContainerNo")), CStr(jobRow("ContainerSealNo")), CStr(jobRow("Schedule")), CStr(jobRow("QualityClientFeedback"))})
        Assert.Equal({12, 4}, {CInt(jobRow("NumberPieces")), CInt(jobRow("NumberCases"))})
        ' Crew times keep their time of day on 1899-12-30.
        Dim dateRow = Row("SELECT * FROM tblJobDate WHERE JobDateID = @p0", jobDate)
        ' Each time keeps its hours, minutes and seconds (8:00:05 keeps its 5 seconds), while its
        ' date part is replaced by the base day.
        Assert.Equal({New Date(1899, 12, 30, 7, 15, 0), New Date(1899, 12, 30, 8, 0, 5), New Date(1899, 12, 30, 16, 30, 0), New Date(1899, 12, 30, 17, 45, 0)},
                     {CDate(dateRow("TimeDepot")), CDate(dateRow("TimeStart")), CDate(dateRow("TimeFinish")), CDate(dateRow("TimeFinishDepot"))})
        Dim materialRow = Row("SELECT * FROM tblJobDateMaterial WHERE JobMaterialID = @p0", material)
        ' The counts were sent as whole numbers but are read back with CDbl, so they are compared
        ' as doubles.
        Assert.Equal({2.0, 5.0, 4.0, 1.0}, {CDbl(materialRow("NumberOfPurchased")), CDbl(materialRow("NumberOfSupplied")), CDbl(materialRow("NumberOf")), CDbl(materialRow("NumberOfReturned"))})
        ' The vehicle log row is matched on the Description that holds the job id, because the row
        ' gets its own new identity.
        Dim logRow = Row("SELECT * FROM tblVehicleLog WHERE Description = @p0", defect)
        Assert.Equal({3, 5, 6, 2}, {CInt(logRow("VehicleID")), CInt(logRow("EmployeeID")), CInt(logRow("LogEmployeeID")), CInt(logRow("VehicleLogPriorityID"))})
        ' Unlike the crew times, LogDate keeps its full date and time.
        Assert.Equal(New Date(2026, 12, 14, 18, 0, 0), CDate(logRow("LogDate")))
        Assert.Equal("Replace bulb", CStr(logRow("Notes")))
        Dim answer = Row("SELECT * FROM tblJobQualityControl WHERE JobID = @p0", job)
        ' Every value is read with CStr, so the numeric question id and score are compared as the
        ' strings 2 and 9.
        Assert.Equal({"2", "Floors protected?", "Yes", "9"},
                     {CStr(answer("QuailtyControlQuestionID")), CStr(answer("JobQualityControlQuestion")), CStr(answer("JobQualityControlAnswer")), CStr(answer("JobQualityControlAnswerScore"))})

        ' Each record acknowledged on the server.
        For Each record In {("tblMoveManMobileJob", job), ("tblMoveManMobileJobDate", jobDate), ("tblMoveManMobileJobDateMaterial", material),
                            ("tblMoveManMobileJobVehicleLog", job), ("tblMoveManMobileJobQualityControl", job)}
            ' The message argument is the table name, so a failure shows which record was not
            ' acknowledged.
            Assert.True(File.Exists(Path.Combine(MoverFolder("crew", record.Item1, "acknowledged"), record.Item2 & ".xml")), record.Item1)
            ' The record must be moved out of the crew folder, not copied, or it would be read
            ' again on the next tick.
            Assert.False(File.Exists(Path.Combine(MoverFolder("crew", record.Item1), record.Item2 & ".xml")), record.Item1)
        Next
    End Sub

End Class
