Imports System.IO
Imports System.Xml.Linq
Imports Xunit

Public Class AppointmentTests

    ''' <summary>
    ''' UseMover makes this id the only tblPreferences row and deletes its folder under WS_DATA, so
    ''' each test here starts with an empty server folder for mover 7002; the job tests use 7004 and
    ''' get a folder of their own.
    ''' </summary>
    Private Const Mover As Integer = 7002

    ''' <summary>An appointment at 10:00 that many days ahead, for a new employee and a new client of that company.</summary>
    Friend Shared Function NewAppointment(ByVal text As String, Optional ByVal company As String = "", Optional ByVal days As Integer = 1) As Integer
        ' Date.Today has no time part, so the start is 10:00 and the end 11:00 on the day that
        ' lies `days` ahead. With the default of 1, that is tomorrow.
        Dim day As Date = Date.Today.AddDays(days)
        Return Data.Insert("INSERT INTO tblAppointmentDiary(Date, StartTime, EndTime, Text, ClientID, EmployeeID) VALUES (@p0, @p1, @p2, @p3, @p4, @p5)",
                           day, day.AddHours(10), day.AddHours(11), text, Data.NewClient("Diary", company), Data.NewEmployee())
    End Function

    <Fact>
    Public Sub UploadSendsNewAppointmentsWithSurveyDataAndDeletesRemovedOnes()
        Dim folder As String = Path.Combine(Data.UseMover(Mover), "appointments")
        Dim id As Integer = NewAppointment("Survey at 1 Hill Rd", "Acme")
        Dim later As Integer = NewAppointment("Survey at 9 Hill Rd", days:=15)
        ' One the server holds but the database no longer has.
        Data.WriteRecord(Path.Combine(folder, "999999.xml"), "appointment", "moverCompanyID", Mover, "appointmentID", 999999,
                         "appointmentDate", Date.Today.AddDays(2).ToString("yyyy-MM-dd'T'10:00:00"), "appointmentDetails", "Gone",
                         "emailAddress", "", "uploadedFile", "")

        ' Dialogs reads and closes each message box on a timer, so the click does not block. Each
        ' message's text is collected in ui.Messages in the order shown.
        Using ui As New Dialogs(), form = ui.OpenMain()
            form.cmdUploadSurveydata.PerformClick()
            Assert.Equal({"Appointments uploaded successfully."}, ui.Messages)
        End Using

        Dim stored = XElement.Load(Path.Combine(folder, id & ".xml"))
        ' The client's company goes in brackets before " at ", which starts a new line (CHAR(13); Mono's
        ' SOAP writer sends it unescaped, so the service reads it as a line feed).
        Assert.Equal("Survey (Acme)" & vbLf & "at 1 Hill Rd", stored.Element("appointmentDetails").Value)
        Assert.Equal("sam@mover.test", stored.Element("emailAddress").Value)
        ' Only the prefix up to the seconds is compared, so anything the stored value carries
        ' after that is ignored.
        Assert.StartsWith(Date.Today.AddDays(1).ToString("yyyy-MM-dd'T'10:00:00"), stored.Element("appointmentDate").Value)
        ' The survey data goes up as a zip named after the appointment id. Its first XML entry
        ' holds the diary row and the client row.
        Dim survey = Data.ZipXml(Path.Combine(folder, id & ".zip"))
        Assert.Equal(CStr(id), survey.Root.Element("tblAppointmentDiary").Element("ID").Value)
        Assert.Equal("Diary", survey.Root.Element("tblClient").Element("Surname").Value)
        ' The upload deletes the server record 999999 because no diary row matches it.
        Assert.False(File.Exists(Path.Combine(folder, "999999.xml")))
        Assert.False(File.Exists(Path.Combine(folder, later & ".xml")))
    End Sub

    <Fact>
    Public Sub AppointmentOnTheServerIsNotUploadedTwiceButSentAgainWhenChanged()
        Dim folder As String = Path.Combine(Data.UseMover(Mover), "appointments")
        Dim id As Integer = NewAppointment("Survey at 2 Hill Rd")

        Using ui As New Dialogs(), form = ui.OpenMain()
            form.cmdUploadSurveydata.PerformClick()
            File.Delete(Path.Combine(folder, id & ".zip"))
            Data.Scalar("UPDATE tblAppointmentDiary SET Text = @p0 WHERE ID = @p1", "Survey at 3 Hill Rd", id)
            form.cmdUploadSurveydata.PerformClick()
            Assert.Equal({"Appointments uploaded successfully.", "No appointment found to upload."}, ui.Messages)
        End Using

        Dim stored = XElement.Load(Path.Combine(folder, id & ".xml"))
        Assert.Equal("Survey at 3 Hill Rd", stored.Element("appointmentDetails").Value)
        Assert.Equal(CStr(id), Data.ZipXml(Path.Combine(folder, id & ".zip")).Root.Element("tblAppointmentDiary").Element("ID").Value)
    End Sub

    <Fact>
    Public Sub ChangedAndRemovedAppointmentsAreSentWhenTheirSurveyDataCannotBeWritten()
        Dim folder As String = Path.Combine(Data.UseMover(Mover), "appointments")
        Dim id As Integer = NewAppointment("Survey at 4 Hill Rd")
        ' On the server with an older text, and one the database no longer has.
        Data.WriteRecord(Path.Combine(folder, id & ".xml"), "appointment", "moverCompanyID", Mover, "appointmentID", id,
                         "appointmentDate", Date.Today.AddDays(1).ToString("yyyy-MM-dd'T'10:00:00"), "appointmentDetails", "Survey at 5 Hill Rd",
                         "emailAddress", "", "uploadedFile", "")
        Data.WriteRecord(Path.Combine(folder, "999998.xml"), "appointment", "moverCompanyID", Mover, "appointmentID", 999998,
                         "appointmentDate", Date.Today.AddDays(2).ToString("yyyy-MM-dd'T'10:00:00"), "appointmentDetails", "Gone",
                         "emailAddress", "", "uploadedFile", "")
        ' A file where the survey-data folder goes (a download may have left the folder): CreateXml fails.
        If Directory.Exists(Main.DirectoryPath) Then Directory.Delete(Main.DirectoryPath, True)
        ' An empty file now sits at the survey-data folder's path, so that folder cannot be
        ' created during the click.
        File.WriteAllText(Main.DirectoryPath, "")
        Try
            Using ui As New Dialogs(), form = ui.OpenMain()
                form.cmdUploadSurveydata.PerformClick()
            End Using
        Finally
            ' The file is removed even if the click throws, so later tests can create the folder
            ' again.
            File.Delete(Main.DirectoryPath)
        End Try

        ' The record still takes the new text, and the orphan 999998 is still deleted, even though
        ' the survey data could not be written.
        Assert.Equal("Survey at 4 Hill Rd", XElement.Load(Path.Combine(folder, id & ".xml")).Element("appointmentDetails").Value)
        Assert.False(File.Exists(Path.Combine(folder, "999998.xml")))
    End Sub

End Class
