Imports System.IO
Imports Xunit

''' <summary>DownloadSurvey: finished-survey zips the tablets left on the server, imported in one transaction.</summary>
Public Class SurveyTests

    ''' <summary>
    ''' The zip holds one entry made by SurveyXml, so each table that SurveyXml fills is checked
    ''' once after a single tick.
    ''' </summary>
    <Fact>
    Public Sub ImportsAFinishedSurveyAndMarksItsFileDone()
        ' NewClient stores the Surname "Client". The survey's tblClient element carries
        ' "Surveyed", so reading the Surname back shows that the client row was updated from the
        ' file.
        Dim client = NewClient()
        ' PutSurvey gives the file a new random name in the mover's surveys folder, so no other
        ' test's file is confused with this one.
        Dim name = PutSurvey(SurveyXml(client, "1"))

        Tick()

        Assert.Equal("Surveyed", CStr(Scalar("SELECT Surname FROM tblClient WHERE ClientID = @p0", client)))
        Dim survey = Row("SELECT * FROM tblSurvey WHERE ClientID = @p0", client)
        Assert.True(CBool(survey("Inventory")))
        ' The XML gives the survey date as day/month/year text. This check shows that it was read
        ' day first, with its time of day kept.
        Assert.Equal(New Date(2026, 12, 14, 9, 30, 0), CDate(survey("SurveyDate")))
        Assert.Equal("Narrow stairs", CStr(survey("SurveyNotes1")))
        ' The new survey's identity links the room, item and question rows below. The XML itself
        ' carries no SurveyID.
        Dim surveyID = survey("SurveyID")
        Dim room = Row("SELECT * FROM tblSurveyRoom WHERE SurveyID = @p0", surveyID)
        Assert.Equal("Lounge", CStr(room("Description")))
        ' Items with NumberOf 0 are left out.
        Dim item = Row("SELECT * FROM tblSurveyItem WHERE SurveyID = @p0", surveyID)
        ' Row fails unless exactly one item row exists. That proves the Lamp, whose NumberOf is 0,
        ' was not stored.
        Assert.Equal("Sofa", CStr(item("Description")))
        ' In the XML the item points at room 7. In the database it must point at the identity the
        ' new room row received instead.
        Assert.Equal(CInt(room("SurveyRoomID")), CInt(item("SurveyRoomID")))
        Assert.Equal(2.0, CDbl(item("NumberOf")))
        Assert.Equal("Yes", CStr(Scalar("SELECT SurveyQuestionAnswer FROM tblSurveyQuestion WHERE SurveyID = @p0", surveyID)))
        Dim quote = Row("SELECT * FROM tblQuote WHERE ClientID = @p0", client)
        ' QuoteRefID is derived from the client id, a backslash and 1. For a client id of 812 the
        ' expected value would be 812\1.
        Assert.Equal(client & "\1", CStr(quote("QuoteRefID")))
        Assert.Equal(350.0, CDbl(quote("GrossVolumeFt")))
        Dim line = Row("SELECT * FROM tblQuoteLine WHERE QuoteID = @p0", quote("QuoteID"))
        Assert.Equal("Packing", CStr(line("Description")))
        Assert.Equal(120.5, CDbl(line("Charge")))

        ' A file that imported fully is moved into the done subfolder, so it is not read again on
        ' the next tick.
        Assert.True(File.Exists(Path.Combine(MoverFolder("surveys", "done"), name)))
        Assert.False(File.Exists(Path.Combine(MoverFolder("surveys"), name)))
    End Sub

    <Fact>
    Public Sub SurveyWithEmptyInventoryIsStoredAsNoInventory()
        Dim client = NewClient()
        PutSurvey(SurveyXml(client, ""))

        Tick()

        ' An Inventory element with empty text must be stored as False, not rejected.
        Assert.False(CBool(Row("SELECT Inventory FROM tblSurvey WHERE ClientID = @p0", client)("Inventory")))
    End Sub

    <Fact>
    Public Sub SurveyThatFailsToImportIsNotMarkedDoneAndLeavesNoSurveyRow()
        Dim client = NewClient()
        Dim survey = SurveyXml(client, "1")
        ' The room comes after the tblSurvey insert: its image is not base64, so the import fails there.
        survey.<tblXMLSurveyRoom>.Single().Add(<RoomImage1>not base64!</RoomImage1>)
        Dim name = PutSurvey(survey)
        Try
            Tick()

            ' Read (the client update comes before the transaction), but no survey row stays.
            Assert.Equal("Surveyed", CStr(Scalar("SELECT Surname FROM tblClient WHERE ClientID = @p0", client)))
            ' Scalar returns Nothing when the query finds no row, so this asserts that no
            ' tblSurvey row is left for the client.
            Assert.Null(Scalar("SELECT SurveyID FROM tblSurvey WHERE ClientID = @p0", client))
            ' The file stays in the surveys folder, so a later tick would try it again.
            Assert.True(File.Exists(Path.Combine(MoverFolder("surveys"), name)))
            Assert.False(File.Exists(Path.Combine(MoverFolder("surveys", "done"), name)))
        Finally
            ' The broken file is deleted so that later ticks, in other tests, do not keep failing
            ' on it.
            File.Delete(Path.Combine(MoverFolder("surveys"), name))
        End Try
    End Sub

    <Fact>
    Public Sub SurveyWhoseOwnRowFailsLeavesNothingAndIsNotMarkedDone()
        Dim client = NewClient()
        Dim survey = SurveyXml(client, "1")
        ' A distance with a fraction does not go into the whole-number column: the tblSurvey insert fails.
        survey.<tblXMLSurvey>.Single().Add(<DistanceM>2.5</DistanceM>)
        ' Without rooms the answers and the quote come next.
        survey.<tblXMLSurveyRoom>.Remove()
        ' The items point at room 7, so they go along with the room.
        survey.<tblXMLSurveyItem>.Remove()
        Dim name = PutSurvey(survey)
        Try
            Tick()

            ' The quote would be written after the failed tblSurvey insert. No quote row for the
            ' client means none of that work was kept.
            Assert.Null(Scalar("SELECT QuoteID FROM tblQuote WHERE ClientID = @p0", client))
            Assert.True(File.Exists(Path.Combine(MoverFolder("surveys"), name)))
        Finally
            File.Delete(Path.Combine(MoverFolder("surveys"), name))
        End Try
    End Sub

    <Fact>
    Public Sub FileIsNotMarkedDoneWhenAnEarlierSurveyInItFailsToImport()
        Dim broken = SurveyXml(NewClient(), "1")
        broken.<tblXMLSurveyRoom>.Single().Add(<RoomImage1>not base64!</RoomImage1>)
        ' The broken survey is the first entry and a good one follows. One failing entry is enough
        ' to keep the whole file out of done.
        Dim name = PutSurvey(broken, SurveyXml(NewClient(), "1"))
        Try
            Tick()

            Assert.True(File.Exists(Path.Combine(MoverFolder("surveys"), name)))
        Finally
            File.Delete(Path.Combine(MoverFolder("surveys"), name))
        End Try
    End Sub

End Class
