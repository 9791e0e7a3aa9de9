Imports System.IO
Imports Xunit

Public Class JobTests

    ''' <summary>
    ''' This mover id is separate from the 7002 that the appointment tests use. UseMover clears only
    ''' its own folder.
    ''' </summary>
    Private Const Mover As Integer = 7004

    Private Function NewJob(ByVal schedule As String) As Integer
        ' JobTypeID 0 and Cancelled 0 are fixed here. Only Schedule varies, and the download test
        ' checks that crew notes are appended to it.
        Return Data.Insert("INSERT INTO tblJob(JobRefID, JobTypeID, Cancelled, Surname, Schedule) VALUES ('J-7004', 0, 0, 'Crewtest', @p0)", schedule)
    End Function

    Private Function NewJobDate(ByVal jobID As Integer, ByVal day As Date) As Integer
        Return Data.Insert("INSERT INTO tblJobDate(JobID, JobDate, Cancelled) VALUES (@p0, @p1, 0)", jobID, day)
    End Function

    <Fact>
    Public Sub UploadSendsJobDataOfEachDateFromSevenDaysBackToFourteenAhead()
        Dim folder As String = Path.Combine(Data.UseMover(Mover), "jobs")
        Dim jobID As Integer = NewJob("")
        ' The offsets sit on both sides of each edge of the window: -7 and 14 are inside it, -8
        ' and 15 are just outside. So the test checks both boundaries on both sides.
        For Each offset In {-8, -7, 14, 15}
            NewJobDate(jobID, Date.Today.AddDays(offset))
        Next

        Using ui As New Dialogs(), form = ui.OpenMain()
            form.cmdMoveManMobileJobs.PerformClick()
            Assert.Equal({"MoveManMobile Jobs data uploaded successfully."}, ui.Messages)
        End Using

        ' There is one zip per calendar day, named yyyy-MM-dd.zip. For example, offset -7 taken
        ' from today maps to the file for the day a week ago.
        Dim file As Func(Of Integer, String) = Function(offset) Path.Combine(folder, Date.Today.AddDays(offset).ToString("yyyy-MM-dd") & ".zip")
        Assert.False(IO.File.Exists(file(-8)))
        Assert.False(IO.File.Exists(file(15)))
        For Each offset In {-7, 14}
            ' The zip ends with its end-of-central-directory record (22 bytes, no comment): no byte after it.
            Dim bytes() As Byte = IO.File.ReadAllBytes(file(offset))
            ' This compares the four bytes that sit exactly 22 bytes before the end of the file.
            Assert.Equal({&H50, &H4B, &H5, &H6}, bytes.Skip(bytes.Length - 22).Take(4).Select(Function(b) CInt(b)))
            ' Single fails if the job appears in that day's zip more than once or not at all, so
            ' each date is exported exactly one time.
            Dim job = Data.ZipXml(file(offset)).Root.Elements("tblJob").Single(Function(e) e.Element("JobID").Value = CStr(jobID))
            ' The exported JobDate is the day's date with a midnight time, written as "yyyy-MM-dd
            ' 00:00:00".
            Assert.Equal(Date.Today.AddDays(offset).ToString("yyyy-MM-dd 00:00:00"), job.Element("JobDate").Value)
        Next
    End Sub

    <Fact>
    Public Sub DownloadBringsCrewRecordsInAndAcknowledgesEachWithoutUploadFirst()
        Dim crew As String = Path.Combine(Data.UseMover(Mover), "crew")
        Dim jobID As Integer = NewJob("Office note")
        Dim jobDateID As Integer = NewJobDate(jobID, Date.Today)
        Dim materialID As Integer = Data.Insert("INSERT INTO tblMaterial(Description, Discontinued) VALUES ('Box', 0)")
        Dim jobMaterialID As Integer = Data.Insert("INSERT INTO tblJobDateMaterial(JobDateID, MaterialID, NumberOf) VALUES (@p0, @p1, 1)", jobDateID, materialID)
        Dim vehicleID As Integer = Data.Insert("INSERT INTO tblVehicle(RegistrationNo, Description, Discontinued) VALUES ('AB12 CDE', 'Van', 0)")
        ' Every crew record is written to crew/<table>/700401.xml, because Mover & "01"
        ' concatenates to "700401".
        Dim record As Func(Of String, String) = Function(table) Path.Combine(crew, table, Mover & "01.xml")
        Data.WriteRecord(record("tblMoveManMobileJob"), "tblMoveManMobileJob", "MoveManMobileJobID", Mover & "01", "MoverCompanyID", Mover, "JobID", jobID,
                         "ShippingContainerNo", "C-1", "ContainerSealNo", "S-1", "NumberPieces", 12, "NumberCases", 3, "JobNotes", " Crew done", "QualityClientFeedback", "Happy")
        Data.WriteRecord(record("tblMoveManMobileJobDate"), "tblMoveManMobileJobDate", "MoveManMobileJobDateID", Mover & "01", "MoverCompanyID", Mover, "JobID", jobID,
                         "JobDateID", jobDateID, "TimeDepot", "2026-12-15T07:30:00", "TimeStart", "2026-12-15T08:15:40", "TimeFinish", "2026-12-15T16:00:00", "TimeFinishDepot", "2026-12-15T17:00:00")
        Data.WriteRecord(record("tblMoveManMobileJobDateMaterial"), "tblMoveManMobileJobDateMaterial", "MoveManMobileJobDateMaterialID", Mover & "01", "MoverCompanyID", Mover,
                         "JobMaterialID", jobMaterialID, "JobDateID", jobDateID, "MaterialID", materialID, "NumberOfPurchased", 2, "NumberOfSupplied", 6, "NumberOf", 5, "NumberOfReturned", 1)
        Data.WriteRecord(record("tblMoveManMobileJobVehicleLog"), "tblMoveManMobileJobVehicleLog", "MoveManMobileVehicleLogID", Mover & "01", "MoverCompanyID", Mover,
                         "VehicleID", vehicleID, "Description", "Flat tyre", "LogDate", "2026-12-15T09:00:00", "EmployeeID", 1, "LogEmployeeID", 1, "VehicleLogPriorityID", 1, "Notes", "Front left")
        Data.WriteRecord(record("tblMoveManMobileJobQualityControl"), "tblMoveManMobileJobQualityControl", "JobQualityControlID", Mover & "01", "JobID", jobID, "MoverCompanyID", Mover,
                         "QuailtyControlQuestionID", 2, "JobQualityControlQuestion", "On time?", "JobQualityControlAnswer", "Yes", "JobQualityControlAnswerScore", 4)

        Using ui As New Dialogs(), form = ui.OpenMain()
            form.cmdDownloadJobData.PerformClick()
            Assert.Equal({"Job details has been imported successfully."}, ui.Messages)
        End Using

        ' The expected value is the old Schedule followed directly by the crew's JobNotes. The
        ' space between them comes from the leading space in " Crew done".
        Assert.Equal("Office note Crew done", Data.Scalar("SELECT Schedule FROM tblJob WHERE JobID = @p0", jobID))
        Assert.Equal(12, CInt(Data.Scalar("SELECT NumberPieces FROM tblJob WHERE JobID = @p0 AND ShippingContainerNo = 'C-1' AND QualityClientFeedback = 'Happy'", jobID)))
        ' Only the time of day from the crew's TimeStart is kept. Its date part is replaced by the
        ' fixed base day that this assertion names.
        Assert.Equal(New Date(1899, 12, 30, 8, 15, 40), CDate(Data.Scalar("SELECT TimeStart FROM tblJobDate WHERE JobDateID = @p0", jobDateID)))
        ' NumberOf takes the crew's 5, not the 1 that was inserted. The row is found by its own
        ' JobMaterialID, which the crew record carried.
        Assert.Equal(5.0, CDbl(Data.Scalar("SELECT NumberOf FROM tblJobDateMaterial WHERE JobMaterialID = @p0 AND NumberOfReturned = 1", jobMaterialID)))
        Assert.Equal(1, CInt(Data.Scalar("SELECT COUNT(*) FROM tblVehicleLog WHERE VehicleID = @p0 AND Description = 'Flat tyre' AND Notes LIKE 'Front left'", vehicleID)))
        Assert.Equal(4, CInt(Data.Scalar("SELECT JobQualityControlAnswerScore FROM tblJobQualityControl WHERE JobID = @p0 AND JobQualityControlAnswer = 'Yes'", jobID)))
        For Each table In {"tblMoveManMobileJob", "tblMoveManMobileJobDate", "tblMoveManMobileJobDateMaterial", "tblMoveManMobileJobVehicleLog", "tblMoveManMobileJobQualityControl"}
            ' Each of the five crew records must end up in an "acknowledged" subfolder under its
            ' table folder, with the same file name. This holds even though no upload ran first.
            Assert.True(File.Exists(Path.Combine(crew, table, "acknowledged", Mover & "01.xml")), table)
        Next
    End Sub

End Class
