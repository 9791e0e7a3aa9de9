Imports System.IO
Imports Xunit

''' <summary>InsertAppointments and UpdateOrDeleteAppointments, under the mover id the tick reads from tblPreferences.</summary>
Public Class AppointmentTests

    <Fact>
    Public Sub UploadsEachAppointmentOfTheNext30DaysNotYetOnTheServerWithItsSurveyData()
        Dim soon = NewAppointment(Today.AddDays(30), "Survey at Elm Road")
        Dim tooLate = NewAppointment(Today.AddDays(31), "Survey at Oak Road")
        Dim held = NewAppointment(Today.AddDays(2), "Survey at Ash Lane")
        PutServerAppointment(held, Today.AddDays(2), "Survey at Ash Lane")
        Dim heldBefore = File.ReadAllText(ServerAppointment(held))

        Tick()

        ' Stored under the mover id of tblPreferences.
        Dim stored = XElement.Load(ServerAppointment(soon))
        Assert.Equal(Today.AddDays(30).ToString("yyyy-MM-dd") & "T10:30:00", stored.<appointmentDate>.Value.Substring(0, 19))
        Assert.Equal("Survey at Elm Road", stored.<appointmentDetails>.Value)
        Assert.Equal(SurveyorEmail, stored.<emailAddress>.Value)
        ' Its survey-data zip holds the XML of CreateXML: the appointment and its client.
        Dim surveyData = ZipXml(Path.Combine(MoverFolder("appointments"), stored.<uploadedFile>.Value))
        Assert.Equal(soon.ToString(), surveyData.<tblAppointmentDiary>.<ID>.Value)
        Assert.Equal(Scalar("SELECT ClientID FROM tblAppointmentDiary WHERE ID = @p0", soon).ToString(), surveyData.<tblClient>.<ClientID>.Value)

        Assert.False(File.Exists(ServerAppointment(tooLate)))
        ' One the server already holds is not uploaded again.
        Assert.Equal(heldBefore, File.ReadAllText(ServerAppointment(held)))
        Assert.False(File.Exists(Path.Combine(MoverFolder("appointments"), held & ".zip")))
    End Sub

    <Fact>
    Public Sub ChangedAppointmentsAreSentAgainAndRemovedOnesDeletedOnTheServer()
        Dim changed = NewAppointment(Today.AddDays(4), "Survey at Mill Street")
        PutServerAppointment(changed, Today.AddDays(4), "Survey at Old Street")
        ' Not in the database (any more): one still to come, one past.
        Dim removed = changed + 1000000, past = changed + 2000000
        PutServerAppointment(removed, Today.AddDays(5), "Cancelled survey")
        PutServerAppointment(past, Today.AddDays(-1), "Done survey")

        Tick()

        Dim stored = XElement.Load(ServerAppointment(changed))
        Assert.Equal("Survey at Mill Street", stored.<appointmentDetails>.Value)
        Assert.Equal(changed.ToString(), ZipXml(Path.Combine(MoverFolder("appointments"), stored.<uploadedFile>.Value)).<tblAppointmentDiary>.<ID>.Value)
        Assert.False(File.Exists(ServerAppointment(removed)))
        Assert.True(File.Exists(ServerAppointment(past)))
    End Sub

    <Fact>
    Public Sub ChangedAndRemovedAppointmentsAreSentWhenTheirSurveyDataCannotBeWritten()
        Dim changed = NewAppointment(Today.AddDays(6), "Survey at Kiln Lane")
        PutServerAppointment(changed, Today.AddDays(6), "Survey at Old Lane")
        Dim removed = changed + 1000000
        PutServerAppointment(removed, Today.AddDays(7), "Cancelled survey")
        ' A file where the survey-data folder goes (the program may have left the folder): CreateXML fails.
        If Directory.Exists(Service1.directoryPath) Then Directory.Delete(Service1.directoryPath, True)
        File.WriteAllText(Service1.directoryPath, "")
        Try
            Tick()
        Finally
            File.Delete(Service1.directoryPath)
        End Try

        Assert.Equal("Survey at Kiln Lane", XElement.Load(ServerAppointment(changed)).<appointmentDetails>.Value)
        Assert.False(File.Exists(ServerAppointment(removed)))
    End Sub

End Class
