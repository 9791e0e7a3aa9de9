Imports System.IO
Imports System.Xml.Linq
Imports Xunit

''' <summary>
''' Finished-survey zips are placed on the server, the download button is clicked, and the test
''' checks what reaches the database and where the zip ends up afterwards.
''' </summary>
Public Class SurveyTests

    ''' <summary>
    ''' Mover 7003 is kept apart from the 7001 and 7005 used by the other test classes.
    ''' </summary>
    Private Const Mover As Integer = 7003

    ''' <summary>Leaves a finished-survey zip, as a tablet does, on the server, one entry a survey; returns its path.</summary>
    Private Function PutSurvey(ParamArray roots() As XElement) As String
        ' UseMover returns a folder path, and the zips are written to its "surveys" subfolder.
        Dim folder As String = Path.Combine(Data.UseMover(Mover), "surveys")
        Directory.CreateDirectory(folder)
        ' A new GUID in every name means each call writes its own zip, so tests never overwrite
        ' one another's files.
        Dim zip As String = Path.Combine(folder, "Survey-" & Guid.NewGuid().ToString("N") & ".zip")
        Using archive As New Ionic.Zip.ZipFile()
            For i = 0 To roots.Length - 1
                ' Entries are named Survey0.xml, Survey1.xml and so on, one entry for each root
                ' and in the order the roots were given.
                archive.AddEntry("Survey" & i & ".xml", roots(i).ToString())
            Next
            archive.Save(zip)
        End Using
        Return zip
    End Function

    Private Function Client(ByVal clientID As Integer) As XElement
        ' RemovalDate is written month first, and the test below reads it back as 20 December
        ' 2026.
        Return New XElement("tblClient", New XElement("ClientID", clientID), New XElement("Surname", "Surveyed"),
                            New XElement("RemovalDate", "12/20/2026"))
    End Function

    Private Function Survey(ByVal clientID As Integer) As XElement
        ' SurveyDate is written day first, and the test below reads it back as 15 December 2026 at
        ' 10:30.
        Return New XElement("tblXMLSurvey", New XElement("ClientID", clientID), New XElement("SurveyDate", "15/12/2026 10:30:00"),
                            New XElement("SurveyNotes1", "Two floors"), New XElement("Finished", "True"))
    End Function

    Private Function Quote(ByVal clientID As Integer, ByVal quoteDate As String) As XElement
        ' The date is passed in so that failing tests can use "31/13/2026", whose month 13 is not
        ' a valid date.
        Return New XElement("tblQuote", New XElement("ClientID", clientID), New XElement("QuoteDate", quoteDate), New XElement("GrossVolumeFt", "40"))
    End Function

    Private Function Download() As List(Of String)
        ' Every call opens a fresh main window, clicks the download button once, and returns the
        ' messages that click produced.
        Using ui As New Dialogs(), form = ui.OpenMain()
            form.cmdDownloadfinishsurvey.PerformClick()
            Return ui.Messages
        End Using
    End Function

    <Fact>
    Public Sub DownloadImportsEachFinishedSurveyAndMarksItDone()
        Dim clientID As Integer = Data.NewClient("Before")
        ' One Root holds one element of each kind: client, survey, room, item, question, quote and
        ' quote line.
        Dim zip As String = PutSurvey(New XElement("Root", Client(clientID), Survey(clientID),
            New XElement("tblXMLSurveyRoom", New XElement("SurveyRoomID", "1"), New XElement("Description", "Lounge")),
            New XElement("tblXMLSurveyItem", New XAttribute("XMLID", "1"), New XElement("Description", "Sofa"), New XElement("VolumeFT", "40")),
            New XElement("tblSurveyQuestion", New XElement("SurveyStandardQuestionID", "3"), New XElement("SurveyStandardQuestion", "Stairs?"),
                         New XElement("SurveyQuestionAnswer", "Yes")),
            Quote(clientID, "15/12/2026"),
            New XElement("tblQuoteLine", New XElement("Description", "Packing"), New XElement("Charge", "120"), New XElement("Show", "True"))))

        Assert.Equal({"Surveys imported successfully."}, Download())

        Assert.Equal("Surveyed", Data.Scalar("SELECT Surname FROM tblClient WHERE ClientID = @p0", clientID))
        Assert.Equal(New Date(2026, 12, 20), CDate(Data.Scalar("SELECT RemovalDate FROM tblClient WHERE ClientID = @p0", clientID)))
        Dim surveyID As Integer = CInt(Data.Scalar("SELECT SurveyID FROM tblSurvey WHERE ClientID = @p0 AND SurveyNotes1 = 'Two floors'", clientID))
        Assert.Equal(New Date(2026, 12, 15, 10, 30, 0), CDate(Data.Scalar("SELECT SurveyDate FROM tblSurvey WHERE SurveyID = @p0", surveyID)))
        Dim roomID As Integer = CInt(Data.Scalar("SELECT SurveyRoomID FROM tblSurveyRoom WHERE SurveyID = @p0 AND Description = 'Lounge'", surveyID))
        ' The item's SurveyRoomID is checked against the ID of the new Lounge row, so the row's
        ' database ID is expected there, not the XML value "1".
        Assert.Equal(40.0, CDbl(Data.Scalar("SELECT VolumeFt FROM tblSurveyItem WHERE SurveyID = @p0 AND SurveyRoomID = @p1 AND Description = 'Sofa'", surveyID, roomID)))
        Assert.Equal("Yes", Data.Scalar("SELECT SurveyQuestionAnswer FROM tblSurveyQuestion WHERE SurveyID = @p0 AND SurveyStandardQuestionID = 3", surveyID))
        ' QuoteRefID is expected to be the client ID followed by "\1", so client 42 gives "42\1".
        Dim quoteID As Integer = CInt(Data.Scalar("SELECT QuoteID FROM tblQuote WHERE ClientID = @p0 AND QuoteRefID = @p1", clientID, clientID & "\1"))
        Assert.Equal(120.0, CDbl(Data.Scalar("SELECT Charge FROM tblQuoteLine WHERE QuoteID = @p0 AND Description = 'Packing' AND Show = 1", quoteID)))
        Assert.False(File.Exists(zip))
        ' After a successful import the zip is gone from its folder and is found under the "done"
        ' subfolder beside it.
        Assert.True(File.Exists(Path.Combine(Path.GetDirectoryName(zip), "done", Path.GetFileName(zip))))
    End Sub

    <Fact>
    Public Sub SurveyWithQuoteButNoRoomsAndNoQuestionsImports()
        Dim clientID As Integer = Data.NewClient("QuoteOnly")
        ' Only a client, a survey and a quote are given, with no tblXMLSurveyRoom,
        ' tblXMLSurveyItem or tblSurveyQuestion elements.
        Dim zip As String = PutSurvey(New XElement("Root", Client(clientID), Survey(clientID), Quote(clientID, "16/12/2026")))

        Assert.Equal({"Surveys imported successfully."}, Download())

        Assert.Equal(1, CInt(Data.Scalar("SELECT COUNT(*) FROM tblSurvey WHERE ClientID = @p0", clientID)))
        Assert.Equal(New Date(2026, 12, 16), CDate(Data.Scalar("SELECT QuoteDate FROM tblQuote WHERE ClientID = @p0", clientID)))
        Assert.False(File.Exists(zip))
    End Sub

    <Fact>
    Public Sub FailingSurveyRollsBackAndStaysOnTheServer()
        Dim clientID As Integer = Data.NewClient("Broken")
        Dim zip As String = PutSurvey(New XElement("Root", Client(clientID), Survey(clientID),
            New XElement("tblXMLSurveyRoom", New XElement("SurveyRoomID", "1"), New XElement("Description", "Hall")),
            Quote(clientID, "31/13/2026")))

        Assert.Equal({"Failed to import surveys."}, Download())

        Assert.Equal(0, CInt(Data.Scalar("SELECT COUNT(*) FROM tblSurvey WHERE ClientID = @p0", clientID)))
        Assert.Equal(0, CInt(Data.Scalar("SELECT COUNT(*) FROM tblQuote WHERE ClientID = @p0", clientID)))
        ' A failed import leaves the zip in place on the server.
        Assert.True(File.Exists(zip))
    End Sub

    <Fact>
    Public Sub SurveyWhoseOwnRowFailsRollsBackAndStaysOnTheServer()
        Dim clientID As Integer = Data.NewClient("BadDistance")
        ' A distance with a fraction does not go into the whole-number column: the tblSurvey insert fails.
        Dim failing As XElement = Survey(clientID)
        failing.Add(New XElement("DistanceM", "2.5"))
        ' The quote and the room come after the failing survey in the XML, and no quote row may
        ' appear for them.
        Dim zip As String = PutSurvey(New XElement("Root", Client(clientID), failing, Quote(clientID, "17/12/2026"),
            New XElement("tblXMLSurveyRoom", New XElement("SurveyRoomID", "1"), New XElement("Description", "Attic"))))

        Assert.Equal({"Failed to import surveys."}, Download())

        Assert.Equal(0, CInt(Data.Scalar("SELECT COUNT(*) FROM tblQuote WHERE ClientID = @p0", clientID)))
        Assert.True(File.Exists(zip))
    End Sub

    <Fact>
    Public Sub FileStaysOnTheServerWhenAnEarlierSurveyInItFails()
        Dim broken As Integer = Data.NewClient("BrokenFirst"), good As Integer = Data.NewClient("GoodLast")
        ' Two entries in one zip: the first has a bad quote date and the second is complete, yet
        ' the whole file must stay on the server.
        Dim zip As String = PutSurvey(New XElement("Root", Client(broken), Survey(broken), Quote(broken, "31/13/2026")),
                                      New XElement("Root", Client(good), Survey(good)))

        Assert.Equal({"Failed to import surveys."}, Download())

        Assert.True(File.Exists(zip))
    End Sub

End Class
