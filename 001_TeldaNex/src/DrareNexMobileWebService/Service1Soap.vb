' Declares the SOAP contract for a web service that handles mobile logon and passwords, survey and
' job data moving between tablets and the server, appointment deletion and comparison, checklists,
' vehicle logs and email sending. The service matches each operation by its Action string. Every
' operation is serialized with XmlSerializer and waits for a reply. Some operations take a single
' request object and return a response object. The rest take plain parameters, and several of
' those hand results back through ByRef parameters. The interface holds no state and marks no
' operation as initiating or terminating, so the contract imposes no order of calls; a sequence
' such as listing, downloading and then reporting success is left to the callers.
Option Strict On
Option Explicit On


Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' A client endpoint finds this contract through ConfigurationName, which its contract setting
    ''' in configuration must repeat exactly. Renaming the interface leaves that lookup working.
    ''' Editing the string without the configuration leaves the endpoint unresolved when a channel
    ''' is created.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ServiceModel.ServiceContractAttribute(ConfigurationName:="MoveManMobileWebService.Service1Soap")>  _
    Public Interface Service1Soap
        
        ''' <summary>
        ''' Each Action below is the SOAP action header the service dispatches on, so it must match
        ''' the service character for character. A ReplyAction of "*" means the reply's action
        ''' header is not checked. XmlSerializerFormat maps the exchanged types by their public
        ''' read-write members instead of by data contract attributes, and SupportFaults lets SOAP
        ''' fault details be read with the same serializer. With no parameters, HelloWorld's request
        ''' body is an empty wrapper, and its String comes back in the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/HelloWorld", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function HelloWorld() As String
        
        ''' <summary>
        ''' The logon inputs travel inside MoveManMobileLogonRequest and the answer inside
        ''' MoveManMobileLogonResponse. The XML layout is therefore set by those two types, so
        ''' adding a logon field means changing them, not this signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileLogon", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileLogon(ByVal request As MoveManMobileLogonRequest) As MoveManMobileLogonResponse
        
        ''' <summary>
        ''' Plain parameters are wrapped in an element named after the operation, with one child
        ''' element per parameter, named after that parameter. Renaming email, password or
        ''' isMoveManForSurveys therefore changes the XML the service receives, even though Visual
        ''' Basic callers pass them by position.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileEmployeeRegistration", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileEmployeeRegistration(ByVal email As String, ByVal password As String, ByVal isMoveManForSurveys As Boolean) As String
        
        ''' <summary>
        ''' The return is typed Object, so XmlSerializer builds whatever type the reply's XML
        ''' declares. When the reply carries no recognised type marker, the value can arrive as an
        ''' array of XML nodes rather than a simple value. A caller compiled with Option Strict On
        ''' must convert the result explicitly before using it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/ChangeMoveManMobilePassword", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function ChangeMoveManMobilePassword(ByVal email As String, ByVal password As String) As Object
        
        ''' <summary>
        ''' Takes the email and password as two strings and returns one string produced by the
        ''' service. The contract says nothing about the result's format, so callers should treat it
        ''' as opaque text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileEncryptedPassword", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileEncryptedPassword(ByVal email As String, ByVal password As String) As String
        
        ''' <summary>
        ''' Unlike MoveManMobileEncryptedPassword, no email is sent, so the single string is all the
        ''' service receives to produce its result.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileDecryptedPassword", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileDecryptedPassword(ByVal encryptedPassword As String) As String
        
        ''' <summary>
        ''' MoveManMobileMoverUpload is a separate server operation from the NewUpload call declared
        ''' next. Which method a caller invokes decides both the operation that runs and the request
        ''' type that must be filled.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileMoverUpload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileMoverUpload(ByVal request As MoveManMobileMoverUploadRequest) As MoveManMobileMoverUploadResponse
        
        ''' <summary>
        ''' The operation on the wire is NewUpload, chosen by the Action, not by the method name.
        ''' The suffix only keeps this method apart from MoveManMobileMoverUpload, because one
        ''' contract cannot hold two operations with the same name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/NewUpload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileMoverUpload1(ByVal request As NewUpload) As NewUpload1
        
        ''' <summary>
        ''' The preference upload follows the request/response pattern, so every value the service
        ''' needs must be set on the MoveManMobilePreferenceUploadRequest object before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobilePreferenceUpload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobilePreferenceUpload(ByVal request As MoveManMobilePreferenceUploadRequest) As MoveManMobilePreferenceUploadResponse
        
        ''' <summary>
        ''' The Action, the method name and both message type names share one spelling. The Action
        ''' must stay as written for the service to match it, whatever is done to the method name.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobilePreferenceDownlaod", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobilePreferenceDownlaod(ByVal request As MoveManMobilePreferenceDownlaodRequest) As MoveManMobilePreferenceDownlaodResponse
        
        ''' <summary>
        ''' The tablet download is split across three operations: a list here, the data in
        ''' MoveManMobileTabletDownloadData, and a success report in
        ''' MoveManMobileTabletDownloadDataSuccess. Each is an independent request and reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileTabletDownloadList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileTabletDownloadList(ByVal request As MoveManMobileTabletDownloadListRequest) As MoveManMobileTabletDownloadListResponse
        
        ''' <summary>
        ''' The response type carries whatever the service returns for the requested tablet data.
        ''' Its size is bounded by the binding's message limits, not by anything in this signature.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileTabletDownloadData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileTabletDownloadData(ByVal request As MoveManMobileTabletDownloadDataRequest) As MoveManMobileTabletDownloadDataResponse
        
        ''' <summary>
        ''' Only a Boolean comes back, so the caller learns whether the call succeeded but not why
        ''' it failed. The credentials travel again with this call rather than being held from an
        ''' earlier logon, because the contract keeps no state between calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileTabletDownloadDataSuccess", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileTabletDownloadDataSuccess(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer) As Boolean
        
        ''' <summary>
        ''' This is a separate operation from MoveManMobileTabletDownloadDataSuccess, with its own
        ''' Action. The choice between them is made by which method is called, and only this one
        ''' sends tabletVersion.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileTabletDownloadDataSuccess1", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileTabletDownloadDataSuccess1(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer, ByVal tabletVersion As String) As Boolean
        
        ''' <summary>
        ''' The tablet upload uses its own request and response types, separate from the mover
        ''' upload types, so the two upload paths can change independently.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileTabletUpload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileTabletUpload(ByVal request As MoveManMobileTabletUploadRequest) As MoveManMobileTabletUploadResponse
        
        ''' <summary>
        ''' Mover downloads mirror the tablet flow: a list, then the data, then a success call. The
        ''' contract does not check that they are called in that order.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileMoverDownloadList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileMoverDownloadList(ByVal request As MoveManMobileMoverDownloadListRequest) As MoveManMobileMoverDownloadListResponse
        
        ''' <summary>
        ''' The data comes back inside MoveManMobileMoverDownloadResponse. Any partial result or
        ''' message the service includes has to be read from that type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileMoverDownload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileMoverDownload(ByVal request As MoveManMobileMoverDownloadRequest) As MoveManMobileMoverDownloadResponse
        
        ''' <summary>
        ''' Both IDs are Integer, so each is always sent; a caller without a real value still sends
        ''' some number, such as 0. Because they sit side by side with the same type, swapping
        ''' moverCompanyID and moveManMobileID compiles without warning.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileMoverDownloadSuccess", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileMoverDownloadSuccess(ByVal moverCompanyID As Integer, ByVal moveManMobileID As Integer) As Boolean
        
        ''' <summary>
        ''' InsertOrUpdateSurveyStandardItems begins a family of InsertOrUpdate operations. Some of
        ''' them take request objects and others take plain IDs with ByRef outputs, so callers must
        ''' use the right style for each one.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardItems", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardItems(ByVal request As InsertOrUpdateSurveyStandardItemsRequest) As InsertOrUpdateSurveyStandardItemsResponse
        
        ''' <summary>
        ''' The translation data goes inside the request type, unlike the plain-parameter
        ''' translation operations further down.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyConditionTranslation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyConditionTranslation(ByVal request As InsertOrUpdateSurveyConditionTranslationRequest) As InsertOrUpdateSurveyConditionTranslationResponse
        
        ''' <summary>
        ''' The survey item is sent as one request object, and the response type carries whatever
        ''' the service reports back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyItem", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyItem(ByVal request As InsertOrUpdateSurveyItemRequest) As InsertOrUpdateSurveyItemResponse
        
        ''' <summary>
        ''' returnID and returnMessage are ByRef, so they are sent with the request and overwritten
        ''' from the reply. For example, a variable holding 0 before the call holds the ID in the
        ''' reply, such as 57, afterwards. The Boolean result and both outputs arrive in the same
        ''' reply, so returnMessage can be read whether the call returned True or False.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyLanguage", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyLanguage(ByVal surveyLanguageID As Integer, ByVal surveyLanguage As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The same ByRef returnID and returnMessage pattern applies. notIncluded is an extra
        ''' Boolean input that is always sent, as False when the caller does not set it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyMode", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyMode(ByVal surveyModeID As Integer, ByVal surveyMode As String, ByVal notIncluded As Boolean, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' Three Integer keys come first, in positional order. Passing surveyLanguageID where
        ''' surveyModeID belongs compiles without error and sends the wrong IDs, so argument order
        ''' matters here more than usual.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyModeTranslation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyModeTranslation(ByVal surveyModeTranslationID As Integer, ByVal surveyLanguageID As Integer, ByVal surveyModeID As Integer, ByVal modeTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The pack type takes an ID and a text value, and its result comes back through the ByRef
        ''' returnID and returnMessage variables as well as the Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyPackType", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyPackType(ByVal surveyPackTypeID As Integer, ByVal surveyPackType As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The argument order is the same as in the mode translation: the translation ID, then the
        ''' language ID, then the pack type ID, then the text. All three keys are Integer, so the
        ''' compiler cannot catch a swap.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyPackTypeTranslation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyPackTypeTranslation(ByVal surveyPackTypeTranslationID As Integer, ByVal surveyLanguageID As Integer, ByVal surveyPackTypeID As Integer, ByVal packTypeTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The preferences are carried inside InsertOrUpdateSurveyPreferencesRequest, so the fields
        ''' the service reads are defined there.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyPreferences", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyPreferences(ByVal request As InsertOrUpdateSurveyPreferencesRequest) As InsertOrUpdateSurveyPreferencesResponse
        
        ''' <summary>
        ''' The presentation data uses the request/response pattern, and any returned ID must be
        ''' read from the response object, not from ByRef arguments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyPresentation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyPresentation(ByVal request As InsertOrUpdateSurveyPresentationRequest) As InsertOrUpdateSurveyPresentationResponse
        
        ''' <summary>
        ''' The question is sent as a request object. Its response type is the only place a result
        ''' comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyQuestion", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyQuestion(ByVal request As InsertOrUpdateSurveyQuestionRequest) As InsertOrUpdateSurveyQuestionResponse
        
        ''' <summary>
        ''' The room operations that follow (room, room standard item, room type, room type
        ''' property) each have their own request and response types. Changing one does not affect
        ''' the others.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyRoom", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyRoom(ByVal request As InsertOrUpdateSurveyRoomRequest) As InsertOrUpdateSurveyRoomResponse
        
        ''' <summary>
        ''' The room standard item data is carried entirely inside
        ''' InsertOrUpdateSurveyRoomStandardItemRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyRoomStandardItem", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyRoomStandardItem(ByVal request As InsertOrUpdateSurveyRoomStandardItemRequest) As InsertOrUpdateSurveyRoomStandardItemResponse
        
        ''' <summary>
        ''' The room type is sent and answered through its own message types.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyRoomType", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyRoomType(ByVal request As InsertOrUpdateSurveyRoomTypeRequest) As InsertOrUpdateSurveyRoomTypeResponse
        
        ''' <summary>
        ''' The room type property uses its own message types, independent of
        ''' InsertOrUpdateSurveyRoomType.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyRoomTypeProperty", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyRoomTypeProperty(ByVal request As InsertOrUpdateSurveyRoomTypePropertyRequest) As InsertOrUpdateSurveyRoomTypePropertyResponse
        
        ''' <summary>
        ''' This operation follows the plain-parameter translation pattern: three Integer keys, the
        ''' text, then the ByRef returnID and returnMessage that the reply overwrites.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyRoomTypeTranslation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyRoomTypeTranslation(ByVal surveyRoomTypeTranslationID As Integer, ByVal surveyLanguageID As Integer, ByVal surveyRoomTypeID As Integer, ByVal surveyRoomTypeTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The material data for a standard item goes inside the request object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardItemMaterial", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardItemMaterial(ByVal request As InsertOrUpdateSurveyStandardItemMaterialRequest) As InsertOrUpdateSurveyStandardItemMaterialResponse
        
        ''' <summary>
        ''' Unlike the mode, pack type and room type translations, the standard item translation is
        ''' wrapped in a request type rather than sent as plain parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardItemTranslation", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardItemTranslation(ByVal request As InsertOrUpdateSurveyStandardItemTranslationRequest) As InsertOrUpdateSurveyStandardItemTranslationResponse
        
        ''' <summary>
        ''' The standard question travels inside InsertOrUpdateSurveyStandardQuestionRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardQuestion", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardQuestion(ByVal request As InsertOrUpdateSurveyStandardQuestionRequest) As InsertOrUpdateSurveyStandardQuestionResponse
        
        ''' <summary>
        ''' The question set uses the ID, text, ByRef returnID and ByRef returnMessage shape shared
        ''' with the language and pack type operations.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardQuestionSet", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardQuestionSet(ByVal surveyStandardQuestionSetID As Integer, ByVal surveyStandardQuestionSet As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The same four-argument shape applies here. The text goes in surveyStandardQuestionType,
        ''' and the results come back through the Boolean and the two ByRef variables.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardQuestionType", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardQuestionType(ByVal surveyStandardQuestionTypeID As Integer, ByVal surveyStandardQuestionType As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
        
        ''' <summary>
        ''' The answer for a question type travels inside its own request type.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardQuestionTypeAnswer", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardQuestionTypeAnswer(ByVal request As InsertOrUpdateSurveyStandardQuestionTypeAnswerRequest) As InsertOrUpdateSurveyStandardQuestionTypeAnswerResponse
        
        ''' <summary>
        ''' The standard room is sent through the request/response pattern.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurveyStandardRoom", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurveyStandardRoom(ByVal request As InsertOrUpdateSurveyStandardRoomRequest) As InsertOrUpdateSurveyStandardRoomResponse
        
        ''' <summary>
        ''' The survey record itself is sent through InsertOrUpdateSurveyRequest, and the reply
        ''' comes back in InsertOrUpdateSurveyResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertOrUpdateSurvey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertOrUpdateSurvey(ByVal request As InsertOrUpdateSurveyRequest) As InsertOrUpdateSurveyResponse
        
        ''' <summary>
        ''' Two outputs come back in one reply: fileNames is ByRef and is written back from the
        ''' reply, and the return value is a jagged array with one byte array per element.
        ''' moverCompanyID is a String here, unlike the Integer used by most other operations, so a
        ''' numeric ID must be turned into text before the call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileFinishSurveyDownload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileFinishSurveyDownload(ByRef fileNames() As String, ByVal moverCompanyID As String) As Byte()()
        
        ''' <summary>
        ''' moveManMobileID comes first and moverCompanyID second, the reverse of
        ''' MoveManMobileMoverDownloadSuccess. Both are Integer, so an order mix-up compiles without
        ''' error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/checkMoverDownloadedDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function checkMoverDownloadedDate(ByVal moveManMobileID As Integer, ByVal moverCompanyID As Integer) As Boolean
        
        ''' <summary>
        ''' Returns an array of tblMoveManMobile records for one mover company. Each element is
        ''' rebuilt by XmlSerializer from the reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/getFinishedButNotDownloadedSurvey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function getFinishedButNotDownloadedSurvey(ByVal moverCompanyID As Integer) As tblMoveManMobile()
        
        ''' <summary>
        ''' Returns file names as strings; the file contents are fetched separately through
        ''' GetTabletUploadedFileData.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTabletUploadedFiles", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTabletUploadedFiles(ByVal moverCompanyID As Integer) As String()
        
        ''' <summary>
        ''' The file to read is named inside GetTabletUploadedFileDataRequest, and its data comes
        ''' back in the response object.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetTabletUploadedFileData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetTabletUploadedFileData(ByVal request As GetTabletUploadedFileDataRequest) As GetTabletUploadedFileDataResponse
        
        ''' <summary>
        ''' Takes an array of names and returns one Boolean for the whole batch, so a False result
        ''' does not show which name failed.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RenameSurveyDataFile", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RenameSurveyDataFile(ByVal fileName() As String) As Boolean
        
        ''' <summary>
        ''' Like RenameSurveyDataFile, deletes by a list of names and reports one Boolean for all of
        ''' them.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteFinishSurveyDataFile", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteFinishSurveyDataFile(ByVal lstfilename() As String) As Boolean
        
        ''' <summary>
        ''' All six arguments are String and positional, so swapping hostName and userName, or the
        ''' two addresses, compiles without error. The parameter names, fromEmilID included, are the
        ''' element names in the request, so renaming any of them changes the XML sent.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendEmail", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendEmail(ByVal fromEmilID As String, ByVal toEmailID As String, ByVal body As String, ByVal hostName As String, ByVal userName As String, ByVal password As String) As String
        
        ''' <summary>
        ''' The file and its target are described inside SaveFileToHDRequest, and the outcome comes
        ''' back in SaveFileToHDResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SaveFileToHD", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SaveFileToHD(ByVal request As SaveFileToHDRequest) As SaveFileToHDResponse
        
        ''' <summary>
        ''' The appointment fields travel in the request type, so this operation has no
        ''' positional-argument risk.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateAppointmentDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateAppointmentDetails(ByVal request As UpdateAppointmentDetailsRequest) As UpdateAppointmentDetailsResponse
        
        ''' <summary>
        ''' appointmentIDList is one String, not an array, so all IDs must be packed into a single
        ''' text value in whatever form the service parses. The result is an Integer array whose
        ''' meaning this contract does not define.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteAppointmentsByList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteAppointmentsByList(ByVal appointmentIDList As String, ByVal moverCompanyID As Integer) As Integer()
        
        ''' <summary>
        ''' Same as DeleteAppointmentsByList but with currentDate added. A Date is written as an XML
        ''' date-time whose Kind decides whether an offset, a Z or nothing is written, so the same
        ''' clock time sent as Local and as Utc can reach the service as different instants.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteAppointmentsByList_New", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteAppointmentsByList_New(ByVal appointmentIDList As String, ByVal moverCompanyID As Integer, ByVal currentDate As Date) As Integer()
        
        ''' <summary>
        ''' With no list, only the company ID is sent, so which appointments are chosen is decided
        ''' entirely by the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteAppointmentsByNoList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteAppointmentsByNoList(ByVal moverCompanyID As Integer) As Integer()
        
        ''' <summary>
        ''' Adds currentDate to DeleteAppointmentsByNoList. The same Date serialization rules as
        ''' DeleteAppointmentsByList_New apply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteAppointmentsByNoList_New", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteAppointmentsByNoList_New(ByVal moverCompanyID As Integer, ByVal currentDate As Date) As Integer()
        
        ''' <summary>
        ''' The DataSet writes its own XML through its IXmlSerializable implementation, so both its
        ''' tables and its schema go into the request. A large DataSet can exceed the binding's
        ''' message size limits even when the other arguments are small.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteAppointments", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteAppointments(ByVal dataSet As System.Data.DataSet, ByVal moverCompanyId As Integer) As Integer()
        
        ''' <summary>
        ''' GetAllSurveys takes no filter, so the reply holds every tblCustomSurvey the service
        ''' returns in one message.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAllSurveys", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAllSurveys() As tblCustomSurvey()
        
        ''' <summary>
        ''' Returns the rooms for one survey ID as an array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSurveyRoomsByID", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSurveyRoomsByID(ByVal surveyID As Integer) As tblCustomSurveyRoom()
        
        ''' <summary>
        ''' Both IDs are needed to select room items: the survey ID first, then the room ID.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSurveyRoomItemsByRoomAndSurveyID", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSurveyRoomItemsByRoomAndSurveyID(ByVal surveyID As Integer, ByVal surveyRoomID As Integer) As tblCustomSurveyRoomItem()
        
        ''' <summary>
        ''' Three Integer keys in survey, room, item order select a single tblSurveyItem, so a
        ''' swapped argument picks a different item without any error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSurveyItemDetailsByID", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSurveyItemDetailsByID(ByVal surveyID As Integer, ByVal surveyRoomID As Integer, ByVal surveyitemID As Integer) As tblSurveyItem
        
        ''' <summary>
        ''' Lookup lists for modes and pack types take no arguments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSurveyModeList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSurveyModeList() As tblSurveyMode()
        
        ''' <summary>
        ''' Returns the pack type list as an array of tblSurveyPackType.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSurveyPackTypeList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSurveyPackTypeList() As tblSurveyPackType()
        
        ''' <summary>
        ''' Deleting an item needs only its ID, while DeleteSurveyRoom below needs both the room and
        ''' survey IDs.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteSurveyItem", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteSurveyItem(ByVal surveyItemID As Integer) As Boolean
        
        ''' <summary>
        ''' The room ID comes before the survey ID, the opposite order to
        ''' GetSurveyRoomItemsByRoomAndSurveyID.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteSurveyRoom", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteSurveyRoom(ByVal surveyRoomID As Integer, ByVal surveyID As Integer) As Boolean
        
        ''' <summary>
        ''' Returns True or False for the delete of one survey by ID.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DeleteSurvey", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DeleteSurvey(ByVal surveyID As Integer) As Boolean
        
        ''' <summary>
        ''' Takes seventeen positional arguments, most of them String even for volumes, weights and
        ''' dimensions, so numbers go as text in whatever format the caller produces. For example,
        ''' 1.5 formatted under a culture with a comma separator becomes "1,5". Swapping two
        ''' adjacent String arguments, such as widthCM and widthIns, compiles without error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateSurveyItem", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateSurveyItem(ByVal surveyItem As Integer, ByVal description As String, ByVal surveyModeID As Integer, ByVal surveyPackType As Integer, ByVal volumeFT As String, ByVal volumeM As String, ByVal weightKg As String, ByVal weightLbs As String, ByVal conditionNotes As String, ByVal insuranceValue As String, ByVal quanity As Integer, ByVal widthCM As String, ByVal widthIns As String, ByVal depthCM As String, ByVal depthIns As String, ByVal heightCM As String, ByVal heightIns As String) As String
        
        ''' <summary>
        ''' Updates a room's description and notes by room ID and returns a String from the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateSurveyRoom", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateSurveyRoom(ByVal surveyRoomID As Integer, ByVal description As String, ByVal roomNotes As String) As String
        
        ''' <summary>
        ''' Takes no filter and returns an array of SurveyAppointments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSurveyAppointments", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSurveyAppointments() As SurveyAppointments()
        
        ''' <summary>
        ''' Returns Object, so the same explicit conversion rules as ChangeMoveManMobilePassword
        ''' apply. employeeName and returnMessage are ByRef and overwritten from the reply, so the
        ''' caller gets three results from one call.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AuthenticateOfficeStaff", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AuthenticateOfficeStaff(ByVal emailID As String, ByVal password As String, ByRef employeeName As String, ByRef returnMessage As String) As Object
        
        ''' <summary>
        ''' Returns the employee list as tblMoveManMobileEmployee records.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManUsersList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManUsersList() As tblMoveManMobileEmployee()
        
        ''' <summary>
        ''' value is Object, so a simple type such as String, Integer or Boolean is written with a
        ''' type marker. Other types must be known to the serializer, or the call fails while the
        ''' request is being written. categoryValue is sent as separate text.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateForMoveManUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateForMoveManUser(ByVal employeeID As Integer, ByVal value As Object, ByVal categoryValue As String) As String
        
        ''' <summary>
        ''' moverCompanyID is a String here, as in MoveManMobileFinishSurveyDownload, while
        ''' employeeID stays Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertMoveManUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertMoveManUser(ByVal employeeID As Integer, ByVal moverCompanyID As String, ByVal emailID As String, ByVal password As String, ByVal discontinue As Boolean) As String
        
        ''' <summary>
        ''' Returns a single tblMoveManMobileEmployee for one employee ID.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileEmployeeDetails", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileEmployeeDetails(ByVal employeeId As Integer) As tblMoveManMobileEmployee
        
        ''' <summary>
        ''' Looks up preference files by email address and returns their names as strings. Fetching
        ''' a file's contents goes through DownloadPreferenceFile.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetPreferenceFileList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetPreferenceFileList(ByVal emailAddress As String) As String()
        
        ''' <summary>
        ''' The request and response types carry the setting file data for this case.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetSettingFileForNonMoveManUser", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetSettingFileForNonMoveManUser(ByVal request As GetSettingFileForNonMoveManUserRequest) As GetSettingFileForNonMoveManUserResponse
        
        ''' <summary>
        ''' The file to fetch is named inside DownloadPreferenceFileRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/DownloadPreferenceFile", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function DownloadPreferenceFile(ByVal request As DownloadPreferenceFileRequest) As DownloadPreferenceFileResponse
        
        ''' <summary>
        ''' Takes the email and the new password as positional Strings, so swapping them compiles
        ''' without error.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileUpdatePassword", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileUpdatePassword(ByVal emailAddress As String, ByVal password As String) As String
        
        ''' <summary>
        ''' Checks one appointment by ID, company and email. CheckAppointmentByAppIDAndMoverID below
        ''' does the same without the email.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckAppointmentExists", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckAppointmentExists(ByVal appointmentID As Integer, ByVal companyID As Integer, ByVal emailAddress As String) As Boolean
        
        ''' <summary>
        ''' Only the recipient, subject and body are sent; no sender or server settings travel with
        ''' this call, unlike SendEmail.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendEmailUsingEws", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendEmailUsingEws(ByVal toAddress As String, ByVal subject As String, ByVal body As String) As Boolean
        
        ''' <summary>
        ''' Takes only an email address and returns a String.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetEmployeePassword", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetEmployeePassword(ByVal emailAddress As String) As String
        
        ''' <summary>
        ''' Sends to one address, while SendReportsViaEmail takes an array of addresses. Both carry
        ''' the images as a ReportImages array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendSurveyReportsViaEmail", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendSurveyReportsViaEmail(ByVal toAddress As String, ByVal subject As String, ByVal bodyText As String, ByVal imageDataList() As ReportImages) As Boolean
        
        ''' <summary>
        ''' Returns whether the given ID exists, as a single Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckMoveManMobileIDExists", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckMoveManMobileIDExists(ByVal moveManMobileID As Integer) As Boolean
        
        ''' <summary>
        ''' Like DeleteAppointments, sends a whole DataSet with its schema and returns an Integer
        ''' array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CompareAppointments", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CompareAppointments(ByVal appointmentDetails As System.Data.DataSet, ByVal moverCompanyID As Integer) As Integer()
        
        ''' <summary>
        ''' Same check as CheckAppointmentExists without the email address.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/CheckAppointmentByAppIDAndMoverID", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function CheckAppointmentByAppIDAndMoverID(ByVal appointmentID As Integer, ByVal companyID As Integer) As Boolean
        
        ''' <summary>
        ''' The job upload uses its own request and response types, separate from the survey
        ''' uploads.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileJobUpload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileJobUpload(ByVal request As MoveManMobileJobUploadRequest) As MoveManMobileJobUploadResponse
        
        ''' <summary>
        ''' Results come back in two places: the tblCustomClient return value and returnMessage,
        ''' which the reply overwrites by reference.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/AuthenticateMoveManMobileJobEmployee", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function AuthenticateMoveManMobileJobEmployee(ByVal moverCompanyID As Integer, ByVal password As String, ByRef returnMessage As String) As tblCustomClient
        
        ''' <summary>
        ''' The requested job data is described in MoveManMobileJobDownLoadDataRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileJobDownLoadData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileJobDownLoadData(ByVal request As MoveManMobileJobDownLoadDataRequest) As MoveManMobileJobDownLoadDataResponse
        
        ''' <summary>
        ''' Reports job data download success for one company and date. The Date follows the same
        ''' Kind rules as DeleteAppointmentsByList_New.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/MoveManMobileMoverJobDataDownloadSuccess", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function MoveManMobileMoverJobDataDownloadSuccess(ByVal moverCompanyID As Integer, ByVal jobDate As Date) As Boolean
        
        ''' <summary>
        ''' Sends a whole job in one call: seventeen positional arguments, including four
        ''' consecutive Date values and three arrays. Swapping timeStart and timeFinish, or two of
        ''' the Integer counts, compiles without error. A single Boolean reports on all of it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateTabletJobData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateTabletJobData(ByVal moverCompanyID As Integer, ByVal jobID As Integer, ByVal shippingContainerNo As String, ByVal containerSealNo As String, ByVal numberPieces As Integer, ByVal numberCases As Integer, ByVal jobDateID As Integer, ByVal timeDepot As Date, ByVal timeStart As Date, ByVal timeFinish As Date, ByVal timeFinishDepot As Date, ByVal clientFeedback As String, ByVal list() As tblCustomMaterial, ByVal vehicleListData() As tblMoveManMobileJobVehicleLog, ByVal damageItemList() As tblCustomMoveManMobileJobDamge, ByVal jobNotes As String, ByVal jobQuestion() As tblCustomJobQuestion) As Boolean
        
        ''' <summary>
        ''' Eight positional arguments, including two employee IDs side by side (employeeID and
        ''' logEmployeeID), both Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateMoveManMobileJobVehicleLog", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateMoveManMobileJobVehicleLog(ByVal moverCompnayID As Integer, ByVal vehicleID As Integer, ByVal description As String, ByVal logDate As Date, ByVal employeeID As Integer, ByVal logEmployeeID As Integer, ByVal vehiclePriorityID As Integer, ByVal notes As String) As Boolean
        
        ''' <summary>
        ''' Takes an array of recipient addresses, unlike SendSurveyReportsViaEmail's single
        ''' address.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendReportsViaEmail", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendReportsViaEmail(ByVal emailIDs() As String, ByVal subject As String, ByVal bodyText As String, ByVal imageDataList() As ReportImages) As Boolean
        
        ''' <summary>
        ''' All values are text, including jobDate, startTime and finishTime, while other job
        ''' operations take Date. The caller chooses the date format. Only listToID is an array.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendEmailWithJobSigoffData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendEmailWithJobSigoffData(ByVal jobID As String, ByVal jobRefID As String, ByVal jobDate As String, ByVal jobDateNotes As String, ByVal startTime As String, ByVal finishTime As String, ByVal speciaInstruction As String, ByVal fromEmailID As String, ByVal listToID() As String, ByVal damageSignature As String, ByVal collectionSignature As String, ByVal deliverySignature As String, ByVal foremanSignature As String, ByVal collectionDeclarationMessage As String, ByVal deliveryDeclarationMessage As String, ByVal damageDeclarationMessage As String, ByVal foremanDeclarationSignature As String, ByVal jobNotes As String) As Boolean
        
        ''' <summary>
        ''' Inserts one damage record through a request type, while InsertAllMoveManMobileJobDamage
        ''' below sends many records at once as plain parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertMoveManMobileJobDamage", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertMoveManMobileJobDamage(ByVal request As InsertMoveManMobileJobDamageRequest) As InsertMoveManMobileJobDamageResponse
        
        ''' <summary>
        ''' Sends the whole damage list in one request and gets one Boolean back for all of it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/InsertAllMoveManMobileJobDamage", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function InsertAllMoveManMobileJobDamage(ByVal moverCompnayID As Integer, ByVal jobDateID As Integer, ByVal list() As tblCustomMoveManMobileJobDamge) As Boolean
        
        ''' <summary>
        ''' The damage records travel with the addresses and job details, and one Boolean reports
        ''' whether the send succeeded.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/SendEmailWithJobDamageItem", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function SendEmailWithJobDamageItem(ByVal fromAddress As String, ByVal toAddress As String, ByVal jobRefID As String, ByVal jobDate As String, ByVal clientName As String, ByVal moveManMobileJobDamage() As tblCustomMoveManMobileJobDamge) As Boolean
        
        ''' <summary>
        ''' Sends every vehicle log record in one array and returns a single Boolean for the batch.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateAllVehicleLog", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateAllVehicleLog(ByVal list() As tblMoveManMobileJobVehicleLog) As Boolean
        
        ''' <summary>
        ''' Four declaration messages follow the company ID as positional Strings, and the result is
        ''' an Integer rather than a Boolean.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateSettingData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateSettingData(ByVal moverCompnayID As Integer, ByVal collectionDeclarationMessage As String, ByVal deliveryDeclarationMessage As String, ByVal damageWaiverDelcarationMessage As String, ByVal foreManDelcarationMessage As String) As Integer
        
        ''' <summary>
        ''' The file and its details travel inside UploadExcelFileRequest.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UploadExcelFile", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UploadExcelFile(ByVal request As UploadExcelFileRequest) As UploadExcelFileResponse
        
        ''' <summary>
        ''' Both GetXmlData and GetCheckListData use request and response types, so their inputs are
        ''' defined there.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetXmlData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetXmlData(ByVal request As GetXmlDataRequest) As GetXmlDataResponse
        
        ''' <summary>
        ''' The checklist data comes back in GetCheckListDataResponse.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetCheckListData", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetCheckListData(ByVal request As GetCheckListDataRequest) As GetCheckListDataResponse
        
        ''' <summary>
        ''' The default checklist and the job checklist below are both selected by mover ID and
        ''' jobRefID. jobRefID is a String, not an Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobCheckListDefault", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobCheckListDefault(ByVal moverID As Integer, ByVal jobRefID As String) As tblMoveManMobileJobCheckListDefault()
        
        ''' <summary>
        ''' Same selection as the default checklist, but returns tblMoveManMobileJobCheckList
        ''' records.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobCheckList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobCheckList(ByVal moverID As Integer, ByVal jobRefID As String) As tblMoveManMobileJobCheckList()
        
        ''' <summary>
        ''' orderID is sent with each item as an Integer.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateJobCheckListDefault", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateJobCheckListDefault(ByVal id As Integer, ByVal moverCompnayID As Integer, ByVal jobRefID As String, ByVal checkListItem As String, ByVal orderID As Integer) As Boolean
        
        ''' <summary>
        ''' Takes no filter and returns every checklist record in one reply.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetJobCheckList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetJobCheckList() As tblMoveManMobileJobCheckList()
        
        ''' <summary>
        ''' Returns tblCustomMoveManMobileJobCheckList records with no arguments.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetDistinctMoverAndJobRefID", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetDistinctMoverAndJobRefID() As tblCustomMoveManMobileJobCheckList()
        
        ''' <summary>
        ''' The only Sub in the contract, but it is not marked one-way, so the caller still waits
        ''' for an empty reply and any SOAP fault still reaches it.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateJobCheckListDetail", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Sub UpdateJobCheckListDetail(ByVal checkListDetail() As tblMoveManMobileJobCheckListDetail)
        
        ''' <summary>
        ''' Both views are fetched with no arguments and returned as arrays.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAssignedPeople", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAssignedPeople() As vwAssignedPeople()
        
        ''' <summary>
        ''' Returns vwMismatchedQuantity records.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMismacthedQuantity", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMismacthedQuantity() As vwMismatchedQuantity()
        
        ''' <summary>
        ''' The job list, vehicle log, date materials, questions and dates are each fetched per
        ''' mover company in separate calls.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobList(ByVal moverCompanyID As Integer) As tblMoveManMobileJob()
        
        ''' <summary>
        ''' Returns the vehicle log for one company.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobVehicleLog", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobVehicleLog(ByVal moverCompanyID As Integer) As tblMoveManMobileJobVehicleLog()
        
        ''' <summary>
        ''' Returns the job date materials for one company.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobDateMaterialList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobDateMaterialList(ByVal moverCompanyID As Integer) As tblMoveManMobileJobDateMaterial()
        
        ''' <summary>
        ''' Returns tblMoveManMobileJobQualityControl records, even though the method is named for
        ''' questions.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobQuestions", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobQuestions(ByVal moverCompanyID As Integer) As tblMoveManMobileJobQualityControl()
        
        ''' <summary>
        ''' Returns the job dates for one company.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetMoveManMobileJobDateList", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetMoveManMobileJobDateList(ByVal moverCompanyID As Integer) As tblMoveManMobileJobDate()
        
        ''' <summary>
        ''' tableName is plain text chosen by the caller, so the contract cannot restrict which
        ''' names reach the service.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateDownloadSuccessToMoveMan", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateDownloadSuccessToMoveMan(ByVal id As Integer, ByVal tableName As String) As Boolean
        
        ''' <summary>
        ''' Selects appointments by email and date, with the date serialized under the same Kind
        ''' rules as the other Date parameters.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/GetAppointments", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function GetAppointments(ByVal emailID As String, ByVal appointmentDate As Date) As tblAllAppointments()
        
        ''' <summary>
        ''' returnMessage is passed ByVal here, unlike the ByRef returnMessage elsewhere, so nothing
        ''' written to it by the service reaches the caller. Only the returned String comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateTabletDownloadedDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateTabletDownloadedDate(ByVal moveManMobileID As Integer, ByVal moverCompanyID As Integer, ByVal returnMessage As String) As String
        
        ''' <summary>
        ''' As in UpdateTabletDownloadedDate, returnMessage is ByVal and only the String result
        ''' comes back.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/UpdateMoverDownloadDate", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function UpdateMoverDownloadDate(ByVal moveManMobileID As Integer, ByVal moverCompanyID As Integer, ByVal returnMessage As String) As String
        
        ''' <summary>
        ''' Takes a single file name, not the array used by RenameSurveyDataFile, and returns one
        ''' Boolean for that file.
        ''' </summary>
        <System.ServiceModel.OperationContractAttribute(Action:="http://tempuri.org/RenameSurveyDataFileForRedownload", ReplyAction:="*"),  _
         System.ServiceModel.XmlSerializerFormatAttribute(SupportFaults:=true)>  _
        Function RenameSurveyDataFileForRedownload(ByVal fileName As String) As Boolean
        
    End Interface
    
End Namespace
