' Reads a single client record from an XML document, flattens its child elements into a string
' dictionary, and hands that dictionary with the client ID to linq.UpdateClientData, whose Boolean
' result becomes the return value. Every field falls back to a default when its element is missing
' or empty, so the dictionary always carries the same keys. The three removal date fields go
' through GetRemovalDatesFromXml first. Any exception is logged and turned into False. Two shared
' helpers delete a folder tree by recursing into subfolders and clearing files level by level
' before removing each folder.
Imports System.IO
Imports System.Data.SqlClient
Imports JalsaTor.MobileSynchronisationProvider.MobileSynchronisation
Imports System.ServiceModel
Partial Public Class Main
    Inherits Form

#Region "Declaration"
#End Region

#Region "save client data"

    ''' <summary>
    ''' Returns False when the document is Nothing, when no tblClient element sits under a root
    ''' element named Root, or when anything throws. Otherwise it returns exactly what
    ''' UpdateClientData reports.
    ''' </summary>
    Private Function SaveClientData(ByVal xDocument As XDocument) As Boolean
        ' Starts as False and is assigned only by the UpdateClientData call, so every early exit
        ' reports failure.
        Dim returnVal As Boolean
        Dim ClientID As Integer
        Dim clientDetailsDictionary As Dictionary(Of String, String) = Nothing
        Try
            If xDocument IsNot Nothing Then
                ' Elements("Root") on the document matches only the root element itself. If Root
                ' holds two or more tblClient elements, SingleOrDefault throws
                ' InvalidOperationException, the Catch below handles it, and nothing is saved.
                Dim tblClient As XElement = (From tbl In xDocument.Elements("Root").Elements("tblClient") Select tbl).SingleOrDefault()
                If tblClient IsNot Nothing Then
                    ' A missing or empty ClientID becomes 0, while text such as "42" converts to
                    ' 42. Non-numeric text throws FormatException, so UpdateClientData is never
                    ' called and the method returns False.
                    ClientID = If(tblClient.Element("ClientID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientID").Value), 0, Convert.ToInt32(tblClient.Element("ClientID").Value)))
                    log.Info(String.Format("Client ID : {0}", Convert.ToString(ClientID)))
                    ' Each key is added once with a distinct literal, so Add cannot hit a
                    ' duplicate key. The dictionary always holds the full key set whatever the XML
                    ' contains.
                    clientDetailsDictionary = New Dictionary(Of String, String)
                    ' For text fields, both an absent element and an empty one become
                    ' String.Empty. A present value is stored as raw element text, including any
                    ' surrounding whitespace.
                    clientDetailsDictionary.Add("CompanyName", If(tblClient.Element("CompanyName") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("CompanyName").Value), String.Empty, tblClient.Element("CompanyName").Value)))
                    clientDetailsDictionary.Add("Title", If(tblClient.Element("Title") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Title").Value), String.Empty, tblClient.Element("Title").Value)))
                    clientDetailsDictionary.Add("Firstname", If(tblClient.Element("Firstname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Firstname").Value), String.Empty, tblClient.Element("Firstname").Value)))
                    clientDetailsDictionary.Add("Surname", If(tblClient.Element("Surname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Surname").Value), String.Empty, tblClient.Element("Surname").Value)))
                    clientDetailsDictionary.Add("Position", If(tblClient.Element("Position") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Position").Value), String.Empty, tblClient.Element("Position").Value)))
                    clientDetailsDictionary.Add("Address1", If(tblClient.Element("Address1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address1").Value), String.Empty, tblClient.Element("Address1").Value)))
                    clientDetailsDictionary.Add("Address2", If(tblClient.Element("Address2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address2").Value), String.Empty, tblClient.Element("Address2").Value)))
                    clientDetailsDictionary.Add("Address3", If(tblClient.Element("Address3") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address3").Value), String.Empty, tblClient.Element("Address3").Value)))
                    clientDetailsDictionary.Add("Address4", If(tblClient.Element("Address4") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Address4").Value), String.Empty, tblClient.Element("Address4").Value)))
                    clientDetailsDictionary.Add("Postcode", If(tblClient.Element("Postcode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Postcode").Value), String.Empty, tblClient.Element("Postcode").Value)))
                    ' ID-style fields default to 0 instead of String.Empty, converted to the
                    ' dictionary's String value type. A present value is not range-checked here.
                    clientDetailsDictionary.Add("CountryID", If(tblClient.Element("CountryID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("CountryID").Value), 0, tblClient.Element("CountryID").Value)))
                    clientDetailsDictionary.Add("Zone", If(tblClient.Element("Zone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Zone").Value), String.Empty, tblClient.Element("Zone").Value)))
                    clientDetailsDictionary.Add("Telephone", If(tblClient.Element("Telephone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Telephone").Value), String.Empty, tblClient.Element("Telephone").Value)))
                    clientDetailsDictionary.Add("Mobile", If(tblClient.Element("Mobile") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Mobile").Value), String.Empty, tblClient.Element("Mobile").Value)))
                    clientDetailsDictionary.Add("Fax", If(tblClient.Element("Fax") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Fax").Value), String.Empty, tblClient.Element("Fax").Value)))
                    clientDetailsDictionary.Add("Email", If(tblClient.Element("Email") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Email").Value), String.Empty, tblClient.Element("Email").Value)))
                    clientDetailsDictionary.Add("DirectionNotes", If(tblClient.Element("DirectionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DirectionNotes").Value), String.Empty, tblClient.Element("DirectionNotes").Value)))
                    clientDetailsDictionary.Add("BuildingType", If(tblClient.Element("BuildingType") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("BuildingType").Value), String.Empty, tblClient.Element("BuildingType").Value)))
                    clientDetailsDictionary.Add("Access", If(tblClient.Element("Access") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Access").Value), String.Empty, tblClient.Element("Access").Value)))
                    clientDetailsDictionary.Add("Parking", If(tblClient.Element("Parking") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("Parking").Value), String.Empty, tblClient.Element("Parking").Value)))
                    clientDetailsDictionary.Add("EnquiryNotes", If(tblClient.Element("EnquiryNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("EnquiryNotes").Value), String.Empty, tblClient.Element("EnquiryNotes").Value)))
                    ' ClientCategoryID, ClientPropertyID, ClientSourceID and ClientReferralID
                    ' follow the same zero default as CountryID.
                    clientDetailsDictionary.Add("ClientCategoryID", If(tblClient.Element("ClientCategoryID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientCategoryID").Value), 0, tblClient.Element("ClientCategoryID").Value)))
                    clientDetailsDictionary.Add("ClientPropertyID", If(tblClient.Element("ClientPropertyID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientPropertyID").Value), 0, tblClient.Element("ClientPropertyID").Value)))
                    clientDetailsDictionary.Add("ClientSourceID", If(tblClient.Element("ClientSourceID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientSourceID").Value), 0, tblClient.Element("ClientSourceID").Value)))
                    clientDetailsDictionary.Add("ClientReferralID", If(tblClient.Element("ClientReferralID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("ClientReferralID").Value), 0, tblClient.Element("ClientReferralID").Value)))
                    ' The condition is written as IsNot Nothing, which reverses the order of the
                    ' other lines, but the outcome matches them. Only a non-empty value is passed
                    ' to GetRemovalDatesFromXml, and an exception there aborts the whole save
                    ' through the Catch.
                    clientDetailsDictionary.Add("RemovalPackDate", If(tblClient.Element("RemovalPackDate") IsNot Nothing, If(String.IsNullOrEmpty(tblClient.Element("RemovalPackDate").Value), String.Empty, GetRemovalDatesFromXml(tblClient.Element("RemovalPackDate").Value)), String.Empty))
                    clientDetailsDictionary.Add("RemovalDate", If(tblClient.Element("RemovalDate") IsNot Nothing, If(String.IsNullOrEmpty(tblClient.Element("RemovalDate").Value), String.Empty, GetRemovalDatesFromXml(tblClient.Element("RemovalDate").Value)), String.Empty))
                    clientDetailsDictionary.Add("RemovalDeliveryDate", If(tblClient.Element("RemovalDeliveryDate") IsNot Nothing, If(String.IsNullOrEmpty(tblClient.Element("RemovalDeliveryDate").Value), String.Empty, GetRemovalDatesFromXml(tblClient.Element("RemovalDeliveryDate").Value)), String.Empty))
                    ' RemovalPeriod is stored as raw text and does not go through the date
                    ' conversion applied to the three removal date fields.
                    clientDetailsDictionary.Add("RemovalPeriod", If(tblClient.Element("RemovalPeriod") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("RemovalPeriod").Value), String.Empty, tblClient.Element("RemovalPeriod").Value)))
                    ' The D-prefixed keys repeat the first contact and address set as a second
                    ' block, with the same empty-string defaults.
                    clientDetailsDictionary.Add("DCompanyName", If(tblClient.Element("DCompanyName") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DCompanyName").Value), String.Empty, tblClient.Element("DCompanyName").Value)))
                    clientDetailsDictionary.Add("DTitle", If(tblClient.Element("DTitle") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DTitle").Value), String.Empty, tblClient.Element("DTitle").Value)))
                    clientDetailsDictionary.Add("DFirstname", If(tblClient.Element("DFirstname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DFirstname").Value), String.Empty, tblClient.Element("DFirstname").Value)))
                    clientDetailsDictionary.Add("DSurname", If(tblClient.Element("DSurname") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DSurname").Value), String.Empty, tblClient.Element("DSurname").Value)))
                    clientDetailsDictionary.Add("DPosition", If(tblClient.Element("DPosition") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DPosition").Value), String.Empty, tblClient.Element("DPosition").Value)))
                    clientDetailsDictionary.Add("DAddress1", If(tblClient.Element("DAddress1") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress1").Value), String.Empty, tblClient.Element("DAddress1").Value)))
                    clientDetailsDictionary.Add("DAddress2", If(tblClient.Element("DAddress2") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress2").Value), String.Empty, tblClient.Element("DAddress2").Value)))
                    clientDetailsDictionary.Add("DAddress3", If(tblClient.Element("DAddress3") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress3").Value), String.Empty, tblClient.Element("DAddress3").Value)))
                    clientDetailsDictionary.Add("DAddress4", If(tblClient.Element("DAddress4") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAddress4").Value), String.Empty, tblClient.Element("DAddress4").Value)))
                    clientDetailsDictionary.Add("DPostcode", If(tblClient.Element("DPostcode") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DPostcode").Value), String.Empty, tblClient.Element("DPostcode").Value)))
                    ' DCountryID defaults to 0 in the same way as CountryID.
                    clientDetailsDictionary.Add("DCountryID", If(tblClient.Element("DCountryID") Is Nothing, 0, If(String.IsNullOrEmpty(tblClient.Element("DCountryID").Value), 0, tblClient.Element("DCountryID").Value)))
                    clientDetailsDictionary.Add("DZone", If(tblClient.Element("DZone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DZone").Value), String.Empty, tblClient.Element("DZone").Value)))
                    clientDetailsDictionary.Add("DTelephone", If(tblClient.Element("DTelephone") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DTelephone").Value), String.Empty, tblClient.Element("DTelephone").Value)))
                    clientDetailsDictionary.Add("DMobile", If(tblClient.Element("DMobile") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DMobile").Value), String.Empty, tblClient.Element("DMobile").Value)))
                    clientDetailsDictionary.Add("DFax", If(tblClient.Element("DFax") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DFax").Value), String.Empty, tblClient.Element("DFax").Value)))
                    clientDetailsDictionary.Add("DEmail", If(tblClient.Element("DEmail") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DEmail").Value), String.Empty, tblClient.Element("DEmail").Value)))
                    clientDetailsDictionary.Add("DDirectionNotes", If(tblClient.Element("DDirectionNotes") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DDirectionNotes").Value), String.Empty, tblClient.Element("DDirectionNotes").Value)))
                    clientDetailsDictionary.Add("DBuildingType", If(tblClient.Element("DBuildingType") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DBuildingType").Value), String.Empty, tblClient.Element("DBuildingType").Value)))
                    clientDetailsDictionary.Add("DAccess", If(tblClient.Element("DAccess") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DAccess").Value), String.Empty, tblClient.Element("DAccess").Value)))
                    clientDetailsDictionary.Add("DParking", If(tblClient.Element("DParking") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("DParking").Value), String.Empty, tblClient.Element("DParking").Value)))
                    ' ParentRefNumber is read with the same empty-string default and is the last
                    ' key added before the dictionary is passed on.
                    clientDetailsDictionary.Add("ParentRefNumber", If(tblClient.Element("ParentRefNumber") Is Nothing, String.Empty, If(String.IsNullOrEmpty(tblClient.Element("ParentRefNumber").Value), String.Empty, tblClient.Element("ParentRefNumber").Value)))

                    '' save client details
                    returnVal = linq.UpdateClientData(ClientID, clientDetailsDictionary, log)
                End If
            End If
            ' Reached with False when the document or tblClient is absent, since UpdateClientData
            ' was never called.
            Return returnVal
        Catch ex As Exception
            ' The exception is logged with its stack and not rethrown, so callers see only the
            ' Boolean result.
            log.Error("saveClientData - Error", ex)
            ' Every throwing step comes before or inside the UpdateClientData call, so returnVal
            ' is still False here.
            Return returnVal
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Deletes the folder, the files directly inside it, and each subfolder with all of its
    ''' contents, working down the tree one level at a time. Exceptions are not caught here, so a
    ''' failure can leave the tree partly deleted. A path that does not exist is ignored.
    ''' </summary>
    Public Shared Sub DeleteFileFolder(ByVal directoryPath As String)
        Dim directoryNames As IEnumerable(Of String)
        'first delete all to the files inside folders then delete the folders
        If Directory.Exists(directoryPath) Then
            ' GetDirectories lists only immediate subfolders. Deeper levels are reached by the
            ' recursive call in the loop.
            directoryNames = Directory.GetDirectories(directoryPath).AsEnumerable()
            If directoryNames IsNot Nothing AndAlso Not directoryNames.Count = 0 Then
                For Each folderName As String In directoryNames
                    ' This clears the subfolder's own files. The recursive call on the next line
                    ' then calls DeleteFile on the same folder again and finds it already empty of
                    ' files.
                    DeleteFile(folderName)
                    ' Each subfolder is fully removed before its parent's Directory.Delete runs,
                    ' because that overload removes only an empty folder. Recursion depth equals
                    ' the nesting depth of the tree.
                    DeleteFileFolder(folderName)
                Next
            End If
            'delete the files
            DeleteFile(directoryPath)
            'delete folder
            Directory.Delete(directoryPath)
        End If
    End Sub

    ''' <summary>
    ''' Deletes only the files directly inside the given folder, not its subfolders. The folder
    ''' itself must exist, or Directory.GetFiles throws.
    ''' </summary>
    Private Shared Sub DeleteFile(ByVal directoryName As String)
        Dim deleteFiles As IEnumerable(Of String)
        ' GetFiles returns a fixed array, so deleting files in the loop does not disturb the
        ' enumeration.
        deleteFiles = Directory.GetFiles(directoryName).AsEnumerable()
        If deleteFiles IsNot Nothing AndAlso Not deleteFiles.Count = 0 Then
            For Each fileName As String In deleteFiles
                File.Delete(fileName)
            Next
        End If
    End Sub
End Class
