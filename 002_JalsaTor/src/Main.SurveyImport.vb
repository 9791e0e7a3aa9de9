' Imports one survey XML file from disk into SQL Server tables inside a single transaction, as
' part of the Main form. SaveDataToDatabase parses the file and hands the document to
' SaveClientData. It then inserts at most one tblSurvey row, one tblSurveyRoom row per room
' element, one tblSurveyQuestion row per question, and at most one tblQuote row with its
' tblQuoteLine rows. Each parent insert reads its new key back with SCOPE_IDENTITY and passes it
' to the child rows, and UpdateRoomItem is called after each room insert with the new keys. The
' connection, transaction and parsed document live outside the method, and every command built
' here is enlisted in that transaction, so a failure at any step rolls back and returns False.
Imports System
Imports System.Xml.Serialization
Imports System.Xml
Imports System.Linq
Imports System.Xml.Linq
Imports System.Windows.Forms
Imports System.Data
Imports System.Drawing
Imports System.ServiceModel
Imports System.Security.Principal
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Data.SqlClient


Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Methods"

    ''' <summary>
    ''' Returns True only after the transaction commits; any exception from loading, parsing,
    ''' conversion or SQL is logged, rolled back and turned into False, so callers never see the
    ''' exception itself. The steps must run in the order below, because rooms and questions need
    ''' SurveyID and quote lines need quoteID from earlier inserts.
    ''' </summary>
    Private Function SaveDataToDatabase(ByVal fileName As String) As Boolean

        ' Stays "0" when there is no tblXMLSurvey element. Later room and question inserts use
        ' whatever value it holds.
        Dim SurveyID As String = Convert.ToString(0)
        ' Used only to read the file from disk. Its InnerXml is re-parsed into an XDocument for
        ' all LINQ queries, and the Finally block drops the reference.
        Dim xmlXDocument As New XmlDocument
        ' One string variable is reused in turn for the question, quote and quote-line INSERT
        ' texts.
        Dim SaveSurveyQuestion As String = String.Empty
        ' Paired with the Finish line in the Finally block, so every call logs both a start and a
        ' finish, whatever the outcome.
        log.Info("---------------SaveDataToDatabase Start---------------")

        Try

            ' Only opens when the shared connection is not already open, because calling Open on
            ' an open SqlConnection throws.
            If sqlConnection.State <> ConnectionState.Open Then
                sqlConnection.Open()
            End If
            ' The transaction is kept in a shared member. SqlClient requires every command run on
            ' this connection while it is pending to have its Transaction set to it, which is why
            ' each command below assigns it before executing.
            transaction = sqlConnection.BeginTransaction

            ' The path is the directory and file name joined with a backslash, so a DirectoryPath
            ' of Import and a fileName of a.xml gives Import\a.xml. A missing file or malformed
            ' XML throws here and ends in the rollback branch.
            xmlXDocument.Load(DirectoryPath & "\" & fileName)
            ' xDocument is declared outside this method, so the parsed document is still held
            ' there after the call returns.
            xDocument = XDocument.Parse(xmlXDocument.InnerXml)


            log.Info("Call to SaveClientData")
            ' Runs inside the open transaction, before any survey row is written, and receives the
            ' same parsed document that the later steps read.
            SaveClientData(xDocument)

            ' Searches the whole document at any depth. SingleOrDefault gives Nothing when there
            ' is no match and throws when there are two or more, so a file with two survey
            ' elements rolls back entirely.
            Dim query = (From surveys In xDocument.Descendants("tblXMLSurvey")
                    Select surveys).SingleOrDefault()

            ' With no survey element, the tblSurvey insert is skipped and the import carries on to
            ' rooms, questions and quotes.
            If Not query Is Nothing Then

                ' Reopens the shared connection only if it is Closed at this point. Other states
                ' are left as they are.
                If sqlConnection.State = ConnectionState.Closed Then
                    sqlConnection.Open()
                End If

                log.Info("Update survey table")
                ' SELECT SCOPE_IDENTITY() in the same batch returns the identity value created by
                ' this INSERT, which ExecuteScalar reads back as the new survey key.
                Dim sLoadSurveyQuery As String = "INSERT INTO tblSurvey(Inventory,ClientID,QuoteID,EmployeeID,SurveyMode," & _
                                                 "SurveyPackType,SurveyDate,ChargeSchedule,SurveyNotes1,SurveyNotes2,ClientSignature, SurveyorSignature," & _
                                                 "CostCalculatorID,CollectionAccessNotes,CollectionAccessImage,DeliveryAccessNotes,DeliveryAccessImage," & _
                                                 "Finished,Transfered,DistanceM,DistanceKm) VALUES (@inventory,@clinetid,@quoteid,@employeeid,@surveymode," & _
                                                 "@surveypacktype,@surveydate,@chargeschedule,@surveynotes1,@surveynotes2,@clientsignature, @surveyorsignature," & _
                                                 "@costcalculatorid,@collectionaccessnotes,@collectionaccessimage,@deliveryaccessnotes,@deliveryaccessimage," & _
                                                 "@finished,@transferred,@distancem, @distancekm);SELECT SCOPE_IDENTITY();"

                ' Each call builds a fresh command, so its parameter collection starts empty.
                Dim cmdSrv As New SqlClient.SqlCommand(sLoadSurveyQuery, sqlConnection)
                ' Pattern used for most scalar fields: Descendants never returns Nothing, and the
                ' Value extension gives the first match's text or Nothing when there is none. So a
                ' missing element and an empty one both fall to the default, for example
                ' <Inventory/> sends 0, while <Inventory>12</Inventory> sends the text 12.
                cmdSrv.Parameters.AddWithValue("@inventory", If(query.Descendants("Inventory") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("Inventory").Value), 0, query.Descendants("Inventory").Value), 0))
                cmdSrv.Parameters.AddWithValue("@clinetid", If(query.Descendants("ClientID") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("ClientID").Value), 0, query.Descendants("ClientID").Value), 0))
                cmdSrv.Parameters.AddWithValue("@quoteid", If(query.Descendants("QuoteID") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("QuoteID").Value), 0, query.Descendants("QuoteID").Value), 0))
                cmdSrv.Parameters.AddWithValue("@employeeid", If(query.Descendants("EmployeeID") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("EmployeeID").Value), 0, query.Descendants("EmployeeID").Value), 0))

                cmdSrv.Parameters.AddWithValue("@surveymode", If(query.Descendants("SurveyMode") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("SurveyMode").Value), 0, query.Descendants("SurveyMode").Value), 0))
                cmdSrv.Parameters.AddWithValue("@surveypacktype", If(query.Descendants("SurveyPackType") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("SurveyPackType").Value), 0, query.Descendants("SurveyPackType").Value), 0))
                ' An empty or missing date sends an empty string rather than DBNull. A present
                ' date is passed through GetDateFromXml first.
                cmdSrv.Parameters.AddWithValue("@surveydate", If(query.Descendants("SurveyDate") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("SurveyDate").Value), String.Empty, GetDateFromXml(query.Descendants("SurveyDate").Value)), String.Empty))
                ' Text fields default to an empty string instead of 0 when absent or empty.
                cmdSrv.Parameters.AddWithValue("@chargeschedule", If(query.Descendants("ChargeSchedule") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("ChargeSchedule").Value), String.Empty, query.Descendants("ChargeSchedule").Value), String.Empty))
                cmdSrv.Parameters.AddWithValue("@surveynotes1", If(query.Descendants("SurveyNotes1") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("SurveyNotes1").Value), String.Empty, query.Descendants("SurveyNotes1").Value), String.Empty))
                cmdSrv.Parameters.AddWithValue("@surveynotes2", If(query.Descendants("SurveyNotes2") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("SurveyNotes2").Value), String.Empty, query.Descendants("SurveyNotes2").Value), String.Empty))

                'Client Signature
                Dim cs_param As New SqlParameter("@clientsignature", SqlDbType.Binary)

                ' Binary fields are stored as Base64-decoded bytes. When the element is missing or
                ' empty, the parameter gets DBNull so the column is NULL.
                Dim isValid_Cs As Boolean = If(query.Descendants("ClientSignature") IsNot Nothing, Not String.IsNullOrEmpty(query.Descendants("ClientSignature").Value), False)

                If isValid_Cs = True Then
                    ' Text that is not valid Base64 makes FromBase64String throw a
                    ' FormatException, which rolls back the whole import.
                    cs_param.Value = Convert.FromBase64String(query.Descendants("ClientSignature").Value)
                Else
                    cs_param.Value = DBNull.Value
                End If

                ' Added as a typed SqlParameter instead of with AddWithValue, so the parameter
                ' keeps its declared binary type even when its value is DBNull.
                cmdSrv.Parameters.Add(cs_param)

                'Surveyor Signature
                Dim ss_param As New SqlParameter("@surveyorsignature", SqlDbType.VarBinary)

                ' Same decode-or-NULL rule as the client signature, with the parameter typed
                ' VarBinary.
                Dim isValid_Ss As Boolean = If(query.Descendants("SurveyorSignature") IsNot Nothing, Not String.IsNullOrEmpty(query.Descendants("SurveyorSignature").Value), False)

                If isValid_Ss = True Then
                    ss_param.Value = Convert.FromBase64String(query.Descendants("SurveyorSignature").Value)
                Else
                    ss_param.Value = DBNull.Value
                End If

                cmdSrv.Parameters.Add(ss_param)

                ' Numeric default of 0, following the same missing-or-empty rule as the IDs above.
                cmdSrv.Parameters.AddWithValue("@costcalculatorid", If(query.Descendants("CostCalculatorID") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("CostCalculatorID").Value), 0, query.Descendants("CostCalculatorID").Value), 0))

                'Collection Access Note
                Dim can_param As New SqlParameter("@collectionaccessnotes", SqlDbType.VarBinary)
                ' The notes element is treated as Base64 binary data, not plain text, and is
                ' decoded into bytes for a VarBinary column.
                Dim isValid_Can As Boolean = If(query.Descendants("CollectionAccessNotes") IsNot Nothing, Not String.IsNullOrEmpty(query.Descendants("CollectionAccessNotes").Value), False)
                If isValid_Can = True Then
                    can_param.Value = Convert.FromBase64String(query.Descendants("CollectionAccessNotes").Value)
                Else
                    can_param.Value = DBNull.Value
                End If

                cmdSrv.Parameters.Add(can_param)

                'Collection Access Image  *SPECIAL CASE
                Dim cai_param As New SqlParameter("@collectionaccessimage", SqlDbType.VarBinary)
                ' The image depends on IsSynced, found anywhere under the survey element. If
                ' IsSynced is present and true, the image is decoded. If it is present and false,
                ' NULL is stored even when image data exists. If it is absent or empty, the image
                ' is decoded as usual. For example, IsSynced False plus image data stores NULL,
                ' while no IsSynced plus the same data stores the bytes.
                Dim isValid_Cai As Boolean = If(query.Descendants("IsSynced") IsNot Nothing, Not String.IsNullOrEmpty(query.Descendants("IsSynced").Value), False)
                If isValid_Cai = True Then
                    ' Assigning the element text to a Boolean uses Visual Basic's implicit string
                    ' conversion, so text such as True or False works. Text that cannot convert
                    ' throws InvalidCastException and triggers the rollback.
                    Dim bIsSynced As Boolean = query.Descendants("IsSynced").Value
                    If bIsSynced = True Then
                        cai_param.Value = If(query.Descendants("CollectionAccessImage") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("CollectionAccessImage").Value), DBNull.Value, Convert.FromBase64String(query.Descendants("CollectionAccessImage").Value)), DBNull.Value)
                    Else
                        cai_param.Value = DBNull.Value
                    End If
                Else
                    ' This branch and the synced branch decode the image in the same way; only the
                    ' IsSynced-present-and-false case forces NULL.
                    cai_param.Value = If(query.Descendants("CollectionAccessImage") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("CollectionAccessImage").Value), DBNull.Value, Convert.FromBase64String(query.Descendants("CollectionAccessImage").Value)), DBNull.Value)
                End If
                cmdSrv.Parameters.Add(cai_param)

                'Delivery Access Note
                Dim dan_param As New SqlParameter("@deliveryaccessnotes", SqlDbType.VarBinary)
                ' Same decode-or-NULL rule as the collection access notes.
                Dim isValid_Dan As Boolean = If(query.Descendants("DeliveryAccessNotes") IsNot Nothing, Not String.IsNullOrEmpty(query.Descendants("DeliveryAccessNotes").Value), False)
                If isValid_Dan = True Then
                    dan_param.Value = Convert.FromBase64String(query.Descendants("DeliveryAccessNotes").Value)
                Else
                    dan_param.Value = DBNull.Value
                End If

                cmdSrv.Parameters.Add(dan_param)

                'Delivery Access Image     *SPECIAL CASE
                Dim dai_param As New SqlParameter("@deliveryaccessimage", SqlDbType.VarBinary)
                ' Reads the same IsSynced element as the collection image, so both access images
                ' of a survey are kept or dropped together.
                Dim isValid_Dai As Boolean = If(query.Descendants("IsSynced") IsNot Nothing, Not String.IsNullOrEmpty(query.Descendants("IsSynced").Value), False)
                If isValid_Dai = True Then
                    Dim bIsSynced As Boolean = query.Descendants("IsSynced").Value
                    If bIsSynced = True Then
                        dai_param.Value = If(query.Descendants("DeliveryAccessImage") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("DeliveryAccessImage").Value), DBNull.Value, Convert.FromBase64String(query.Descendants("DeliveryAccessImage").Value)), DBNull.Value)
                    Else
                        dai_param.Value = DBNull.Value
                    End If
                Else
                    dai_param.Value = If(query.Descendants("DeliveryAccessImage") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("DeliveryAccessImage").Value), DBNull.Value, Convert.FromBase64String(query.Descendants("DeliveryAccessImage").Value)), DBNull.Value)
                End If

                cmdSrv.Parameters.Add(dai_param)

                ' Boolean flags default to False when absent or empty. Otherwise the element text
                ' is sent unchanged.
                cmdSrv.Parameters.AddWithValue("@finished", If(query.Descendants("Finished") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("Finished").Value), False, query.Descendants("Finished").Value), False))
                ' The XML element is spelled Transfered and feeds the @transferred parameter.
                cmdSrv.Parameters.AddWithValue("@transferred", If(query.Descendants("Transfered") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("Transfered").Value), False, query.Descendants("Transfered").Value), False))
                ' Distances default to 0 under the same missing-or-empty rule.
                cmdSrv.Parameters.AddWithValue("@distancem", If(query.Descendants("DistanceM") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("DistanceM").Value), 0, query.Descendants("DistanceM").Value), 0))
                cmdSrv.Parameters.AddWithValue("@distancekm", If(query.Descendants("DistanceKm") IsNot Nothing, If(String.IsNullOrEmpty(query.Descendants("DistanceKm").Value), 0, query.Descendants("DistanceKm").Value), 0))

                ' Enlists the command in the pending transaction. Without this, ExecuteScalar
                ' would throw, because the connection has an open local transaction.
                cmdSrv.Transaction = transaction

                ' A failed survey insert is logged here and passed on to the outer Catch, which
                ' rolls back, as every other failure does.
                Try
                    ' SCOPE_IDENTITY comes back as a numeric value and is kept as text, for
                    ' example 451 becomes "451". It is then sent as the survey key for every room
                    ' and question row.
                    SurveyID = cmdSrv.ExecuteScalar().ToString
                    log.Info(String.Format("New Survey ID : {0}", SurveyID))
                Catch ex As Exception
                    log.Error("Survey table update", ex)
                    Throw
                End Try
           
            Else
                ' Only logged. Rooms, questions and quotes still run, using SurveyID as it stands.
                log.Info("tblXmlSurvey is not found.")
            End If

            log.Info("End of tblSurvey")

            log.Info("tblSurveyRoom - Start")

            ' Matches room elements at any depth in the document. When there are none, the loop
            ' body never runs and no room rows are written.
            Dim selectSurveyRoom = From srm In xDocument.Descendants("tblXMLSurveyRoom")
                                   Select srm

            ' These variables are declared once but hold a new command and new parameters on each
            ' pass. cmdSrRm is later reused for the question and quote inserts too.
            Dim cmdSrRm As SqlClient.SqlCommand = Nothing

            Dim command_roomImage1 As SqlClient.SqlParameter = Nothing
            Dim command_rmNotes1 As SqlClient.SqlParameter = Nothing
            Dim command_roomImage2 As SqlClient.SqlParameter = Nothing
            Dim command_rmNotes2 As SqlClient.SqlParameter = Nothing
            Dim command_roomImage3 As SqlClient.SqlParameter = Nothing
            Dim command_rmNotes3 As SqlClient.SqlParameter = Nothing


            For Each srmEntries As XElement In selectSurveyRoom
                ' How to insert into SQL
                Dim sLoadSurveyRoomQuery As String = "INSERT into tblSurveyRoom(SurveyID,Description,RoomNotes,RoomImage1,RoomNotes1,RoomImage2,RoomNotes2,RoomImage3,RoomNotes3)" & _
                                                      "VALUES(@surveyid,@description,@roomnotes,@roomimage1,@roomnotes1,@roomimage2,@roomnotes2,@roomimage3,@roomnotes3);SELECT SCOPE_IDENTITY();"

                ' A fresh command per room keeps one room's parameters from leaking into the next.
                cmdSrRm = New SqlClient.SqlCommand(sLoadSurveyRoomQuery, sqlConnection)

                ' The survey key is passed as the text captured from the survey insert.
                cmdSrRm.Parameters.AddWithValue("@surveyid", SurveyID)

                ' Convert.ToString turns a missing Description, whose Value is Nothing, into an
                ' empty string, so this log line does not fail for rooms without a description.
                log.Info(String.Format("Room description : {0}", Convert.ToString(srmEntries.Descendants("Description").Value)))


                ' Element lookups here use Descendants of the current room, so each room reads
                ' only its own child values.
                cmdSrRm.Parameters.AddWithValue("@description", If(srmEntries.Descendants("Description") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("Description").Value), String.Empty, srmEntries.Descendants("Description").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@roomnotes", If(srmEntries.Descendants("RoomNotes") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomNotes").Value), String.Empty, srmEntries.Descendants("RoomNotes").Value), String.Empty))

                'Room Image 1 *SPECIAL CASE
                command_roomImage1 = New SqlParameter("@roomimage1", SqlDbType.VarBinary)

                ' Each room has its own IsSynced flag, which controls all three of that room's
                ' images. The flag is true: images are decoded. The flag is false: all three are
                ' stored as NULL. The flag is missing or empty: images are decoded when present.
                Dim isValid_RoomImage1 As Boolean = If(srmEntries.Descendants("IsSynced") IsNot Nothing, Not String.IsNullOrEmpty(srmEntries.Descendants("IsSynced").Value), False)

                If isValid_RoomImage1 = True Then
                    ' Same implicit string-to-Boolean conversion as for the survey images.
                    ' Unconvertible text throws and rolls back.
                    Dim bIsSynced As Boolean = srmEntries.Descendants("IsSynced").Value
                    If bIsSynced = True Then
                        command_roomImage1.Value = If(srmEntries.Descendants("RoomImage1") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomImage1").Value), DBNull.Value, Convert.FromBase64String(srmEntries.Descendants("RoomImage1").Value)), DBNull.Value)
                    Else
                        command_roomImage1.Value = DBNull.Value
                    End If

                Else
                    ' Decodes RoomImage1 when present and non-empty, otherwise sends DBNull.
                    command_roomImage1.Value = If(srmEntries.Descendants("RoomImage1") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomImage1").Value), DBNull.Value, Convert.FromBase64String(srmEntries.Descendants("RoomImage1").Value)), DBNull.Value)

                End If


                cmdSrRm.Parameters.Add(command_roomImage1)


                'Room Notes 1
                command_rmNotes1 = New SqlParameter("@roomnotes1", SqlDbType.VarBinary)
                ' Room notes are Base64 binary like the survey access notes: decoded when present
                ' and non-empty, NULL otherwise.
                Dim isValid_RoomNotes1 As Boolean = If(srmEntries.Descendants("RoomNotes1") IsNot Nothing, Not String.IsNullOrEmpty(srmEntries.Descendants("RoomNotes1").Value), False)

                If isValid_RoomNotes1 = True Then
                    command_rmNotes1.Value = Convert.FromBase64String(srmEntries.Descendants("RoomNotes1").Value)
                Else
                    command_rmNotes1.Value = DBNull.Value
                End If

                cmdSrRm.Parameters.Add(command_rmNotes1)

                'Room Image 2 *SPECIAL CASE
                command_roomImage2 = New SqlParameter("@roomimage2", SqlDbType.VarBinary)
                ' Re-reads the same per-room IsSynced flag for the second image.
                Dim sValidheckOKImage2 As Boolean = If(srmEntries.Descendants("IsSynced") IsNot Nothing, Not String.IsNullOrEmpty(srmEntries.Descendants("IsSynced").Value), False)
                If sValidheckOKImage2 = True Then
                    Dim bIsSynced As Boolean = srmEntries.Descendants("IsSynced").Value
                    If bIsSynced = True Then
                        ' Same decode-or-NULL rule as image 1, applied to RoomImage2.
                        command_roomImage2.Value = If(srmEntries.Descendants("RoomImage2") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomImage2").Value), DBNull.Value, Convert.FromBase64String(srmEntries.Descendants("RoomImage2").Value)), DBNull.Value)
                    Else
                        command_roomImage2.Value = DBNull.Value
                    End If


                Else
                    command_roomImage2.Value = If(srmEntries.Descendants("RoomImage2") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomImage2").Value), DBNull.Value, Convert.FromBase64String(srmEntries.Descendants("RoomImage2").Value)), DBNull.Value)
                End If

                cmdSrRm.Parameters.Add(command_roomImage2)


                'Room Notes 2
                command_rmNotes2 = New SqlParameter("@roomnotes2", SqlDbType.VarBinary)
                ' Same decode-or-NULL rule for RoomNotes2.
                Dim sValidCheckOkEditCommand As Boolean = If(srmEntries.Descendants("RoomNotes2") IsNot Nothing, Not String.IsNullOrEmpty(srmEntries.Descendants("RoomNotes2").Value), False)
                If sValidCheckOkEditCommand = True Then
                    command_rmNotes2.Value = Convert.FromBase64String(srmEntries.Descendants("RoomNotes2").Value)
                Else
                    command_rmNotes2.Value = DBNull.Value
                End If

                cmdSrRm.Parameters.Add(command_rmNotes2)

                'Room Image 3 *SPECIAL CASE
                command_roomImage3 = New SqlParameter("@roomimage3", SqlDbType.VarBinary)
                ' Third reading of the same per-room IsSynced flag, now for the third image.
                Dim isValid As Boolean = If(srmEntries.Descendants("IsSynced") IsNot Nothing, Not String.IsNullOrEmpty(srmEntries.Descendants("IsSynced").Value), False)
                If isValid = True Then
                    Dim bIsSynced As Boolean = srmEntries.Descendants("IsSynced").Value
                    If bIsSynced = True Then
                        command_roomImage3.Value = If(srmEntries.Descendants("RoomImage3") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomImage3").Value), DBNull.Value, Convert.FromBase64String(srmEntries.Descendants("RoomImage3").Value)), DBNull.Value)
                    Else
                        command_roomImage3.Value = DBNull.Value
                    End If
                Else
                    command_roomImage3.Value = If(srmEntries.Descendants("RoomImage3") IsNot Nothing, If(String.IsNullOrEmpty(srmEntries.Descendants("RoomImage3").Value), DBNull.Value, Convert.FromBase64String(srmEntries.Descendants("RoomImage3").Value)), DBNull.Value)
                End If

                cmdSrRm.Parameters.Add(command_roomImage3)


                'Room Notes 3
                command_rmNotes3 = New SqlParameter("@roomnotes3", SqlDbType.VarBinary)
                ' Same decode-or-NULL rule for RoomNotes3.
                Dim IsValid_rmNotes3 As Boolean = If(srmEntries.Descendants("RoomNotes3") IsNot Nothing, Not String.IsNullOrEmpty(srmEntries.Descendants("RoomNotes3").Value), False)
                If IsValid_rmNotes3 = True Then
                    command_rmNotes3.Value = Convert.FromBase64String(srmEntries.Descendants("RoomNotes3").Value)
                Else
                    command_rmNotes3.Value = DBNull.Value
                End If

                cmdSrRm.Parameters.Add(command_rmNotes3)

                ' The room command must be enlisted like the survey command, or the pending
                ' transaction makes ExecuteScalar throw.
                cmdSrRm.Transaction = transaction

                ' The new room key from SCOPE_IDENTITY, converted to text for the log and for the
                ' call below.
                Dim roomId As String = cmdSrRm.ExecuteScalar().ToString()

                log.Info(String.Format("Survey room update done. New Room ID : {0}", roomId))

                ' Runs once per room, right after that room's insert, so it receives the new
                ' survey key, the new room key and the room's SurveyRoomID from the file. The last
                ' is Nothing when the element is missing.
                UpdateRoomItem(SurveyID, roomId, srmEntries.Descendants("SurveyRoomID").Value)


            Next

            ' After the room loop, the question import reads only direct children of the root.
            log.Info("End of tblSurveyRoom")

            'Save Survey Questions
            log.Info("Importing survey question...")
            ' Only direct children of a root element named Root are read. With any other root
            ' name, Element returns Nothing and the Elements call throws, rolling back the import.
            Dim surveyQuestions = From sqns In xDocument.Element("Root").Elements("tblSurveyQuestion")
                          Select sqns

            ' The LINQ query itself is never Nothing, so Count alone decides; with zero questions
            ' the block is skipped.
            Dim isSurveyQuestionExist As Boolean = If(surveyQuestions IsNot Nothing, If(surveyQuestions.Count > 0, True, False), False)

            If isSurveyQuestionExist Then
                log.Info("Found survey questions...")

                For Each surveyQuestion In surveyQuestions

                    ' Answer precedence: a non-empty SurveyQuestionAnswerDetails wins, otherwise a
                    ' non-empty SurveyQuestionAnswer, otherwise an empty string. For example,
                    ' Details "Two sofas" with Answer "Yes" stores "Two sofas", and empty Details
                    ' with Answer "Yes" stores "Yes".
                    Dim strAnswer As String = String.Empty
                    If surveyQuestion.Element("SurveyQuestionAnswerDetails") Is Nothing Then

                        If Not surveyQuestion.Element("SurveyQuestionAnswer") Is Nothing Then
                            If Not String.IsNullOrEmpty(surveyQuestion.Element("SurveyQuestionAnswer").Value) Then
                                strAnswer = surveyQuestion.Element("SurveyQuestionAnswer").Value
                            End If
                        End If

                    Else
                        ' The Details element exists here but may be empty, in which case the
                        ' plain answer is used as a fallback.
                        If String.IsNullOrEmpty(surveyQuestion.Element("SurveyQuestionAnswerDetails").Value) Then
                            If Not surveyQuestion.Element("SurveyQuestionAnswer") Is Nothing Then
                                If Not String.IsNullOrEmpty(surveyQuestion.Element("SurveyQuestionAnswer").Value) Then
                                    strAnswer = surveyQuestion.Element("SurveyQuestionAnswer").Value
                                End If
                            End If
                        Else
                            strAnswer = surveyQuestion.Element("SurveyQuestionAnswerDetails").Value
                        End If

                    End If

                    ' No SCOPE_IDENTITY is needed because no child rows hang off a question, so
                    ' the command runs with ExecuteNonQuery.
                    SaveSurveyQuestion = "INSERT INTO tblSurveyQuestion(SurveyID,SurveyStandardQuestionID,SurveyStandardQuestion,SurveyQuestionAnswer) " & _
                                        "VALUES (@NewSurveyID,@SurveyStandardQuestionID,@SurveyStandardQuestion,@SurveyQuestionAnswer)"

                    ' A new command per question, assigned to the shared cmdSrRm variable, so no
                    ' parameters carry over from the room or previous question.
                    cmdSrRm = New SqlClient.SqlCommand(SaveSurveyQuestion, sqlConnection)

                    cmdSrRm.Parameters.AddWithValue("@NewSurveyID", SurveyID)
                    ' Element returns a single XElement or Nothing, so, unlike the Descendants
                    ' checks above, this IsNot Nothing test is what handles a missing element.
                    cmdSrRm.Parameters.AddWithValue("@SurveyStandardQuestionID", If(surveyQuestion.Element("SurveyStandardQuestionID") IsNot Nothing, If(String.IsNullOrEmpty(surveyQuestion.Element("SurveyStandardQuestionID").Value), 0, surveyQuestion.Element("SurveyStandardQuestionID").Value), 0))
                    cmdSrRm.Parameters.AddWithValue("@SurveyStandardQuestion", If(surveyQuestion.Element("SurveyStandardQuestion") IsNot Nothing, If(String.IsNullOrEmpty(surveyQuestion.Element("SurveyStandardQuestion").Value), String.Empty, surveyQuestion.Element("SurveyStandardQuestion").Value), String.Empty))
                    cmdSrRm.Parameters.AddWithValue("@SurveyQuestionAnswer", strAnswer)

                    cmdSrRm.Transaction = transaction

                    ' Enlisted on the line above, so each question row commits or rolls back with
                    ' the survey.
                    cmdSrRm.ExecuteNonQuery()

                    log.Info("Imported survey questions..." & Convert.ToString(surveyQuestion.Element("SurveyStandardQuestionID").Value))
                Next

            End If

            log.Info("Done importing survey question...")

            log.Info("Importing data to tblQuote and tblQuoteLine...")

            ' Reads direct children of the document root, whatever its name. SingleOrDefault
            ' throws if there are two quote elements, and with none the quote and quote-line steps
            ' are skipped.
            Dim selectQuote = From cQuotes In xDocument.Root.Elements("tblQuote")
                                   Select cQuotes
            Dim qot = selectQuote.SingleOrDefault()

            If (qot IsNot Nothing) Then

                SaveSurveyQuestion = "INSERT INTO tblQuote(QuoteTypeID,QuoteRefID,QuoteDefaultID,ClientID,QuoteDate,ACCOUNT_REF,EmployeeID,CreatedEmployeeID,CreatedDate,InvoicePaymentID,RemovalPackDate,RemovalDate," & _
                                      " RemovalDeliveryDate,GrossVolumeFt,GrossVolumeM,CompanyName,Title,Firstname, Surname, Position,Address1,Address2,Address3,Address4,Postcode,CountryID,Zone,Telephone,Mobile,Fax," & _
                                      " Email,DirectionNotes,BuildingType,Access,Parking,PortCode,DCompanyName,DTitle,DFirstname,DSurname,DPosition,DAddress1,DAddress2,DAddress3,DAddress4,DPostcode,DCountryID,DZone," & _
                                      " DTelephone,DMobile,DFax,DEmail,DDirectionNotes,DBuildingType,DAccess,DParking,DPortCode,DefaultTaxCode) VALUES(@QuoteTypeID,@QuoteRefID,@QuoteDefaultID,@ClientID,@QuoteDate,@ACCOUNT_REF,@EmployeeID,@CreatedEmployeeID,@CreatedDate,@InvoicePaymentID,@RemovalPackDate,@RemovalDate," & _
                                      " @RemovalDeliveryDate,@GrossVolumeFt,@GrossVolumeM,@CompanyName,@Title,@Firstname,@Surname,@Position,@Address1,@Address2,@Address3,@Address4,@Postcode,@CountryID,@Zone,@Telephone," & _
                                      " @Mobile,@Fax,@Email,@DirectionNotes,@BuildingType,@Access,@Parking,@PortCode,@DCompanyName,@DTitle,@DFirstname,@DSurname,@DPosition,@DAddress1,@DAddress2,@DAddress3,@DAddress4," & _
                                      " @DPostcode,@DCountryID,@DZone,@DTelephone,@DMobile,@DFax,@DEmail,@DDirectionNotes,@DBuildingType,@DAccess,@DParking,@DPortCode,@DefaultTaxCode); SELECT SCOPE_IDENTITY();"

                ' The quote command is built with the connection here and again given its text,
                ' connection and transaction before execution. The Transaction set then stays on
                ' this object for the quote-line loop.
                cmdSrRm = New SqlClient.SqlCommand(SaveSurveyQuestion, sqlConnection)

                ' Every imported quote gets QuoteTypeID 0, whatever the file holds.
                cmdSrRm.Parameters.AddWithValue("@QuoteTypeID", 0)

                ' The reference is the client ID followed by a backslash and 1, so ClientID 57
                ' gives 57\1. An empty or missing ClientID gives an empty string.
                cmdSrRm.Parameters.AddWithValue("@QuoteRefID", If(qot.Element("ClientID") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("ClientID").Value), String.Empty, qot.Element("ClientID").Value & "\1"), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@QuoteDefaultID", If(qot.Element("QuoteDefaultID") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("QuoteDefaultID").Value), 0, qot.Element("QuoteDefaultID").Value), 0))
                cmdSrRm.Parameters.AddWithValue("@ClientID", If(qot.Element("ClientID") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("ClientID").Value), 0, qot.Element("ClientID").Value), 0))
                ' Quote dates become DBNull when missing or empty, unlike the survey date, which
                ' sends an empty string.
                cmdSrRm.Parameters.AddWithValue("@QuoteDate", If(qot.Element("QuoteDate") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("QuoteDate").Value), DBNull.Value, GetDateFromXml(qot.Element("QuoteDate").Value)), DBNull.Value))
                cmdSrRm.Parameters.AddWithValue("@ACCOUNT_REF", If(qot.Element("AccountRef") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("AccountRef").Value), String.Empty, qot.Element("AccountRef").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@EmployeeID", If(qot.Element("EmployeeID") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("EmployeeID").Value), 0, qot.Element("EmployeeID").Value), 0))
                cmdSrRm.Parameters.AddWithValue("@CreatedEmployeeID", If(qot.Element("CreatedEmployeeID") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("CreatedEmployeeID").Value), 0, qot.Element("CreatedEmployeeID").Value), 0))
                cmdSrRm.Parameters.AddWithValue("@InvoicePaymentID", If(qot.Element("InvoicePaymentID") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("InvoicePaymentID").Value), 0, qot.Element("InvoicePaymentID").Value), 0))
                cmdSrRm.Parameters.AddWithValue("@CreatedDate", If(qot.Element("CreatedDate") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("CreatedDate").Value), DBNull.Value, GetDateFromXml(qot.Element("CreatedDate").Value)), DBNull.Value))
                cmdSrRm.Parameters.AddWithValue("@RemovalPackDate", If(qot.Element("RemovalPackDate") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("RemovalPackDate").Value), DBNull.Value, GetDateFromXml(qot.Element("RemovalPackDate").Value)), DBNull.Value))
                ' The RemovalCollectionDate element feeds the @RemovalDate column.
                cmdSrRm.Parameters.AddWithValue("@RemovalDate", If(qot.Element("RemovalCollectionDate") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("RemovalCollectionDate").Value), DBNull.Value, GetDateFromXml(qot.Element("RemovalCollectionDate").Value)), DBNull.Value))
                cmdSrRm.Parameters.AddWithValue("@RemovalDeliveryDate", If(qot.Element("RemovalDeliveryDate") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("RemovalDeliveryDate").Value), DBNull.Value, GetDateFromXml(qot.Element("RemovalDeliveryDate").Value)), DBNull.Value))
                cmdSrRm.Parameters.AddWithValue("@GrossVolumeFt", If(qot.Element("GrossVolumeFt") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("GrossVolumeFt").Value), 0.0, Convert.ToDouble(qot.Element("GrossVolumeFt").Value)), 0.0))
                cmdSrRm.Parameters.AddWithValue("@GrossVolumeM", If(qot.Element("GrossVolumeM") IsNot Nothing, If(String.IsNullOrEmpty(qot.Element("GrossVolumeM").Value), 0.0, Convert.ToDouble(qot.Element("GrossVolumeM").Value)), 0.0))

                ' Name and address fields for the quote are taken from the tblClient element under
                ' Root, not from the quote element.
                Dim selectClients = From crl In xDocument.Elements("Root").Elements("tblClient")
                                  Select crl

                ' A quote therefore needs exactly one tblClient element. With none, clientData is
                ' Nothing and the next line throws. With more than one, SingleOrDefault throws.
                ' Either way, the whole import rolls back.
                Dim clientData As XElement = selectClients.SingleOrDefault()


                ' Client text fields default to an empty string when the element is missing or
                ' empty.
                cmdSrRm.Parameters.AddWithValue("@CompanyName", If(clientData.Element("CompanyName") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("CompanyName").Value), String.Empty, clientData.Element("CompanyName").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Title", If(clientData.Element("Title") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Title").Value), String.Empty, clientData.Element("Title").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Firstname", If(clientData.Element("Firstname") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Firstname").Value), String.Empty, clientData.Element("Firstname").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Surname", If(clientData.Element("Surname") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Surname").Value), String.Empty, clientData.Element("Surname").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Position", If(clientData.Element("Position") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Position").Value), String.Empty, clientData.Element("Position").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Address1", If(clientData.Element("Address1") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Address1").Value), String.Empty, clientData.Element("Address1").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Address2", If(clientData.Element("Address2") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Address2").Value), String.Empty, clientData.Element("Address2").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Address3", If(clientData.Element("Address3") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Address3").Value), String.Empty, clientData.Element("Address3").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Address4", If(clientData.Element("Address4") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Address4").Value), String.Empty, clientData.Element("Address4").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Postcode", If(clientData.Element("Postcode") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Postcode").Value), String.Empty, clientData.Element("Postcode").Value), String.Empty))
                ' CountryID defaults to 0 when missing or empty.
                cmdSrRm.Parameters.AddWithValue("@CountryID", If(clientData.Element("CountryID") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("CountryID").Value), 0, clientData.Element("CountryID").Value), 0))
                cmdSrRm.Parameters.AddWithValue("@Zone", If(clientData.Element("Zone") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Zone").Value), String.Empty, clientData.Element("Zone").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Telephone", If(clientData.Element("Telephone") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Telephone").Value), String.Empty, clientData.Element("Telephone").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Mobile", If(clientData.Element("Mobile") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Mobile").Value), String.Empty, clientData.Element("Mobile").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Fax", If(clientData.Element("Fax") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Fax").Value), String.Empty, clientData.Element("Fax").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Email", If(clientData.Element("Email") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Email").Value), String.Empty, clientData.Element("Email").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DirectionNotes", If(clientData.Element("DirectionNotes") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DirectionNotes").Value), String.Empty, clientData.Element("DirectionNotes").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@BuildingType", If(clientData.Element("BuildingType") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("BuildingType").Value), String.Empty, clientData.Element("BuildingType").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Access", If(clientData.Element("Access") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Access").Value), String.Empty, clientData.Element("Access").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@Parking", If(clientData.Element("Parking") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("Parking").Value), String.Empty, clientData.Element("Parking").Value), String.Empty))
                ' PortCode is always stored as NULL, whatever the client data holds.
                cmdSrRm.Parameters.AddWithValue("@PortCode", DBNull.Value)

                ' The D-prefixed fields are read from the same tblClient element, under the same
                ' empty-string default.
                cmdSrRm.Parameters.AddWithValue("@DCompanyName", If(clientData.Element("DCompanyName") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DCompanyName").Value), String.Empty, clientData.Element("DCompanyName").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DTitle", If(clientData.Element("DTitle") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DTitle").Value), String.Empty, clientData.Element("DTitle").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DFirstname", If(clientData.Element("DFirstname") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DFirstname").Value), String.Empty, clientData.Element("DFirstname").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DSurname", If(clientData.Element("DSurname") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DSurname").Value), String.Empty, clientData.Element("DSurname").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DPosition", If(clientData.Element("DPosition") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DPosition").Value), String.Empty, clientData.Element("DPosition").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DAddress1", If(clientData.Element("DAddress1") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DAddress1").Value), String.Empty, clientData.Element("DAddress1").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DAddress2", If(clientData.Element("DAddress2") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DAddress2").Value), String.Empty, clientData.Element("DAddress2").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DAddress3", If(clientData.Element("DAddress3") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DAddress3").Value), String.Empty, clientData.Element("DAddress3").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DAddress4", If(clientData.Element("DAddress4") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DAddress4").Value), String.Empty, clientData.Element("DAddress4").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DPostcode", If(clientData.Element("DPostcode") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DPostcode").Value), String.Empty, clientData.Element("DPostcode").Value), String.Empty))
                ' Here an empty DCountryID sends an empty string, while a missing one sends 0.
                cmdSrRm.Parameters.AddWithValue("@DCountryID", If(clientData.Element("DCountryID") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DCountryID").Value), String.Empty, clientData.Element("DCountryID").Value), 0))
                cmdSrRm.Parameters.AddWithValue("@DZone", If(clientData.Element("DZone") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DZone").Value), String.Empty, clientData.Element("DZone").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DTelephone", If(clientData.Element("DTelephone") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DTelephone").Value), String.Empty, clientData.Element("DTelephone").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DMobile", If(clientData.Element("DMobile") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DMobile").Value), String.Empty, clientData.Element("DMobile").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DFax", If(clientData.Element("DFax") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DFax").Value), String.Empty, clientData.Element("DFax").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DEmail", If(clientData.Element("DEmail") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DEmail").Value), String.Empty, clientData.Element("DEmail").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DDirectionNotes", If(clientData.Element("DDirectionNotes") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DDirectionNotes").Value), String.Empty, clientData.Element("DDirectionNotes").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DBuildingType", If(clientData.Element("DBuildingType") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DBuildingType").Value), String.Empty, clientData.Element("DBuildingType").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DAccess", If(clientData.Element("DAccess") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DAccess").Value), String.Empty, clientData.Element("DAccess").Value), String.Empty))
                cmdSrRm.Parameters.AddWithValue("@DParking", If(clientData.Element("DParking") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DParking").Value), String.Empty, clientData.Element("DParking").Value), String.Empty))
                ' DPortCode, like PortCode, is always NULL.
                cmdSrRm.Parameters.AddWithValue("@DPortCode", DBNull.Value)
                cmdSrRm.Parameters.AddWithValue("@DefaultTaxCode", If(clientData.Element("DefaultTaxCode") IsNot Nothing, If(String.IsNullOrEmpty(clientData.Element("DefaultTaxCode").Value), String.Empty, clientData.Element("DefaultTaxCode").Value), String.Empty))

                ' The text and connection match what the constructor already set; the transaction
                ' is the essential assignment before executing.
                cmdSrRm.CommandText = SaveSurveyQuestion
                cmdSrRm.Connection = sqlConnection
                cmdSrRm.Transaction = transaction

                ' The SCOPE_IDENTITY value is implicitly converted to Integer and becomes the
                ' parent key of every quote line.
                Dim quoteID As Integer = cmdSrRm.ExecuteScalar()
                log.Info("Imported survey quote..." & Convert.ToString(quoteID))

                ' Quote lines are matched at any depth in the document, not only inside the quote
                ' element, and all of them attach to this single quoteID.
                Dim selectQuoteLine = From qtl In xDocument.Descendants("tblQuoteLine")
                Select qtl

                ' The query is never Nothing, so the Count test alone decides whether any lines
                ' are inserted.
                Dim isQuoteLineExist As Boolean = If(selectQuoteLine IsNot Nothing, If(selectQuoteLine.Count > 0, True, False), False)

                If isQuoteLineExist Then

                    For Each qtLines In selectQuoteLine

                        SaveSurveyQuestion = "INSERT INTO tblQuoteLine(QuoteID,ServiceID,Description,Charge,TAX_CODE,TAX_RATE,InsuranceRate,Show,Include,QuoteSectionID,Accepted,Insurance,Account_Ref)" & _
                     "VALUES(@QuoteID,@ServiceID,@Description1,@Charge,@TAX_CODE,@TAX_RATE,@InsuranceRate,@Show,@Include,@QuoteSectionID,@Accepted,@Insurance,@Account_Ref1);"

                        ' The quote command object is reused. On the first pass it still carries
                        ' all the tblQuote parameters, which the quote-line text declares but does
                        ' not use. The Clear after each execution empties them, so later passes
                        ' start with only their own thirteen parameters.
                        cmdSrRm.CommandText = SaveSurveyQuestion

                        cmdSrRm.Connection = sqlConnection

                        ' Every line gets the same quote key captured from the quote insert.
                        cmdSrRm.Parameters.AddWithValue("@QuoteID", quoteID)
                        ' Elements on each line returns a sequence, so, as with Descendants, a
                        ' missing child gives a Nothing Value and falls to the default.
                        cmdSrRm.Parameters.AddWithValue("@ServiceID", If(qtLines.Elements("ServiceID") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("ServiceID").Value), 0, qtLines.Elements("ServiceID").Value), 0))
                        cmdSrRm.Parameters.AddWithValue("@Description1", If(qtLines.Elements("Description") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("Description").Value), String.Empty, qtLines.Elements("Description").Value), String.Empty))
                        cmdSrRm.Parameters.AddWithValue("@Charge", If(qtLines.Elements("Charge") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("Charge").Value), 0, qtLines.Elements("Charge").Value), 0))
                        cmdSrRm.Parameters.AddWithValue("@TAX_CODE", If(qtLines.Elements("TAX_CODE") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("TAX_CODE").Value), String.Empty, qtLines.Elements("TAX_CODE").Value), String.Empty))
                        cmdSrRm.Parameters.AddWithValue("@TAX_RATE", If(qtLines.Elements("TAX_RATE") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("TAX_RATE").Value), 0, qtLines.Elements("TAX_RATE").Value), 0))
                        cmdSrRm.Parameters.AddWithValue("@InsuranceRate", If(qtLines.Elements("InsuranceRate") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("InsuranceRate").Value), 0, qtLines.Elements("InsuranceRate").Value), 0))
                        ' Flags pass through Convert.ToBoolean and are sent as 1 or 0, so true
                        ' gives 1 and an empty value gives 0. Text such as 1 or yes is not
                        ' accepted by Convert.ToBoolean and throws, rolling back the import.
                        cmdSrRm.Parameters.AddWithValue("@Show", If(qtLines.Elements("Show") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("Show").Value), 0, If(Convert.ToBoolean(qtLines.Elements("Show").Value), 1, 0)), 0))
                        cmdSrRm.Parameters.AddWithValue("@Include", If(qtLines.Elements("Include") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("Include").Value), 0, If(Convert.ToBoolean(qtLines.Elements("Include").Value), 1, 0)), 0))
                        cmdSrRm.Parameters.AddWithValue("@QuoteSectionID", If(qtLines.Elements("QuoteSectionID") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("QuoteSectionID").Value), 0, qtLines.Elements("QuoteSectionID").Value), 0))
                        cmdSrRm.Parameters.AddWithValue("@Accepted", If(qtLines.Elements("Accepted") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("Accepted").Value), 0, If(Convert.ToBoolean(qtLines.Elements("Accepted").Value), 1, 0)), 0))
                        cmdSrRm.Parameters.AddWithValue("@Insurance", If(qtLines.Elements("Insurance") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("Insurance").Value), 0, If(Convert.ToBoolean(qtLines.Elements("Insurance").Value), 1, 0)), 0))
                        ' The 1 suffix keeps @Account_Ref1 distinct from @ACCOUNT_REF, which is
                        ' still on the command during the first pass.
                        cmdSrRm.Parameters.AddWithValue("@Account_Ref1", If(qtLines.Elements("ACCOUNT_REF") IsNot Nothing, If(String.IsNullOrEmpty(qtLines.Elements("ACCOUNT_REF").Value), String.Empty, qtLines.Elements("ACCOUNT_REF").Value), String.Empty))

                        sqlCommand.Transaction = transaction

                        ' cmdSrRm still holds the transaction assigned before the quote insert, so
                        ' each line runs inside it.
                        cmdSrRm.ExecuteNonQuery()

                        ' Clearing after each execution stops the next pass from adding the same
                        ' parameter names a second time.
                        cmdSrRm.Parameters.Clear()
                        log.Info("Imported survey quote line...")

                    Next

                End If

            End If

            log.Info("End of tblQuote and tblQuoteLine")

            ' Commits everything this call wrote in the transaction. Nothing is committed before
            ' this point, so returning early through the Catch leaves no partial survey behind.
            transaction.Commit()

            Return True

        Catch ex As Exception

            ' Failures from any step, including the rethrown survey insert error, end up here.
            log.Error("SaveDataToDatabase - Error ", ex)

            ' Rolls back every insert made on this transaction in this call.
            transaction.Rollback()

            ' False tells the caller the file was not imported, with details only in the log.
            Return False

        Finally
            log.Info("---------------SaveDataToDatabase Finish---------------")
            ' Drops the reference to the loaded XmlDocument on both the success and failure paths.
            ' The parsed XDocument stays in xDocument.
            xmlXDocument = Nothing
        End Try

    End Function


#End Region

End Class
