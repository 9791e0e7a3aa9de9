Imports System.Reflection
Imports System.ServiceModel
Imports Xunit

''' <summary>
''' Each of four buttons on the main window is pressed while its web-service client points at a
''' closed port, and the test expects each to report its own error.
''' </summary>
Public Class StoppedServiceTests

    ''' <summary>Points a web-service client field at a port where nothing listens, as when the service is down.</summary>
    Private Sub StopService(ByVal owner As Object)
        ' The private instance field is found by its exact name; if the field is renamed, GetField
        ' returns Nothing and the GetValue call throws NullReferenceException.
        Dim client = CType(owner.GetType().GetField("moveManMobileService", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner),
                           TeldaNex.MoveManMobileWebService.Service1SoapClient)
        ' Nothing listens on port 1 of the loopback address, so every call through this client
        ' fails to connect.
        client.Endpoint.Address = New EndpointAddress("http://127.0.0.1:1/Service1.asmx")
    End Sub

    <Fact>
    Public Sub EachButtonGivesItsOwnErrorMessageWhenTheWebServiceIsDown()
        Data.UseMover(7005)
        ' Data.Insert returns the new row's ID, and that ID becomes @p0 for the tblJobDate row,
        ' which is dated today.
        Dim jobID As Integer = Data.Insert("INSERT INTO tblJob(JobRefID, JobTypeID, Cancelled) VALUES ('J-7005', 0, 0)")
        Data.Insert("INSERT INTO tblJobDate(JobID, JobDate, Cancelled) VALUES (@p0, @p1, 0)", jobID, Date.Today)
        AppointmentTests.NewAppointment("Survey at 5 Hill Rd")

        Using ui As New Dialogs(), form = ui.OpenMain()
            StopService(form)
            ' The object in the form's moveManMobileJob field holds a moveManMobileService client
            ' of its own, so that client is redirected as well.
            StopService(form.GetType().GetField("moveManMobileJob", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(form))

            form.cmdUploadSurveydata.PerformClick()
            Assert.StartsWith("Error occured while uploading the appointments: ", Assert.Single(ui.Messages))
            ' The list is cleared after each click, so every assertion sees only the message from
            ' the one button just pressed.
            ui.Messages.Clear()
            form.cmdDownloadfinishsurvey.PerformClick()
            Assert.StartsWith("An error occured downloading the surveys: ", Assert.Single(ui.Messages))
            ui.Messages.Clear()
            form.cmdMoveManMobileJobs.PerformClick()
            ' Assert.Equal is used here rather than a prefix check, because these two buttons show
            ' a fixed text with no error detail appended.
            Assert.Equal({"Failed to upload the MoveManMobile Jobs data."}, ui.Messages)
            ui.Messages.Clear()
            form.cmdDownloadJobData.PerformClick()
            Assert.Equal({"Failed to import the MoveMan Job data."}, ui.Messages)
        End Using
    End Sub

End Class
