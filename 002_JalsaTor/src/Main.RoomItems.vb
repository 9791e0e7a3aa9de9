' Partial members of the main form that move survey data between a loaded XML document and the SQL
' Server database through the form's shared `sqlConnection`. `GetLatestRoomID` reads the highest
' room key, `UpdateRoomItem` copies the XML items for one room into `tblSurveyItem` inside the
' shared `transaction`, and `GetMoverCompanyID` reads the client ID from the preferences table.
' Only `GetMoverCompanyID` opens the connection itself, so the other two expect it open
' beforehand, and `UpdateRoomItem` also expects `xDocument` to be loaded. All three write progress
' and errors to the shared `log`.
Imports System
Imports System.Data.SqlClient
Imports System.Data
Imports System.ServiceModel
Imports System.ComponentModel
Imports System.Math
Imports System.Drawing
Imports Ionic.Zip
Imports System.Xml.Linq

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "   Get Latest Room ID "

    ''' <summary>
    ''' Returns the largest SurveyRoomID as text, or "0" when the table has no rows, so a caller can
    ''' compare it before and after inserting a room. It uses the connection as it is and never
    ''' opens it.
    ''' </summary>
    Private Function GetLatestRoomID() As String
        Dim reader As SqlDataReader = Nothing
        Dim roomId As String
        Try
            ' MAX collapses the table to a single value, so at most one row is read below.
            Dim cmd As New SqlCommand("select MAX(SurveyRoomID) from tblSurveyRoom")
            cmd.Connection = Me.sqlConnection
            reader = cmd.ExecuteReader()

            ' On an empty table MAX still returns one row holding NULL, so HasRows is true and that
            ' NULL is mapped to "0" here; the Else branch only covers a result with no rows at all.
            If reader.HasRows Then
                reader.Read()
                roomId = If(reader.IsDBNull(0), "0", reader.Item(0).ToString)
            Else
                roomId = 0
            End If

        Catch ex As Exception
            ' Any failure, including a closed connection, is logged and passed on to the caller.
            log.Error("GetLatestRoomID Error ", ex)
            Throw
        Finally
            ' The reader must be closed before the connection can run another command, because a
            ' SqlConnection without multiple active result sets allows only one open reader; doing
            ' it in Finally also covers the rethrown error.
            If reader IsNot Nothing Then reader.Close()
            reader = Nothing
        End Try

        Return roomId

    End Function
#End Region

#Region "   Update Room Item  "
    ''' <summary> Inserts survey item in the room in tblsurveyitem. </summary> 
    Public Function UpdateRoomItem(surveyId As String, roomId As String, xmlRoomId As String) As Boolean
        log.Info("---------------UpdateRoomItem Start---------------")
        Dim cmd As SqlCommand = Nothing
        Dim cmdSql As SqlParameter = Nothing
        Try

            If Not xDocument Is Nothing Then
                ' Picks every tblXMLSurveyItem element whose XMLID attribute text equals
                ' xmlRoomId. The comparison is an ordinal string match, so "7" and "07" do not
                ' match.
                Dim collXmlSurveyRoom = xDocument.Descendants("tblXMLSurveyItem").Where(Function(roomNodes) roomNodes.Attribute("XMLID").Value = xmlRoomId).[Select](Function(tbl) tbl)

                ' Count runs the query once here and For Each runs it again. Each matching element
                ' becomes one inserted row.
                If Not collXmlSurveyRoom Is Nothing AndAlso collXmlSurveyRoom.Count > 0 Then
                    For Each surveyItem As XElement In collXmlSurveyRoom


                        cmd = New SqlCommand("INSERT INTO tblSurveyItem(" +
             "SurveyStandardItemID," +
             "SurveyID," +
             "SurveyRoomID," +
             "SurveyModeID," +
             "SurveyPackTypeID," +
             "Description," +
             "VolumeFt," +
             "VolumeM," +
             "InsuranceValue," +
             "WeightKG," +
             "WeightLBS," +
             "NumberOf," +
             "ConditionID," +
             "ConditionNotes," +
             "ItemHeightCM," +
             "ItemHeightINS," +
             "ItemWidthCM," +
             "ItemWidthINS," +
             "ItemDepthCM," +
             "ItemDepthINS," +
             "ItemNotes," +
             "ItemImage," +
             "NotGoing," +
             "ItemNumber," +
             "ContainerNo," +
             "SerialNumber" +
             ") VALUES(" +
             "@standarditemid," +
             "@surveyid," +
             "@surveyroomid," +
             "@surveymodeid," +
             "@surveypacktypeid," +
             "@description," +
             "@volumeft," +
             "@volumem," +
             "@insuarancevalue," +
             "@wieghtkg," +
             "@weightlbs," +
             "@numberof," +
             "@condition," +
             "@conditionnotes," +
             "@heightcm," +
             "@heightins," +
             "@widthcm," +
             "@widthins," +
             "@depthcm," +
             "@depthins," +
             "@itemnotes," +
             "@itemimage," +
             "@notgoing," +
             "@itemnumber," +
             "@containerno," +
             "@serialnumber" +
             ")", Me.sqlConnection)

                        ' On a sequence of elements, the VB `Value` property returns the text of
                        ' the first matching descendant, or Nothing when there is none. The
                        ' parameter lines below rely on this.
                        log.Info($"SurveyItemID : {surveyItem.Descendants("SurveyItemID").Value}")

                        ' A missing element yields Nothing and an empty one yields "".
                        ' String.IsNullOrEmpty sends both to the default, 0 for numeric columns
                        ' and String.Empty for text. Any other text is passed through unchanged
                        ' for the server to convert.
                        cmd.Parameters.AddWithValue("@standarditemid", If(surveyItem.Descendants("SurveyStandardItemID") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("SurveyStandardItemID").Value), 0, surveyItem.Descendants("SurveyStandardItemID").Value)))
                        ' surveyId and roomId come from the caller, not from the XML, so every row
                        ' from this loop is tied to the same survey and room.
                        cmd.Parameters.AddWithValue("@surveyid", surveyId)
                        cmd.Parameters.AddWithValue("@surveyroomid", roomId)
                        cmd.Parameters.AddWithValue("@surveymodeid", If(surveyItem.Descendants("SurveyModeID") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("SurveyModeID").Value), 0, surveyItem.Descendants("SurveyModeID").Value)))
                        cmd.Parameters.AddWithValue("@surveypacktypeid", If(surveyItem.Descendants("SurveyPackTypeID") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("SurveyPackTypeID").Value), 0, surveyItem.Descendants("SurveyPackTypeID").Value)))
                        cmd.Parameters.AddWithValue("@description", If(surveyItem.Descendants("Description") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("Description").Value), String.Empty, surveyItem.Descendants("Description").Value)))
                        cmd.Parameters.AddWithValue("@volumeft", If(surveyItem.Descendants("VolumeFT") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("VolumeFT").Value), 0, surveyItem.Descendants("VolumeFT").Value)))
                        cmd.Parameters.AddWithValue("@volumem", If(surveyItem.Descendants("VolumeM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("VolumeM").Value), 0, surveyItem.Descendants("VolumeM").Value)))
                        cmd.Parameters.AddWithValue("@insuarancevalue", If(surveyItem.Descendants("InsuranceValue") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("InsuranceValue").Value), 0, surveyItem.Descendants("InsuranceValue").Value)))
                        cmd.Parameters.AddWithValue("@wieghtkg", If(surveyItem.Descendants("WeightKg") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("WeightKg").Value), 0, surveyItem.Descendants("WeightKg").Value)))
                        cmd.Parameters.AddWithValue("@weightlbs", If(surveyItem.Descendants("WeightLbs") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("WeightLbs").Value), 0, surveyItem.Descendants("WeightLbs").Value)))
                        cmd.Parameters.AddWithValue("@numberof", If(surveyItem.Descendants("NumberOf") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("NumberOf").Value), 0, surveyItem.Descendants("NumberOf").Value)))
                        cmd.Parameters.AddWithValue("@condition", If(surveyItem.Descendants("ConditionId") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ConditionId").Value), 0, surveyItem.Descendants("ConditionId").Value)))
                        cmd.Parameters.AddWithValue("@conditionnotes", If(surveyItem.Descendants("ConditionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("ConditionNotes").Value), String.Empty, surveyItem.Descendants("ConditionNotes").Value)))
                        cmd.Parameters.AddWithValue("@heightcm", If(surveyItem.Descendants("ItemHeightCM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemHeightCM").Value), 0, surveyItem.Descendants("ItemHeightCM").Value)))
                        cmd.Parameters.AddWithValue("@heightins", If(surveyItem.Descendants("ItemHeightINS") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemHeightINS").Value), 0, surveyItem.Descendants("ItemHeightINS").Value)))
                        cmd.Parameters.AddWithValue("@widthcm", If(surveyItem.Descendants("ItemWidthCM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemWidthCM").Value), 0, surveyItem.Descendants("ItemWidthCM").Value)))
                        cmd.Parameters.AddWithValue("@widthins", If(surveyItem.Descendants("ItemWidthINS") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemWidthINS").Value), 0, surveyItem.Descendants("ItemWidthINS").Value)))
                        cmd.Parameters.AddWithValue("@depthcm", If(surveyItem.Descendants("ItemDepthCM") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemDepthCM").Value), 0, surveyItem.Descendants("ItemDepthCM").Value)))
                        cmd.Parameters.AddWithValue("@depthins", If(surveyItem.Descendants("ItemDepthINS") Is Nothing, 0, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemDepthINS").Value), 0, surveyItem.Descendants("ItemDepthINS").Value)))
                        ' Notes travel as base64 text in the XML and are stored as binary. Text
                        ' that is not valid base64 throws FormatException, which ends the loop
                        ' through the Catch below.
                        cmdSql = New SqlParameter("@itemnotes", SqlDbType.Binary)
                        If Not surveyItem.Descendants("ItemNotes") Is Nothing AndAlso Not String.IsNullOrEmpty(surveyItem.Descendants("ItemNotes").Value) Then
                            cmdSql.Value = Convert.FromBase64String(surveyItem.Descendants("ItemNotes").Value)
                        Else
                            cmdSql.Value = DBNull.Value
                        End If
                        cmd.Parameters.Add(cmdSql)
                        cmdSql = New SqlParameter("@itemimage", SqlDbType.Binary)
                        ' IsSynced decides the image. When it is present and true, the image is
                        ' decoded. When it is present and false, NULL is stored. When it is absent
                        ' or empty, the image is decoded as well. CBool accepts "True"/"False"
                        ' text, and other text throws.
                        If Not surveyItem.Descendants("IsSynced") Is Nothing AndAlso Not String.IsNullOrEmpty(surveyItem.Descendants("IsSynced").Value) Then
                            If CBool(surveyItem.Descendants("IsSynced").Value) Then
                                cmdSql.Value = If(
                                    surveyItem.Descendants("ItemImage") IsNot Nothing,
                                    If(Not String.IsNullOrEmpty(surveyItem.Descendants("ItemImage").Value),
                                       Convert.FromBase64String(surveyItem.Descendants("ItemImage").Value), DBNull.Value), DBNull.Value
                                )
                            Else
                                cmdSql.Value = DBNull.Value
                            End If
                        Else
                            cmdSql.Value = If(
                                surveyItem.Descendants("ItemImage") IsNot Nothing,
                                    If(Not String.IsNullOrEmpty(surveyItem.Descendants("ItemImage").Value),
                                       Convert.FromBase64String(surveyItem.Descendants("ItemImage").Value), DBNull.Value), DBNull.Value
                             )
                        End If


                        cmd.Parameters.Add(cmdSql)
                        ' NotGoing defaults to False when the element is missing or empty;
                        ' otherwise its text is passed as is.
                        cmd.Parameters.AddWithValue("@notgoing", If(surveyItem.Descendants("NotGoing") Is Nothing, False, If(String.IsNullOrEmpty(surveyItem.Descendants("NotGoing").Value), False, surveyItem.Descendants("NotGoing").Value)))
                        cmd.Parameters.AddWithValue("@itemnumber", If(surveyItem.Descendants("ItemNumber") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("ItemNumber").Value), String.Empty, surveyItem.Descendants("ItemNumber").Value)))
                        cmd.Parameters.AddWithValue("@containerno", If(surveyItem.Descendants("ContainerNo") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("ContainerNo").Value), String.Empty, surveyItem.Descendants("ContainerNo").Value)))
                        ' The XML element is named SerialNo while the column is SerialNumber.
                        cmd.Parameters.AddWithValue("@serialnumber", If(surveyItem.Descendants("SerialNo") Is Nothing, String.Empty, If(String.IsNullOrEmpty(surveyItem.Descendants("SerialNo").Value), String.Empty, surveyItem.Descendants("SerialNo").Value)))
                        ' SqlClient refuses to run a command on a connection with a pending local
                        ' transaction unless the command is enlisted in it. This method never
                        ' commits or rolls back, so whoever owns Me.transaction decides whether
                        ' the rows persist.
                        cmd.Transaction = Me.transaction

                        cmd.ExecuteNonQuery()

                        log.Info("Survey item update done.")

                    Next


                    log.Info("All survey item update done.")
                    ' Reached only after every matching element has been inserted without an
                    ' exception.
                    Return True

                Else

                    log.Info("Survey item not found.")
                    Return False
                End If


            Else

                log.Info("UpdateRoomItem Error : Null reference")

                Return False
            End If

        Catch ex As Exception
            ' The error is swallowed. Rows inserted earlier in this call remain in the open
            ' transaction, so a False result can still leave some of this room's items pending.
            log.Error("UpdateRoomItem Error ", ex)
            Return False

        Finally
            log.Info("---------------UpdateRoomItem End---------------")
            ' Clearing the fields drops this method's references only; the command objects are not
            ' disposed here.
            cmd = Nothing
            cmdSql = Nothing
        End Try

    End Function


#End Region


#Region "   Get MoverCompany ID "

    ''' <summary>
    ''' Returns the first non-zero ClientID from tblPreferences, or 0 when there is none or when
    ''' reading fails.
    ''' </summary>
    Public Function GetMoverCompanyID() As Integer
        Dim sql As String = String.Empty
        Dim moverCompanyID = 0
        Dim reader As SqlDataReader = Nothing

        Try

            ' Unlike the other methods here, this one opens the shared connection itself when it
            ' is closed, and it leaves it open afterwards.
            If Me.sqlConnection.State = ConnectionState.Closed Then

                Me.sqlConnection.Open()

            End If

            ' TOP 1 without ORDER BY lets the server return any qualifying row. Excluding 0 keeps
            ' a zero ClientID from being mistaken for a real company, since 0 already means "none"
            ' to callers.
            sql = "SELECT TOP 1 ClientID FROM tblPreferences WHERE ClientID <> 0"
            ' This replaces the form's shared sqlCommand field, so any earlier command held there
            ' is no longer reachable through it.
            Me.sqlCommand = New SqlCommand(sql, Me.sqlConnection)

            reader = sqlCommand.ExecuteReader()

            If Not reader Is Nothing Then
                If reader.HasRows Then
                    ' Because of TOP 1 this loop runs at most once. With no qualifying row,
                    ' moverCompanyID keeps its starting 0.
                    While reader.Read()

                        ' The column value arrives as Object and is converted into the Integer
                        ' variable inferred from the literal 0.
                        moverCompanyID = reader.Item("ClientID")

                    End While
                End If
            End If

            log.Info($"MoverCompanyID : {moverCompanyID} ")

            ' The reader is closed before returning so the connection is free for the caller's
            ' next command; the Finally close then finds it already closed.
            reader.Close()

            Return moverCompanyID
        Catch ex As Exception
            log.Error("GetMoverCompanyID - Error : " & ex.Message)
            ' Besides logging, the error is shown to the user in a message box, and 0 is returned
            ' just as when no row exists.
            MessageBox.Show("Error occured getting the Mover Company ID: " & ex.Message)
            Return 0

        Finally
            If reader IsNot Nothing Then reader.Close()
            reader = Nothing
        End Try
    End Function

#End Region

End Class
