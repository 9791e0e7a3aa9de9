' Wraps the SOAP contract Service1Soap in a WCF client, so callers can log on, move survey,
' appointment, preference and job files as byte arrays, insert or update survey reference records,
' read lists and send e-mail through a remote service. Every operation ends in a call on
' ClientBase.Channel, the proxy that serializes the arguments, sends the message and blocks until
' the reply arrives. Operations whose contract uses wrapped request and response message types
' appear twice: a hidden overload that implements the interface and takes the message object, and
' a public overload that builds that message from plain arguments, sends it through the interface
' and copies reply fields back, including ByRef outputs. The only state is the channel inherited
' from ClientBase, which all calls on one instance share.
Option Strict On
Option Explicit On


Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' Client proxy for the Service1Soap contract. Inheriting ClientBase supplies channel creation,
    ''' opening, closing and fault tracking, and implementing Service1Soap lets the object stand
    ''' wherever the contract interface is expected. The debugger attribute makes stepping pass over
    ''' these pass-through bodies. Once a call faults the underlying channel, later calls on the
    ''' same instance fail, so a caller that catches a communication error should abort this client
    ''' and create a new one rather than retry on it.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0")>  _
    Public Class Service1SoapClient
        Inherits System.ServiceModel.ClientBase(Of TeldaNex.MoveManMobileWebService.Service1Soap)
        Implements TeldaNex.MoveManMobileWebService.Service1Soap
        
        ''' <summary>
        ''' Reads the endpoint for this contract from the application configuration. Construction
        ''' fails if the configuration has no endpoint for the contract, or has several without a
        ''' name to pick one, so this form suits a configuration with exactly one matching endpoint.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Picks a named endpoint element from the configuration, which is how a caller chooses
        ''' among several endpoints declared for the same contract.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        ''' <summary>
        ''' Takes binding and behaviours from the named configuration but replaces its address with
        ''' remoteAddress, given as a URI string, so one configuration entry can be pointed at
        ''' different servers.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Same as the string form, but the address arrives as an EndpointAddress object, which can
        ''' also carry identity and address headers along with the URI.
        ''' </summary>
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Builds the client with no configuration file: the caller supplies the binding and the
        ''' address directly. Replies that carry large byte arrays are limited by the binding's
        ''' maximum received message size, so a binding built here must allow for the largest file
        ''' expected.
        ''' </summary>
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        ''' <summary>
        ''' Takes no arguments and returns the service's string reply unchanged, which makes it the
        ''' simplest call with which to check that the endpoint and binding reach the service.
        ''' </summary>
        Public Function HelloWorld() As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.HelloWorld
            Return MyBase.Channel.HelloWorld
        End Function
        
        ''' <summary>
        ''' Message-level form of the logon operation: it implements the interface member by handing
        ''' the whole request object to the channel and returning the whole response object.
        ''' EditorBrowsable Advanced hides it from default IntelliSense lists, steering callers to
        ''' the argument-based overload that follows; with no access modifier written, VB still
        ''' makes it Public.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileLogon(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileLogonRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileLogonResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileLogon
            Return MyBase.Channel.MoveManMobileLogon(request)
        End Function
        
        ''' <summary>
        ''' Builds a logon request from the arguments, sends it through the interface, then
        ''' overwrites isMoveManUser and freeUntilDate with the reply's values and returns the
        ''' result string. Because both are ByRef, the caller's own variables change: a caller
        ''' passing isMoveManUser = False and freeUntilDate = Nothing ends up holding whatever flag
        ''' and date the response carried, and the date may still be Nothing since it is Nullable.
        ''' </summary>
        Public Function MoveManMobileLogon(ByVal email As String, ByVal password As String, ByRef isMoveManUser As Boolean, ByRef freeUntilDate As System.Nullable(Of Date)) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileLogonRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileLogonRequest()
            inValue.email = email
            inValue.password = password
            ' The ByRef values also go out in the request, because the message contract carries
            ' them as in-out fields; what the service receives is whatever the caller's variables
            ' held before the call.
            inValue.isMoveManUser = isMoveManUser
            inValue.freeUntilDate = freeUntilDate
            ' Casting Me to the contract interface reaches whichever method implements
            ' Service1Soap.MoveManMobileLogon, whatever its name in this class; under Option
            ' Strict On the conversion has to be written out with CType.
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileLogonResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileLogon(inValue)
            ' Copy-back runs only after the call returns, so if the channel throws, the caller's
            ' ByRef variables keep the values they had before the call.
            isMoveManUser = retVal.isMoveManUser
            freeUntilDate = retVal.freeUntilDate
            Return retVal.MoveManMobileLogonResult
        End Function
        
        ''' <summary>
        ''' This operation uses plain parameters rather than a wrapped message, so the three
        ''' arguments go straight to the channel and the service's string is returned with nothing
        ''' to copy back.
        ''' </summary>
        Public Function MoveManMobileEmployeeRegistration(ByVal email As String, ByVal password As String, ByVal isMoveManForSurveys As Boolean) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileEmployeeRegistration
            Return MyBase.Channel.MoveManMobileEmployeeRegistration(email, password, isMoveManForSurveys)
        End Function
        
        ''' <summary>
        ''' The reply is typed Object, so the caller has to inspect or convert it; under Option
        ''' Strict On, assigning it to a typed variable needs an explicit CType or DirectCast.
        ''' </summary>
        Public Function ChangeMoveManMobilePassword(ByVal email As String, ByVal password As String) As Object Implements TeldaNex.MoveManMobileWebService.Service1Soap.ChangeMoveManMobilePassword
            Return MyBase.Channel.ChangeMoveManMobilePassword(email, password)
        End Function
        
        ''' <summary>
        ''' Sends the e-mail and password as given and returns the service's string; no
        ''' transformation of either value happens on this side.
        ''' </summary>
        Public Function MoveManMobileEncryptedPassword(ByVal email As String, ByVal password As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileEncryptedPassword
            Return MyBase.Channel.MoveManMobileEncryptedPassword(email, password)
        End Function
        
        ''' <summary>
        ''' Sends only the encrypted string and returns the service's string reply as received.
        ''' </summary>
        Public Function MoveManMobileDecryptedPassword(ByVal encryptedPassword As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileDecryptedPassword
            Return MyBase.Channel.MoveManMobileDecryptedPassword(encryptedPassword)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the mover upload; it exists so the interface member is
        ''' implemented, while ordinary callers use the seven-argument overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileMoverUpload(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileMoverUploadRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileMoverUploadResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileMoverUpload
            Return MyBase.Channel.MoveManMobileMoverUpload(request)
        End Function
        
        ''' <summary>
        ''' Packs the seven arguments, including the file bytes and their extension, into one
        ''' request so they travel in a single SOAP call, then returns only the result string from
        ''' the response. Under a text message encoding a Byte() is carried as base64, which grows
        ''' it by about a third: a 3,000-byte file becomes 4,000 characters in the message.
        ''' </summary>
        Public Function MoveManMobileMoverUpload(ByVal moverCompanyID As Integer, ByVal appointmentID As Integer, ByVal appointmentDate As Date, ByVal appointmentDetails As String, ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileMoverUploadRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileMoverUploadRequest()
            inValue.moverCompanyID = moverCompanyID
            inValue.appointmentID = appointmentID
            inValue.appointmentDate = appointmentDate
            inValue.appointmentDetails = appointmentDetails
            inValue.emailAddress = emailAddress
            ' The array is assigned by reference, so the request holds the caller's own array
            ' rather than a copy until serialization reads it during the call.
            inValue.uploadedFile = uploadedFile
            inValue.uploadedFileExt = uploadedFileExt
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileMoverUploadResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileMoverUpload(inValue)
            Return retVal.MoveManMobileMoverUploadResult
        End Function
        
        ''' <summary>
        ''' Implements the second upload operation, whose request and response message types are
        ''' named NewUpload and NewUpload1 rather than after the operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileMoverUpload1(ByVal request As TeldaNex.MoveManMobileWebService.NewUpload) As TeldaNex.MoveManMobileWebService.NewUpload1 Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileMoverUpload1
            Return MyBase.Channel.MoveManMobileMoverUpload1(request)
        End Function
        
        ''' <summary>
        ''' Sends the same fields as MoveManMobileMoverUpload plus tabletVersion and linkerVersion;
        ''' the result string is read from NewUploadResult, which is the field name in the
        ''' NewUpload1 response type.
        ''' </summary>
        Public Function MoveManMobileMoverUpload1(ByVal moverCompanyID As Integer, ByVal appointmentID As Integer, ByVal appointmentDate As Date, ByVal appointmentDetails As String, ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String, ByVal tabletVersion As String, ByVal linkerVersion As String) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.NewUpload = New TeldaNex.MoveManMobileWebService.NewUpload()
            inValue.moverCompanyID = moverCompanyID
            inValue.appointmentID = appointmentID
            inValue.appointmentDate = appointmentDate
            inValue.appointmentDetails = appointmentDetails
            inValue.emailAddress = emailAddress
            inValue.uploadedFile = uploadedFile
            inValue.uploadedFileExt = uploadedFileExt
            inValue.tabletVersion = tabletVersion
            inValue.linkerVersion = linkerVersion
            Dim retVal As TeldaNex.MoveManMobileWebService.NewUpload1 = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileMoverUpload1(inValue)
            Return retVal.NewUploadResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the preference upload, called by the argument-based
        ''' overload through the interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobilePreferenceUpload(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceUploadRequest) As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceUploadResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobilePreferenceUpload
            Return MyBase.Channel.MoveManMobilePreferenceUpload(request)
        End Function
        
        ''' <summary>
        ''' Sends preference file bytes and their extension for one e-mail address and returns the
        ''' service's result string; the parameter name extenstion matches the request field it
        ''' fills.
        ''' </summary>
        Public Function MoveManMobilePreferenceUpload(ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal extenstion As String) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceUploadRequest = New TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceUploadRequest()
            inValue.emailAddress = emailAddress
            inValue.uploadedFile = uploadedFile
            inValue.extenstion = extenstion
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceUploadResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobilePreferenceUpload(inValue)
            Return retVal.MoveManMobilePreferenceUploadResult
        End Function
        
        ''' <summary>
        ''' The implementing method carries a prefixed name, so it does not clash with the public
        ''' overload's name; the Implements clause, not the name, binds it to
        ''' Service1Soap.MoveManMobilePreferenceDownlaod, and outside code reaches it through the
        ''' interface.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileWebService_Service1Soap_MoveManMobilePreferenceDownlaod(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceDownlaodRequest) As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceDownlaodResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobilePreferenceDownlaod
            Return MyBase.Channel.MoveManMobilePreferenceDownlaod(request)
        End Function
        
        ''' <summary>
        ''' Wraps fileName in a request and returns the byte array from the response. The interface
        ''' cast is required here, since no member of this class named
        ''' MoveManMobilePreferenceDownlaod takes a request object; the returned array can be
        ''' Nothing when the reply holds no data.
        ''' </summary>
        Public Function MoveManMobilePreferenceDownlaod(ByVal fileName As String) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceDownlaodRequest = New TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceDownlaodRequest()
            inValue.fileName = fileName
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobilePreferenceDownlaodResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobilePreferenceDownlaod(inValue)
            Return retVal.MoveManMobilePreferenceDownlaodResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the tablet download list, used only through the interface
        ''' cast below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileTabletDownloadList(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadListRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadListResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileTabletDownloadList
            Return MyBase.Channel.MoveManMobileTabletDownloadList(request)
        End Function
        
        ''' <summary>
        ''' Sends credentials with a date and returns the list as raw bytes; turning those bytes
        ''' into records is left to the caller.
        ''' </summary>
        Public Function MoveManMobileTabletDownloadList(ByVal email As String, ByVal password As String, ByVal appointmentDate As Date) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadListRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadListRequest()
            inValue.email = email
            inValue.password = password
            inValue.appointmentDate = appointmentDate
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadListResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileTabletDownloadList(inValue)
            Return retVal.MoveManMobileTabletDownloadListResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the tablet data download.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileTabletDownloadData(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadDataRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadDataResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileTabletDownloadData
            Return MyBase.Channel.MoveManMobileTabletDownloadData(request)
        End Function
        
        ''' <summary>
        ''' Sends credentials and one moveManMobileID and returns that record's data as a byte array
        ''' from the response.
        ''' </summary>
        Public Function MoveManMobileTabletDownloadData(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadDataRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadDataRequest()
            inValue.email = email
            inValue.password = password
            inValue.moveManMobileID = moveManMobileID
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileTabletDownloadDataResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileTabletDownloadData(inValue)
            Return retVal.MoveManMobileTabletDownloadDataResult
        End Function
        
        ''' <summary>
        ''' Takes the same three arguments as MoveManMobileTabletDownloadData and returns the
        ''' service's Boolean directly, since this operation uses plain parameters rather than a
        ''' wrapped message.
        ''' </summary>
        Public Function MoveManMobileTabletDownloadDataSuccess(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileTabletDownloadDataSuccess
            Return MyBase.Channel.MoveManMobileTabletDownloadDataSuccess(email, password, moveManMobileID)
        End Function
        
        ''' <summary>
        ''' Variant that adds tabletVersion; it implements a separate interface member, so it maps
        ''' to its own service operation rather than overloading the one above on the wire.
        ''' </summary>
        Public Function MoveManMobileTabletDownloadDataSuccess1(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer, ByVal tabletVersion As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileTabletDownloadDataSuccess1
            Return MyBase.Channel.MoveManMobileTabletDownloadDataSuccess1(email, password, moveManMobileID, tabletVersion)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the tablet upload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileTabletUpload(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileTabletUploadRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileTabletUploadResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileTabletUpload
            Return MyBase.Channel.MoveManMobileTabletUpload(request)
        End Function
        
        ''' <summary>
        ''' Sends credentials, the record and company IDs, and the file bytes with their extension
        ''' in one request and returns the result string; the company parameter is spelled
        ''' moverComanyID to match the request field it fills.
        ''' </summary>
        Public Function MoveManMobileTabletUpload(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer, ByVal moverComanyID As Integer, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileTabletUploadRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileTabletUploadRequest()
            inValue.email = email
            inValue.password = password
            inValue.moveManMobileID = moveManMobileID
            inValue.moverComanyID = moverComanyID
            inValue.uploadedFile = uploadedFile
            inValue.uploadedFileExt = uploadedFileExt
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileTabletUploadResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileTabletUpload(inValue)
            Return retVal.MoveManMobileTabletUploadResult
        End Function
        
        ''' <summary>
        ''' Renamed implementation of the mover download list: the Implements clause maps it to the
        ''' interface member, and the public one-argument overload below calls it through the
        ''' interface cast.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileWebService_Service1Soap_MoveManMobileMoverDownloadList(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadListRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadListResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileMoverDownloadList
            Return MyBase.Channel.MoveManMobileMoverDownloadList(request)
        End Function
        
        ''' <summary>
        ''' Wraps the single company ID in a request and returns the list bytes held in the
        ''' response.
        ''' </summary>
        Public Function MoveManMobileMoverDownloadList(ByVal moverCompanyID As Integer) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadListRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadListRequest()
            inValue.moverCompanyID = moverCompanyID
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadListResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileMoverDownloadList(inValue)
            Return retVal.MoveManMobileMoverDownloadListResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the mover download.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileMoverDownload(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileMoverDownload
            Return MyBase.Channel.MoveManMobileMoverDownload(request)
        End Function
        
        ''' <summary>
        ''' Sends the company ID and the record ID and returns the record's bytes from the response.
        ''' </summary>
        Public Function MoveManMobileMoverDownload(ByVal moverCompanyID As Integer, ByVal moveManMobileID As Integer) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadRequest()
            inValue.moverCompanyID = moverCompanyID
            inValue.moveManMobileID = moveManMobileID
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileMoverDownloadResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileMoverDownload(inValue)
            Return retVal.MoveManMobileMoverDownloadResult
        End Function
        
        ''' <summary>
        ''' Takes the same pair of IDs as MoveManMobileMoverDownload and returns the service's
        ''' Boolean as received.
        ''' </summary>
        Public Function MoveManMobileMoverDownloadSuccess(ByVal moverCompanyID As Integer, ByVal moveManMobileID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileMoverDownloadSuccess
            Return MyBase.Channel.MoveManMobileMoverDownloadSuccess(moverCompanyID, moveManMobileID)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the standard-item insert or update; its request carries
        ''' every field of the long overload below.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyStandardItems(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemsRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemsResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardItems
            Return MyBase.Channel.InsertOrUpdateSurveyStandardItems(request)
        End Function
        
        ''' <summary>
        ''' Each Nullable argument passed as Nothing leaves its request field without a value, so
        ''' the service can tell "not supplied" apart from zero; for example volumeFT = Nothing with
        ''' volumeM = 1.5 sends a metric volume and no imperial one. discontinued is a plain Boolean
        ''' here and always carries True or False.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardItems(ByVal surveyStandardItemID As Integer, ByVal description As String, ByVal volumeFT As System.Nullable(Of Decimal), ByVal volumeM As System.Nullable(Of Decimal), ByVal insuranceValue As System.Nullable(Of Decimal), ByVal weightKG As System.Nullable(Of Decimal), ByVal weightLBS As System.Nullable(Of Decimal), ByVal itemHeightCM As System.Nullable(Of Integer), ByVal itemHeightINS As System.Nullable(Of Integer), ByVal itemWidthCM As System.Nullable(Of Integer), ByVal itemWidthINS As System.Nullable(Of Integer), ByVal itemDepthCM As System.Nullable(Of Integer), ByVal itemDepthINS As System.Nullable(Of Integer), ByVal defaultSurveyPackTypeID As System.Nullable(Of Integer), ByVal defaultConditionID As System.Nullable(Of Integer), ByVal discontinued As Boolean, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemsRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemsRequest()
            inValue.surveyStandardItemID = surveyStandardItemID
            inValue.description = description
            inValue.volumeFT = volumeFT
            inValue.volumeM = volumeM
            inValue.insuranceValue = insuranceValue
            inValue.weightKG = weightKG
            inValue.weightLBS = weightLBS
            inValue.itemHeightCM = itemHeightCM
            inValue.itemHeightINS = itemHeightINS
            inValue.itemWidthCM = itemWidthCM
            inValue.itemWidthINS = itemWidthINS
            inValue.itemDepthCM = itemDepthCM
            inValue.itemDepthINS = itemDepthINS
            inValue.defaultSurveyPackTypeID = defaultSurveyPackTypeID
            inValue.defaultConditionID = defaultConditionID
            inValue.discontinued = discontinued
            ' returnID and returnMessage go out with the caller's current values because the
            ' message contract treats them as in-out fields, and both are replaced from the
            ' response once the call returns.
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemsResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyStandardItems(inValue)
            ' The caller's variables receive the service's ID and message only after a successful
            ' call; the Boolean result is returned last, so a caller gets all three values from
            ' one call.
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyStandardItemsResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the condition translation insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyConditionTranslation(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyConditionTranslationRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyConditionTranslationResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyConditionTranslation
            Return MyBase.Channel.InsertOrUpdateSurveyConditionTranslation(request)
        End Function
        
        ''' <summary>
        ''' Sends a translation text for a language and condition, both Nullable, and follows the
        ''' same in-out pattern: returnID and returnMessage are sent, then overwritten from the
        ''' reply, and the Boolean result is returned.
        ''' </summary>
        Public Function InsertOrUpdateSurveyConditionTranslation(ByVal surveyConditionTranslationID As Integer, ByVal surveyLanguageID As System.Nullable(Of Integer), ByVal itemConditionID As System.Nullable(Of Integer), ByVal conditionTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyConditionTranslationRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyConditionTranslationRequest()
            inValue.surveyConditionTranslationID = surveyConditionTranslationID
            inValue.surveyLanguageID = surveyLanguageID
            inValue.itemConditionID = itemConditionID
            inValue.conditionTranslation = conditionTranslation
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyConditionTranslationResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyConditionTranslation(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyConditionTranslationResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the survey item insert or update, the largest item message
        ''' in this client.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyItem(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyItemRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyItemResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyItem
            Return MyBase.Channel.InsertOrUpdateSurveyItem(request)
        End Function
        
        ''' <summary>
        ''' Fills 27 request fields and the two in-out ones, then copies returnID and returnMessage
        ''' back. volumeFt is a String here while volumeM is Nullable(Of Decimal), so a numeric
        ''' imperial volume has to be converted to text before calling; itemNotes and itemImage are
        ''' byte arrays and may be Nothing.
        ''' </summary>
        Public Function InsertOrUpdateSurveyItem(ByVal surveyItemID As Integer, ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal surveyID As System.Nullable(Of Integer), ByVal surveyRoomID As System.Nullable(Of Integer), ByVal surveyModeID As System.Nullable(Of Integer), ByVal surveyPackTypeID As System.Nullable(Of Integer), ByVal description As String, ByVal volumeFt As String, ByVal volumeM As System.Nullable(Of Decimal), ByVal insuranceValue As System.Nullable(Of Decimal), ByVal weightKG As System.Nullable(Of Decimal), ByVal weightLBS As System.Nullable(Of Decimal), ByVal numberOf As System.Nullable(Of Decimal), ByVal conditionID As System.Nullable(Of Integer), ByVal conditionNotes As String, ByVal itemHeightCM As System.Nullable(Of Integer), ByVal itemHeightINS As System.Nullable(Of Integer), ByVal itemWidthCM As System.Nullable(Of Integer), ByVal itemWidthINS As System.Nullable(Of Integer), ByVal itemDepthCM As System.Nullable(Of Integer), ByVal itemDepthINS As System.Nullable(Of Integer), ByVal itemNotes() As Byte, ByVal itemImage() As Byte, ByVal notGoing As System.Nullable(Of Boolean), ByVal itemNumber As String, ByVal containerNo As String, ByVal serialNumber As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyItemRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyItemRequest()
            inValue.surveyItemID = surveyItemID
            inValue.surveyStandardItemID = surveyStandardItemID
            inValue.surveyID = surveyID
            inValue.surveyRoomID = surveyRoomID
            inValue.surveyModeID = surveyModeID
            inValue.surveyPackTypeID = surveyPackTypeID
            inValue.description = description
            inValue.volumeFt = volumeFt
            inValue.volumeM = volumeM
            inValue.insuranceValue = insuranceValue
            inValue.weightKG = weightKG
            inValue.weightLBS = weightLBS
            inValue.numberOf = numberOf
            inValue.conditionID = conditionID
            inValue.conditionNotes = conditionNotes
            inValue.itemHeightCM = itemHeightCM
            inValue.itemHeightINS = itemHeightINS
            inValue.itemWidthCM = itemWidthCM
            inValue.itemWidthINS = itemWidthINS
            inValue.itemDepthCM = itemDepthCM
            inValue.itemDepthINS = itemDepthINS
            inValue.itemNotes = itemNotes
            inValue.itemImage = itemImage
            inValue.notGoing = notGoing
            inValue.itemNumber = itemNumber
            inValue.containerNo = containerNo
            inValue.serialNumber = serialNumber
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyItemResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyItem(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyItemResult
        End Function
        
        ''' <summary>
        ''' Plain-parameter operation: returnID and returnMessage are handed ByRef straight to the
        ''' channel, so the proxy writes the reply values into the caller's variables without a
        ''' wrapper message.
        ''' </summary>
        Public Function InsertOrUpdateSurveyLanguage(ByVal surveyLanguageID As Integer, ByVal surveyLanguage As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyLanguage
            Return MyBase.Channel.InsertOrUpdateSurveyLanguage(surveyLanguageID, surveyLanguage, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Same direct ByRef pattern as the language call, with an extra notIncluded flag sent by
        ''' value.
        ''' </summary>
        Public Function InsertOrUpdateSurveyMode(ByVal surveyModeID As Integer, ByVal surveyMode As String, ByVal notIncluded As Boolean, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyMode
            Return MyBase.Channel.InsertOrUpdateSurveyMode(surveyModeID, surveyMode, notIncluded, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Direct call in which all three IDs are non-Nullable Integers, so every one is always
        ''' sent with a value; the two outputs reach the caller through ByRef.
        ''' </summary>
        Public Function InsertOrUpdateSurveyModeTranslation(ByVal surveyModeTranslationID As Integer, ByVal surveyLanguageID As Integer, ByVal surveyModeID As Integer, ByVal modeTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyModeTranslation
            Return MyBase.Channel.InsertOrUpdateSurveyModeTranslation(surveyModeTranslationID, surveyLanguageID, surveyModeID, modeTranslation, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Direct ByRef call with only an ID and a name sent by value.
        ''' </summary>
        Public Function InsertOrUpdateSurveyPackType(ByVal surveyPackTypeID As Integer, ByVal surveyPackType As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyPackType
            Return MyBase.Channel.InsertOrUpdateSurveyPackType(surveyPackTypeID, surveyPackType, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Direct ByRef call; unlike the message-wrapped translation calls, its language and pack
        ''' type IDs are plain Integers and cannot be left empty.
        ''' </summary>
        Public Function InsertOrUpdateSurveyPackTypeTranslation(ByVal surveyPackTypeTranslationID As Integer, ByVal surveyLanguageID As Integer, ByVal surveyPackTypeID As Integer, ByVal packTypeTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyPackTypeTranslation
            Return MyBase.Channel.InsertOrUpdateSurveyPackTypeTranslation(surveyPackTypeTranslationID, surveyLanguageID, surveyPackTypeID, packTypeTranslation, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the survey preferences insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyPreferences(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPreferencesRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPreferencesResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyPreferences
            Return MyBase.Channel.InsertOrUpdateSurveyPreferences(request)
        End Function
        
        ''' <summary>
        ''' Fills 43 request fields, almost all Strings, then copies returnID and returnMessage
        ''' back. Because so many arguments share the type String, the compiler cannot catch two of
        ''' them swapped, such as report03Title and report03Extra; calling with named arguments, as
        ''' in report03Title:=..., guards against that.
        ''' </summary>
        Public Function InsertOrUpdateSurveyPreferences(ByVal surveyPreferencesID As Integer, ByVal surveyLanguageID As System.Nullable(Of Integer), ByVal report01Title As String, ByVal report02Title As String, ByVal report03Title As String, ByVal report04Title As String, ByVal report05Title As String, ByVal report06Title As String, ByVal report07Title As String, ByVal report08Title As String, ByVal report09Title As String, ByVal report10Title As String, ByVal report01Extra As String, ByVal report02Extra As String, ByVal report03Extra As String, ByVal report04Extra As String, ByVal report05Extra As String, ByVal report06Extra As String, ByVal report07Extra As String, ByVal report08Extra As String, ByVal report09Extra As String, ByVal report10Extra As String, ByVal clientDeclaration As String, ByVal surveyorDeclaration As String, ByVal addressFrom As String, ByVal addressTo As String, ByVal surveyDate As String, ByVal surveyor As String, ByVal preparedFor As String, ByVal building As String, ByVal access As String, ByVal parking As String, ByVal item As String, ByVal numberOf As String, ByVal volume As String, ByVal weight As String, ByVal value As String, ByVal condition As String, ByVal mode As String, ByVal service As String, ByVal surveyTotal As String, ByVal surveyNotes As String, ByVal endOfSurvey As String, ByVal clientSignature As String, ByVal surveyorSignature As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPreferencesRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPreferencesRequest()
            inValue.surveyPreferencesID = surveyPreferencesID
            inValue.surveyLanguageID = surveyLanguageID
            inValue.report01Title = report01Title
            inValue.report02Title = report02Title
            inValue.report03Title = report03Title
            inValue.report04Title = report04Title
            inValue.report05Title = report05Title
            inValue.report06Title = report06Title
            inValue.report07Title = report07Title
            inValue.report08Title = report08Title
            inValue.report09Title = report09Title
            inValue.report10Title = report10Title
            inValue.report01Extra = report01Extra
            inValue.report02Extra = report02Extra
            inValue.report03Extra = report03Extra
            inValue.report04Extra = report04Extra
            inValue.report05Extra = report05Extra
            inValue.report06Extra = report06Extra
            inValue.report07Extra = report07Extra
            inValue.report08Extra = report08Extra
            inValue.report09Extra = report09Extra
            inValue.report10Extra = report10Extra
            inValue.clientDeclaration = clientDeclaration
            inValue.surveyorDeclaration = surveyorDeclaration
            inValue.addressFrom = addressFrom
            inValue.addressTo = addressTo
            inValue.surveyDate = surveyDate
            inValue.surveyor = surveyor
            inValue.preparedFor = preparedFor
            inValue.building = building
            inValue.access = access
            inValue.parking = parking
            inValue.item = item
            inValue.numberOf = numberOf
            inValue.volume = volume
            inValue.weight = weight
            inValue.value = value
            inValue.condition = condition
            inValue.mode = mode
            inValue.service = service
            inValue.surveyTotal = surveyTotal
            inValue.surveyNotes = surveyNotes
            inValue.endOfSurvey = endOfSurvey
            inValue.clientSignature = clientSignature
            inValue.surveyorSignature = surveyorSignature
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPreferencesResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyPreferences(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyPreferencesResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the presentation insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyPresentation(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPresentationRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPresentationResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyPresentation
            Return MyBase.Channel.InsertOrUpdateSurveyPresentation(request)
        End Function
        
        ''' <summary>
        ''' Sends description, full description, file link and a Nullable order number, then copies
        ''' the in-out ID and message back; orderNo = Nothing sends no order value at all.
        ''' </summary>
        Public Function InsertOrUpdateSurveyPresentation(ByVal surveyPresentationID As Integer, ByVal description As String, ByVal fullDescription As String, ByVal fileLink As String, ByVal orderNo As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPresentationRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPresentationRequest()
            inValue.surveyPresentationID = surveyPresentationID
            inValue.description = description
            inValue.fullDescription = fullDescription
            inValue.fileLink = fileLink
            inValue.orderNo = orderNo
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyPresentationResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyPresentation(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyPresentationResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the survey question insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyQuestion(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyQuestionRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyQuestionResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyQuestion
            Return MyBase.Channel.InsertOrUpdateSurveyQuestion(request)
        End Function
        
        ''' <summary>
        ''' Sends one question and its answer tied to a Nullable survey ID and a Nullable standard
        ''' question ID, and returns the Boolean result after copying the two outputs back.
        ''' </summary>
        Public Function InsertOrUpdateSurveyQuestion(ByVal surveyQuestionID As Integer, ByVal surveyID As System.Nullable(Of Integer), ByVal surveyStandardQuestionID As System.Nullable(Of Integer), ByVal surveyStandardQuestion As String, ByVal surveyQuestionAnswer As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyQuestionRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyQuestionRequest()
            inValue.surveyQuestionID = surveyQuestionID
            inValue.surveyID = surveyID
            inValue.surveyStandardQuestionID = surveyStandardQuestionID
            inValue.surveyStandardQuestion = surveyStandardQuestion
            inValue.surveyQuestionAnswer = surveyQuestionAnswer
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyQuestionResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyQuestion(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyQuestionResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the survey room insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyRoom(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyRoom
            Return MyBase.Channel.InsertOrUpdateSurveyRoom(request)
        End Function
        
        ''' <summary>
        ''' Sends up to three image and notes pairs as separate byte arrays, each of which may be
        ''' Nothing, together with a Nullable oldID, and applies the usual in-out copy of returnID
        ''' and returnMessage.
        ''' </summary>
        Public Function InsertOrUpdateSurveyRoom(ByVal surveyRoomID As Integer, ByVal surveyID As System.Nullable(Of Integer), ByVal description As String, ByVal roomNotes As String, ByVal roomImage1() As Byte, ByVal roomNotes1() As Byte, ByVal roomImage2() As Byte, ByVal roomNotes2() As Byte, ByVal roomImage3() As Byte, ByVal roomNotes3() As Byte, ByVal oldID As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomRequest()
            inValue.surveyRoomID = surveyRoomID
            inValue.surveyID = surveyID
            inValue.description = description
            inValue.roomNotes = roomNotes
            inValue.roomImage1 = roomImage1
            inValue.roomNotes1 = roomNotes1
            inValue.roomImage2 = roomImage2
            inValue.roomNotes2 = roomNotes2
            inValue.roomImage3 = roomImage3
            inValue.roomNotes3 = roomNotes3
            inValue.oldID = oldID
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyRoom(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyRoomResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the room-type to standard-item link insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyRoomStandardItem(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomStandardItemRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomStandardItemResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyRoomStandardItem
            Return MyBase.Channel.InsertOrUpdateSurveyRoomStandardItem(request)
        End Function
        
        ''' <summary>
        ''' Sends a link ID with two Nullable IDs, the room type and the standard item, and returns
        ''' the Boolean after copying the outputs back.
        ''' </summary>
        Public Function InsertOrUpdateSurveyRoomStandardItem(ByVal surveyRoomStandardItemID As Integer, ByVal surveyRoomTypeID As System.Nullable(Of Integer), ByVal surveyStandardItemID As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomStandardItemRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomStandardItemRequest()
            inValue.surveyRoomStandardItemID = surveyRoomStandardItemID
            inValue.surveyRoomTypeID = surveyRoomTypeID
            inValue.surveyStandardItemID = surveyStandardItemID
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomStandardItemResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyRoomStandardItem(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyRoomStandardItemResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the room type insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyRoomType(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypeRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypeResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyRoomType
            Return MyBase.Channel.InsertOrUpdateSurveyRoomType(request)
        End Function
        
        ''' <summary>
        ''' discontinued is Nullable(Of Boolean) here, unlike the plain Boolean in the standard-item
        ''' call, so Nothing sends no discontinued value instead of False.
        ''' </summary>
        Public Function InsertOrUpdateSurveyRoomType(ByVal surveyRoomTypeID As Integer, ByVal description As String, ByVal discontinued As System.Nullable(Of Boolean), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypeRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypeRequest()
            inValue.surveyRoomTypeID = surveyRoomTypeID
            inValue.description = description
            inValue.discontinued = discontinued
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypeResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyRoomType(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyRoomTypeResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the room type property link insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyRoomTypeProperty(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypePropertyRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypePropertyResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyRoomTypeProperty
            Return MyBase.Channel.InsertOrUpdateSurveyRoomTypeProperty(request)
        End Function
        
        ''' <summary>
        ''' Sends a link ID with Nullable client property and room type IDs, then returns the
        ''' Boolean after the in-out copy.
        ''' </summary>
        Public Function InsertOrUpdateSurveyRoomTypeProperty(ByVal surveyRoomTypePropertyID As Integer, ByVal clientPropertyID As System.Nullable(Of Integer), ByVal surveyRoomTypeID As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypePropertyRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypePropertyRequest()
            inValue.surveyRoomTypePropertyID = surveyRoomTypePropertyID
            inValue.clientPropertyID = clientPropertyID
            inValue.surveyRoomTypeID = surveyRoomTypeID
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRoomTypePropertyResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyRoomTypeProperty(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyRoomTypePropertyResult
        End Function
        
        ''' <summary>
        ''' Direct ByRef call for a room type translation; all three IDs are plain Integers.
        ''' </summary>
        Public Function InsertOrUpdateSurveyRoomTypeTranslation(ByVal surveyRoomTypeTranslationID As Integer, ByVal surveyLanguageID As Integer, ByVal surveyRoomTypeID As Integer, ByVal surveyRoomTypeTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyRoomTypeTranslation
            Return MyBase.Channel.InsertOrUpdateSurveyRoomTypeTranslation(surveyRoomTypeTranslationID, surveyLanguageID, surveyRoomTypeID, surveyRoomTypeTranslation, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the standard item material insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyStandardItemMaterial(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemMaterialRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemMaterialResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardItemMaterial
            Return MyBase.Channel.InsertOrUpdateSurveyStandardItemMaterial(request)
        End Function
        
        ''' <summary>
        ''' Sends a material row keyed by surveyMaterialID, with a Nullable Decimal quantity that
        ''' allows fractions such as 2.5, and copies the two outputs back.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardItemMaterial(ByVal surveyMaterialID As Integer, ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal surveyPackTypeID As System.Nullable(Of Integer), ByVal materialID As System.Nullable(Of Integer), ByVal numberOf As System.Nullable(Of Decimal), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemMaterialRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemMaterialRequest()
            inValue.surveyMaterialID = surveyMaterialID
            inValue.surveyStandardItemID = surveyStandardItemID
            inValue.surveyPackTypeID = surveyPackTypeID
            inValue.materialID = materialID
            inValue.numberOf = numberOf
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemMaterialResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyStandardItemMaterial(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyStandardItemMaterialResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the standard item translation insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyStandardItemTranslation(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemTranslationRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemTranslationResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardItemTranslation
            Return MyBase.Channel.InsertOrUpdateSurveyStandardItemTranslation(request)
        End Function
        
        ''' <summary>
        ''' Same in-out pattern as the other translation wrappers, but with the language and item
        ''' IDs Nullable, so either can be sent empty.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardItemTranslation(ByVal surveyStandardItemTranslationID As Integer, ByVal surveyLanguageID As System.Nullable(Of Integer), ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal surveyStandardItemTranslation As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemTranslationRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemTranslationRequest()
            inValue.surveyStandardItemTranslationID = surveyStandardItemTranslationID
            inValue.surveyLanguageID = surveyLanguageID
            inValue.surveyStandardItemID = surveyStandardItemID
            inValue.surveyStandardItemTranslation = surveyStandardItemTranslation
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardItemTranslationResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyStandardItemTranslation(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyStandardItemTranslationResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the standard question insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyStandardQuestion(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardQuestion
            Return MyBase.Channel.InsertOrUpdateSurveyStandardQuestion(request)
        End Function
        
        ''' <summary>
        ''' Sends the question text with Nullable set and type IDs and copies returnID and
        ''' returnMessage back from the reply.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardQuestion(ByVal surveyStandardQuestionID As Integer, ByVal surveyStandardQuestionSetID As System.Nullable(Of Integer), ByVal surveyStandardQuestion As String, ByVal surveyStandardQuestionTypeID As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionRequest()
            inValue.surveyStandardQuestionID = surveyStandardQuestionID
            inValue.surveyStandardQuestionSetID = surveyStandardQuestionSetID
            inValue.surveyStandardQuestion = surveyStandardQuestion
            inValue.surveyStandardQuestionTypeID = surveyStandardQuestionTypeID
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyStandardQuestion(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyStandardQuestionResult
        End Function
        
        ''' <summary>
        ''' Direct ByRef call that sends a question set ID and its name.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardQuestionSet(ByVal surveyStandardQuestionSetID As Integer, ByVal surveyStandardQuestionSet As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardQuestionSet
            Return MyBase.Channel.InsertOrUpdateSurveyStandardQuestionSet(surveyStandardQuestionSetID, surveyStandardQuestionSet, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Direct ByRef call that sends a question type ID and its name.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardQuestionType(ByVal surveyStandardQuestionTypeID As Integer, ByVal surveyStandardQuestionType As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardQuestionType
            Return MyBase.Channel.InsertOrUpdateSurveyStandardQuestionType(surveyStandardQuestionTypeID, surveyStandardQuestionType, returnID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the question type answer insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyStandardQuestionTypeAnswer(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionTypeAnswerRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionTypeAnswerResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardQuestionTypeAnswer
            Return MyBase.Channel.InsertOrUpdateSurveyStandardQuestionTypeAnswer(request)
        End Function
        
        ''' <summary>
        ''' Sends one allowed answer under a Nullable question type ID and copies the outputs back.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardQuestionTypeAnswer(ByVal surveyStandardQuestionTypeAnswerID As Integer, ByVal surveyStandardQuestionTypeID As System.Nullable(Of Integer), ByVal surveyStandardQuestionTypeAnswer As String, ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionTypeAnswerRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionTypeAnswerRequest()
            inValue.surveyStandardQuestionTypeAnswerID = surveyStandardQuestionTypeAnswerID
            inValue.surveyStandardQuestionTypeID = surveyStandardQuestionTypeID
            inValue.surveyStandardQuestionTypeAnswer = surveyStandardQuestionTypeAnswer
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardQuestionTypeAnswerResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyStandardQuestionTypeAnswer(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyStandardQuestionTypeAnswerResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the standard room insert or update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurveyStandardRoom(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardRoomRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardRoomResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurveyStandardRoom
            Return MyBase.Channel.InsertOrUpdateSurveyStandardRoom(request)
        End Function
        
        ''' <summary>
        ''' Sends a room ID with Nullable client property and room type IDs and applies the in-out
        ''' copy.
        ''' </summary>
        Public Function InsertOrUpdateSurveyStandardRoom(ByVal surveyStandardRoomID As Integer, ByVal clientPropertyID As System.Nullable(Of Integer), ByVal surveyRoomTypeID As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardRoomRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardRoomRequest()
            inValue.surveyStandardRoomID = surveyStandardRoomID
            inValue.clientPropertyID = clientPropertyID
            inValue.surveyRoomTypeID = surveyRoomTypeID
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyStandardRoomResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurveyStandardRoom(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyStandardRoomResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the survey insert or update, whose request carries the
        ''' survey header fields.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertOrUpdateSurvey(ByVal request As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRequest) As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertOrUpdateSurvey
            Return MyBase.Channel.InsertOrUpdateSurvey(request)
        End Function
        
        ''' <summary>
        ''' Sends the survey header: Nullable IDs and flags, signatures and access notes and images
        ''' as byte arrays, and two Nullable distances. Any Nullable argument left as Nothing goes
        ''' out without a value, and returnID and returnMessage are copied back from the reply as in
        ''' the other InsertOrUpdate wrappers.
        ''' </summary>
        Public Function InsertOrUpdateSurvey(ByVal surveyID As Integer, ByVal inventory As System.Nullable(Of Boolean), ByVal clientID As System.Nullable(Of Integer), ByVal quoteID As System.Nullable(Of Integer), ByVal employeeID As System.Nullable(Of Integer), ByVal surveyMode As System.Nullable(Of Integer), ByVal surveyPackType As System.Nullable(Of Integer), ByVal surveyDate As System.Nullable(Of Date), ByVal chargeSchedule As String, ByVal surveyNotes1 As String, ByVal surveyNotes2 As String, ByVal clientSignature() As Byte, ByVal surveyorSignature() As Byte, ByVal costCalculatorID As System.Nullable(Of Integer), ByVal collectionAccessNotes() As Byte, ByVal collectionAccessImage() As Byte, ByVal deliveryAccessNotes() As Byte, ByVal deliveryAccessImage() As Byte, ByVal finished As System.Nullable(Of Boolean), ByVal transfered As System.Nullable(Of Boolean), ByVal distanceM As System.Nullable(Of Integer), ByVal distanceKm As System.Nullable(Of Integer), ByRef returnID As Integer, ByRef returnMessage As String) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRequest = New TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyRequest()
            inValue.surveyID = surveyID
            inValue.inventory = inventory
            inValue.clientID = clientID
            inValue.quoteID = quoteID
            inValue.employeeID = employeeID
            inValue.surveyMode = surveyMode
            inValue.surveyPackType = surveyPackType
            inValue.surveyDate = surveyDate
            inValue.chargeSchedule = chargeSchedule
            inValue.surveyNotes1 = surveyNotes1
            inValue.surveyNotes2 = surveyNotes2
            inValue.clientSignature = clientSignature
            inValue.surveyorSignature = surveyorSignature
            inValue.costCalculatorID = costCalculatorID
            inValue.collectionAccessNotes = collectionAccessNotes
            inValue.collectionAccessImage = collectionAccessImage
            inValue.deliveryAccessNotes = deliveryAccessNotes
            inValue.deliveryAccessImage = deliveryAccessImage
            inValue.finished = finished
            inValue.transfered = transfered
            inValue.distanceM = distanceM
            inValue.distanceKm = distanceKm
            inValue.returnID = returnID
            inValue.returnMessage = returnMessage
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertOrUpdateSurveyResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertOrUpdateSurvey(inValue)
            returnID = retVal.returnID
            returnMessage = retVal.returnMessage
            Return retVal.InsertOrUpdateSurveyResult
        End Function
        
        ''' <summary>
        ''' Returns a jagged array, one Byte() per file. fileNames is ByRef and passed straight to
        ''' the channel, so the caller's variable may refer to a different array afterwards and
        ''' should be read only after the call. moverCompanyID is a String here, so under Option
        ''' Strict an Integer ID needs CStr or ToString first.
        ''' </summary>
        Public Function MoveManMobileFinishSurveyDownload(ByRef fileNames() As String, ByVal moverCompanyID As String) As Byte()() Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileFinishSurveyDownload
            Return MyBase.Channel.MoveManMobileFinishSurveyDownload(fileNames, moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Sends a record ID and a company ID and returns the service's Boolean reply.
        ''' </summary>
        Public Function checkMoverDownloadedDate(ByVal moveManMobileID As Integer, ByVal moverCompanyID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.checkMoverDownloadedDate
            Return MyBase.Channel.checkMoverDownloadedDate(moveManMobileID, moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Returns an array of tblMoveManMobile records for the company, deserialized by the proxy
        ''' from the reply.
        ''' </summary>
        Public Function getFinishedButNotDownloadedSurvey(ByVal moverCompanyID As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobile() Implements TeldaNex.MoveManMobileWebService.Service1Soap.getFinishedButNotDownloadedSurvey
            Return MyBase.Channel.getFinishedButNotDownloadedSurvey(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Returns the names of uploaded files as a String array for the company.
        ''' </summary>
        Public Function GetTabletUploadedFiles(ByVal moverCompanyID As Integer) As String() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetTabletUploadedFiles
            Return MyBase.Channel.GetTabletUploadedFiles(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Renamed implementation for the uploaded file data operation, reached only through the
        ''' interface; the Implements clause binds it.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileWebService_Service1Soap_GetTabletUploadedFileData(ByVal request As TeldaNex.MoveManMobileWebService.GetTabletUploadedFileDataRequest) As TeldaNex.MoveManMobileWebService.GetTabletUploadedFileDataResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetTabletUploadedFileData
            Return MyBase.Channel.GetTabletUploadedFileData(request)
        End Function
        
        ''' <summary>
        ''' Wraps one file name in a request and returns the bytes from the response; a name
        ''' returned by GetTabletUploadedFiles has the right type to pass here.
        ''' </summary>
        Public Function GetTabletUploadedFileData(ByVal fileName As String) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.GetTabletUploadedFileDataRequest = New TeldaNex.MoveManMobileWebService.GetTabletUploadedFileDataRequest()
            inValue.fileName = fileName
            Dim retVal As TeldaNex.MoveManMobileWebService.GetTabletUploadedFileDataResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).GetTabletUploadedFileData(inValue)
            Return retVal.GetTabletUploadedFileDataResult
        End Function
        
        ''' <summary>
        ''' Sends an array of file names in one call and returns a single Boolean for the whole
        ''' batch, so the result does not say which name it concerns.
        ''' </summary>
        Public Function RenameSurveyDataFile(ByVal fileName() As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.RenameSurveyDataFile
            Return MyBase.Channel.RenameSurveyDataFile(fileName)
        End Function
        
        ''' <summary>
        ''' Sends a list of file names and returns one Boolean for the whole list.
        ''' </summary>
        Public Function DeleteFinishSurveyDataFile(ByVal lstfilename() As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteFinishSurveyDataFile
            Return MyBase.Channel.DeleteFinishSurveyDataFile(lstfilename)
        End Function
        
        ''' <summary>
        ''' Sends the sender, recipient, body, mail host name and account credentials as message
        ''' fields and returns the service's string reply; the credentials cross the network inside
        ''' the SOAP message.
        ''' </summary>
        Public Function SendEmail(ByVal fromEmilID As String, ByVal toEmailID As String, ByVal body As String, ByVal hostName As String, ByVal userName As String, ByVal password As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.SendEmail
            Return MyBase.Channel.SendEmail(fromEmilID, toEmailID, body, hostName, userName, password)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the file save operation.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function SaveFileToHD(ByVal request As TeldaNex.MoveManMobileWebService.SaveFileToHDRequest) As TeldaNex.MoveManMobileWebService.SaveFileToHDResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.SaveFileToHD
            Return MyBase.Channel.SaveFileToHD(request)
        End Function
        
        ''' <summary>
        ''' Sends a length, a file name and the file bytes; the client forwards length and the array
        ''' exactly as given without comparing them, so a length of 1024 with a 2,048-byte array is
        ''' sent just like that.
        ''' </summary>
        Public Function SaveFileToHD(ByVal length As Integer, ByVal fileName As String, ByVal zipFile() As Byte) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.SaveFileToHDRequest = New TeldaNex.MoveManMobileWebService.SaveFileToHDRequest()
            inValue.length = length
            inValue.fileName = fileName
            inValue.zipFile = zipFile
            Dim retVal As TeldaNex.MoveManMobileWebService.SaveFileToHDResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).SaveFileToHD(inValue)
            Return retVal.SaveFileToHDResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the appointment update.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UpdateAppointmentDetails(ByVal request As TeldaNex.MoveManMobileWebService.UpdateAppointmentDetailsRequest) As TeldaNex.MoveManMobileWebService.UpdateAppointmentDetailsResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateAppointmentDetails
            Return MyBase.Channel.UpdateAppointmentDetails(request)
        End Function
        
        ''' <summary>
        ''' Takes the same seven fields as MoveManMobileMoverUpload, sent in its own request type,
        ''' and returns the result string from the response.
        ''' </summary>
        Public Function UpdateAppointmentDetails(ByVal moverCompanyID As Integer, ByVal appointmentID As Integer, ByVal appointmentDate As Date, ByVal appointmentDetails As String, ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.UpdateAppointmentDetailsRequest = New TeldaNex.MoveManMobileWebService.UpdateAppointmentDetailsRequest()
            inValue.moverCompanyID = moverCompanyID
            inValue.appointmentID = appointmentID
            inValue.appointmentDate = appointmentDate
            inValue.appointmentDetails = appointmentDetails
            inValue.emailAddress = emailAddress
            inValue.uploadedFile = uploadedFile
            inValue.uploadedFileExt = uploadedFileExt
            Dim retVal As TeldaNex.MoveManMobileWebService.UpdateAppointmentDetailsResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).UpdateAppointmentDetails(inValue)
            Return retVal.UpdateAppointmentDetailsResult
        End Function
        
        ''' <summary>
        ''' appointmentIDList is a single String holding the IDs, not an array; its format is set by
        ''' the service, and the reply comes back as an Integer array.
        ''' </summary>
        Public Function DeleteAppointmentsByList(ByVal appointmentIDList As String, ByVal moverCompanyID As Integer) As Integer() Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteAppointmentsByList
            Return MyBase.Channel.DeleteAppointmentsByList(appointmentIDList, moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Adds currentDate to the list-based delete, so the reply may depend on the date the
        ''' caller sends rather than the server clock.
        ''' </summary>
        Public Function DeleteAppointmentsByList_New(ByVal appointmentIDList As String, ByVal moverCompanyID As Integer, ByVal currentDate As Date) As Integer() Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteAppointmentsByList_New
            Return MyBase.Channel.DeleteAppointmentsByList_New(appointmentIDList, moverCompanyID, currentDate)
        End Function
        
        ''' <summary>
        ''' Sends only the company ID and returns the service's Integer array.
        ''' </summary>
        Public Function DeleteAppointmentsByNoList(ByVal moverCompanyID As Integer) As Integer() Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteAppointmentsByNoList
            Return MyBase.Channel.DeleteAppointmentsByNoList(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Date-bearing variant of the delete with no list, sending the company ID with
        ''' currentDate.
        ''' </summary>
        Public Function DeleteAppointmentsByNoList_New(ByVal moverCompanyID As Integer, ByVal currentDate As Date) As Integer() Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteAppointmentsByNoList_New
            Return MyBase.Channel.DeleteAppointmentsByNoList_New(moverCompanyID, currentDate)
        End Function
        
        ''' <summary>
        ''' Sends a whole DataSet, which the serializer writes as XML with its schema, together with
        ''' the company ID, and returns an Integer array.
        ''' </summary>
        Public Function DeleteAppointments(ByVal dataSet As System.Data.DataSet, ByVal moverCompanyId As Integer) As Integer() Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteAppointments
            Return MyBase.Channel.DeleteAppointments(dataSet, moverCompanyId)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns every survey the service sends as tblCustomSurvey
        ''' records.
        ''' </summary>
        Public Function GetAllSurveys() As TeldaNex.MoveManMobileWebService.tblCustomSurvey() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetAllSurveys
            Return MyBase.Channel.GetAllSurveys
        End Function
        
        ''' <summary>
        ''' Returns the rooms for one survey ID as tblCustomSurveyRoom records.
        ''' </summary>
        Public Function GetSurveyRoomsByID(ByVal surveyID As Integer) As TeldaNex.MoveManMobileWebService.tblCustomSurveyRoom() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSurveyRoomsByID
            Return MyBase.Channel.GetSurveyRoomsByID(surveyID)
        End Function
        
        ''' <summary>
        ''' Returns the items in one room of one survey; both IDs are required Integers.
        ''' </summary>
        Public Function GetSurveyRoomItemsByRoomAndSurveyID(ByVal surveyID As Integer, ByVal surveyRoomID As Integer) As TeldaNex.MoveManMobileWebService.tblCustomSurveyRoomItem() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSurveyRoomItemsByRoomAndSurveyID
            Return MyBase.Channel.GetSurveyRoomItemsByRoomAndSurveyID(surveyID, surveyRoomID)
        End Function
        
        ''' <summary>
        ''' Returns one tblSurveyItem rather than an array, identified by survey, room and item IDs
        ''' together.
        ''' </summary>
        Public Function GetSurveyItemDetailsByID(ByVal surveyID As Integer, ByVal surveyRoomID As Integer, ByVal surveyitemID As Integer) As TeldaNex.MoveManMobileWebService.tblSurveyItem Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSurveyItemDetailsByID
            Return MyBase.Channel.GetSurveyItemDetailsByID(surveyID, surveyRoomID, surveyitemID)
        End Function
        
        ''' <summary>
        ''' Returns the survey mode list with no filter argument.
        ''' </summary>
        Public Function GetSurveyModeList() As TeldaNex.MoveManMobileWebService.tblSurveyMode() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSurveyModeList
            Return MyBase.Channel.GetSurveyModeList
        End Function
        
        ''' <summary>
        ''' Returns the pack type list with no filter argument.
        ''' </summary>
        Public Function GetSurveyPackTypeList() As TeldaNex.MoveManMobileWebService.tblSurveyPackType() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSurveyPackTypeList
            Return MyBase.Channel.GetSurveyPackTypeList
        End Function
        
        ''' <summary>
        ''' Sends one item ID and returns the service's Boolean reply.
        ''' </summary>
        Public Function DeleteSurveyItem(ByVal surveyItemID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteSurveyItem
            Return MyBase.Channel.DeleteSurveyItem(surveyItemID)
        End Function
        
        ''' <summary>
        ''' Sends the room ID with its survey ID and returns the service's Boolean reply.
        ''' </summary>
        Public Function DeleteSurveyRoom(ByVal surveyRoomID As Integer, ByVal surveyID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteSurveyRoom
            Return MyBase.Channel.DeleteSurveyRoom(surveyRoomID, surveyID)
        End Function
        
        ''' <summary>
        ''' Sends one survey ID and returns the service's Boolean reply.
        ''' </summary>
        Public Function DeleteSurvey(ByVal surveyID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.DeleteSurvey
            Return MyBase.Channel.DeleteSurvey(surveyID)
        End Function
        
        ''' <summary>
        ''' Most measurements here are Strings while quanity is an Integer, so numeric values must
        ''' be formatted as text before the call; the reply is a String rather than a Boolean.
        ''' </summary>
        Public Function UpdateSurveyItem(ByVal surveyItem As Integer, ByVal description As String, ByVal surveyModeID As Integer, ByVal surveyPackType As Integer, ByVal volumeFT As String, ByVal volumeM As String, ByVal weightKg As String, ByVal weightLbs As String, ByVal conditionNotes As String, ByVal insuranceValue As String, ByVal quanity As Integer, ByVal widthCM As String, ByVal widthIns As String, ByVal depthCM As String, ByVal depthIns As String, ByVal heightCM As String, ByVal heightIns As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateSurveyItem
            Return MyBase.Channel.UpdateSurveyItem(surveyItem, description, surveyModeID, surveyPackType, volumeFT, volumeM, weightKg, weightLbs, conditionNotes, insuranceValue, quanity, widthCM, widthIns, depthCM, depthIns, heightCM, heightIns)
        End Function
        
        ''' <summary>
        ''' Sends a room ID, description and notes and returns the service's string reply.
        ''' </summary>
        Public Function UpdateSurveyRoom(ByVal surveyRoomID As Integer, ByVal description As String, ByVal roomNotes As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateSurveyRoom
            Return MyBase.Channel.UpdateSurveyRoom(surveyRoomID, description, roomNotes)
        End Function
        
        ''' <summary>
        ''' Returns SurveyAppointments records with no filter argument.
        ''' </summary>
        Public Function GetSurveyAppointments() As TeldaNex.MoveManMobileWebService.SurveyAppointments() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSurveyAppointments
            Return MyBase.Channel.GetSurveyAppointments
        End Function
        
        ''' <summary>
        ''' employeeName and returnMessage are ByRef and passed straight to the channel, so the
        ''' proxy fills them from the reply; the main result is typed Object and needs an explicit
        ''' conversion under Option Strict.
        ''' </summary>
        Public Function AuthenticateOfficeStaff(ByVal emailID As String, ByVal password As String, ByRef employeeName As String, ByRef returnMessage As String) As Object Implements TeldaNex.MoveManMobileWebService.Service1Soap.AuthenticateOfficeStaff
            Return MyBase.Channel.AuthenticateOfficeStaff(emailID, password, employeeName, returnMessage)
        End Function
        
        ''' <summary>
        ''' Returns the employee records as tblMoveManMobileEmployee objects with no filter.
        ''' </summary>
        Public Function GetMoveManUsersList() As TeldaNex.MoveManMobileWebService.tblMoveManMobileEmployee() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManUsersList
            Return MyBase.Channel.GetMoveManUsersList
        End Function
        
        ''' <summary>
        ''' value is typed Object, so whatever is passed must be a type the service's serializer can
        ''' write; categoryValue travels next to it as a String.
        ''' </summary>
        Public Function UpdateForMoveManUser(ByVal employeeID As Integer, ByVal value As Object, ByVal categoryValue As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateForMoveManUser
            Return MyBase.Channel.UpdateForMoveManUser(employeeID, value, categoryValue)
        End Function
        
        ''' <summary>
        ''' moverCompanyID is a String here while employeeID is an Integer; the call returns the
        ''' service's string reply.
        ''' </summary>
        Public Function InsertMoveManUser(ByVal employeeID As Integer, ByVal moverCompanyID As String, ByVal emailID As String, ByVal password As String, ByVal discontinue As Boolean) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertMoveManUser
            Return MyBase.Channel.InsertMoveManUser(employeeID, moverCompanyID, emailID, password, discontinue)
        End Function
        
        ''' <summary>
        ''' Returns a single employee record for the given ID.
        ''' </summary>
        Public Function GetMoveManMobileEmployeeDetails(ByVal employeeId As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobileEmployee Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileEmployeeDetails
            Return MyBase.Channel.GetMoveManMobileEmployeeDetails(employeeId)
        End Function
        
        ''' <summary>
        ''' Returns the preference file names for one e-mail address as a String array.
        ''' </summary>
        Public Function GetPreferenceFileList(ByVal emailAddress As String) As String() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetPreferenceFileList
            Return MyBase.Channel.GetPreferenceFileList(emailAddress)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the settings file request; its request message has no
        ''' fields.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetSettingFileForNonMoveManUser(ByVal request As TeldaNex.MoveManMobileWebService.GetSettingFileForNonMoveManUserRequest) As TeldaNex.MoveManMobileWebService.GetSettingFileForNonMoveManUserResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetSettingFileForNonMoveManUser
            Return MyBase.Channel.GetSettingFileForNonMoveManUser(request)
        End Function
        
        ''' <summary>
        ''' Creates an empty request, since the operation takes no arguments, and returns the
        ''' settings file bytes from the response.
        ''' </summary>
        Public Function GetSettingFileForNonMoveManUser() As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.GetSettingFileForNonMoveManUserRequest = New TeldaNex.MoveManMobileWebService.GetSettingFileForNonMoveManUserRequest()
            Dim retVal As TeldaNex.MoveManMobileWebService.GetSettingFileForNonMoveManUserResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).GetSettingFileForNonMoveManUser(inValue)
            Return retVal.GetSettingFileForNonMoveManUserResult
        End Function
        
        ''' <summary>
        ''' Renamed implementation bound by its Implements clause to DownloadPreferenceFile, which
        ''' leaves the simple name free for the public overload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileWebService_Service1Soap_DownloadPreferenceFile(ByVal request As TeldaNex.MoveManMobileWebService.DownloadPreferenceFileRequest) As TeldaNex.MoveManMobileWebService.DownloadPreferenceFileResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.DownloadPreferenceFile
            Return MyBase.Channel.DownloadPreferenceFile(request)
        End Function
        
        ''' <summary>
        ''' Wraps the file name in a request and returns the bytes from the response through the
        ''' interface cast.
        ''' </summary>
        Public Function DownloadPreferenceFile(ByVal fileName As String) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.DownloadPreferenceFileRequest = New TeldaNex.MoveManMobileWebService.DownloadPreferenceFileRequest()
            inValue.fileName = fileName
            Dim retVal As TeldaNex.MoveManMobileWebService.DownloadPreferenceFileResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).DownloadPreferenceFile(inValue)
            Return retVal.DownloadPreferenceFileResult
        End Function
        
        ''' <summary>
        ''' Sends the e-mail address and new password and returns the service's string reply.
        ''' </summary>
        Public Function MoveManMobileUpdatePassword(ByVal emailAddress As String, ByVal password As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileUpdatePassword
            Return MyBase.Channel.MoveManMobileUpdatePassword(emailAddress, password)
        End Function
        
        ''' <summary>
        ''' Sends appointment ID, company ID and e-mail address and returns the Boolean reply;
        ''' CheckAppointmentByAppIDAndMoverID makes the same check without the e-mail address.
        ''' </summary>
        Public Function CheckAppointmentExists(ByVal appointmentID As Integer, ByVal companyID As Integer, ByVal emailAddress As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.CheckAppointmentExists
            Return MyBase.Channel.CheckAppointmentExists(appointmentID, companyID, emailAddress)
        End Function
        
        ''' <summary>
        ''' Sends recipient, subject and body and returns the service's Boolean reply; no mail
        ''' settings are passed from this side.
        ''' </summary>
        Public Function SendEmailUsingEws(ByVal toAddress As String, ByVal subject As String, ByVal body As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.SendEmailUsingEws
            Return MyBase.Channel.SendEmailUsingEws(toAddress, subject, body)
        End Function
        
        ''' <summary>
        ''' Sends an e-mail address and returns the String the service sends back for it.
        ''' </summary>
        Public Function GetEmployeePassword(ByVal emailAddress As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetEmployeePassword
            Return MyBase.Channel.GetEmployeePassword(emailAddress)
        End Function
        
        ''' <summary>
        ''' Sends one recipient with report images as ReportImages records; the single toAddress
        ''' here contrasts with SendReportsViaEmail, which takes an array of addresses.
        ''' </summary>
        Public Function SendSurveyReportsViaEmail(ByVal toAddress As String, ByVal subject As String, ByVal bodyText As String, ByVal imageDataList() As TeldaNex.MoveManMobileWebService.ReportImages) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.SendSurveyReportsViaEmail
            Return MyBase.Channel.SendSurveyReportsViaEmail(toAddress, subject, bodyText, imageDataList)
        End Function
        
        ''' <summary>
        ''' Sends one ID and returns the service's Boolean reply.
        ''' </summary>
        Public Function CheckMoveManMobileIDExists(ByVal moveManMobileID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.CheckMoveManMobileIDExists
            Return MyBase.Channel.CheckMoveManMobileIDExists(moveManMobileID)
        End Function
        
        ''' <summary>
        ''' Sends appointment details as a DataSet with the company ID and returns an Integer array.
        ''' </summary>
        Public Function CompareAppointments(ByVal appointmentDetails As System.Data.DataSet, ByVal moverCompanyID As Integer) As Integer() Implements TeldaNex.MoveManMobileWebService.Service1Soap.CompareAppointments
            Return MyBase.Channel.CompareAppointments(appointmentDetails, moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Sends appointment and company IDs and returns the Boolean reply.
        ''' </summary>
        Public Function CheckAppointmentByAppIDAndMoverID(ByVal appointmentID As Integer, ByVal companyID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.CheckAppointmentByAppIDAndMoverID
            Return MyBase.Channel.CheckAppointmentByAppIDAndMoverID(appointmentID, companyID)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the job upload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileJobUpload(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileJobUploadRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileJobUploadResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileJobUpload
            Return MyBase.Channel.MoveManMobileJobUpload(request)
        End Function
        
        ''' <summary>
        ''' Sends the company ID, job date, data bytes and file extension in one request and returns
        ''' the result string from the response.
        ''' </summary>
        Public Function MoveManMobileJobUpload(ByVal moverCompanyID As Integer, ByVal jobDate As Date, ByVal dataFile() As Byte, ByVal fileExtension As String) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileJobUploadRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileJobUploadRequest()
            inValue.moverCompanyID = moverCompanyID
            inValue.jobDate = jobDate
            inValue.dataFile = dataFile
            inValue.fileExtension = fileExtension
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileJobUploadResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileJobUpload(inValue)
            Return retVal.MoveManMobileJobUploadResult
        End Function
        
        ''' <summary>
        ''' returnMessage is ByRef and passed to the channel, so the reply's message lands in the
        ''' caller's variable, while the main result is a tblCustomClient record.
        ''' </summary>
        Public Function AuthenticateMoveManMobileJobEmployee(ByVal moverCompanyID As Integer, ByVal password As String, ByRef returnMessage As String) As TeldaNex.MoveManMobileWebService.tblCustomClient Implements TeldaNex.MoveManMobileWebService.Service1Soap.AuthenticateMoveManMobileJobEmployee
            Return MyBase.Channel.AuthenticateMoveManMobileJobEmployee(moverCompanyID, password, returnMessage)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the job data download.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function MoveManMobileJobDownLoadData(ByVal request As TeldaNex.MoveManMobileWebService.MoveManMobileJobDownLoadDataRequest) As TeldaNex.MoveManMobileWebService.MoveManMobileJobDownLoadDataResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileJobDownLoadData
            Return MyBase.Channel.MoveManMobileJobDownLoadData(request)
        End Function
        
        ''' <summary>
        ''' jobDate is a String in this operation, while MoveManMobileMoverJobDataDownloadSuccess
        ''' takes a Date, so the caller has to format the date before this call.
        ''' </summary>
        Public Function MoveManMobileJobDownLoadData(ByVal moverCompanyID As Integer, ByVal password As String, ByVal jobDate As String) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.MoveManMobileJobDownLoadDataRequest = New TeldaNex.MoveManMobileWebService.MoveManMobileJobDownLoadDataRequest()
            inValue.moverCompanyID = moverCompanyID
            inValue.password = password
            inValue.jobDate = jobDate
            Dim retVal As TeldaNex.MoveManMobileWebService.MoveManMobileJobDownLoadDataResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).MoveManMobileJobDownLoadData(inValue)
            Return retVal.MoveManMobileJobDownLoadDataResult
        End Function
        
        ''' <summary>
        ''' Sends the company ID with a Date and returns the service's Boolean reply.
        ''' </summary>
        Public Function MoveManMobileMoverJobDataDownloadSuccess(ByVal moverCompanyID As Integer, ByVal jobDate As Date) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.MoveManMobileMoverJobDataDownloadSuccess
            Return MyBase.Channel.MoveManMobileMoverJobDataDownloadSuccess(moverCompanyID, jobDate)
        End Function
        
        ''' <summary>
        ''' Sends the job's fields in one call together with four arrays of records: materials,
        ''' vehicle log entries, damage items and quality questions. The arrays travel inside the
        ''' same message, so their total size counts against the binding's message limit.
        ''' </summary>
        Public Function UpdateTabletJobData(ByVal moverCompanyID As Integer, ByVal jobID As Integer, ByVal shippingContainerNo As String, ByVal containerSealNo As String, ByVal numberPieces As Integer, ByVal numberCases As Integer, ByVal jobDateID As Integer, ByVal timeDepot As Date, ByVal timeStart As Date, ByVal timeFinish As Date, ByVal timeFinishDepot As Date, ByVal clientFeedback As String, ByVal list() As TeldaNex.MoveManMobileWebService.tblCustomMaterial, ByVal vehicleListData() As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobVehicleLog, ByVal damageItemList() As TeldaNex.MoveManMobileWebService.tblCustomMoveManMobileJobDamge, ByVal jobNotes As String, ByVal jobQuestion() As TeldaNex.MoveManMobileWebService.tblCustomJobQuestion) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateTabletJobData
            Return MyBase.Channel.UpdateTabletJobData(moverCompanyID, jobID, shippingContainerNo, containerSealNo, numberPieces, numberCases, jobDateID, timeDepot, timeStart, timeFinish, timeFinishDepot, clientFeedback, list, vehicleListData, damageItemList, jobNotes, jobQuestion)
        End Function
        
        ''' <summary>
        ''' Sends one vehicle log entry's fields individually; UpdateAllVehicleLog sends many
        ''' entries as an array instead.
        ''' </summary>
        Public Function UpdateMoveManMobileJobVehicleLog(ByVal moverCompnayID As Integer, ByVal vehicleID As Integer, ByVal description As String, ByVal logDate As Date, ByVal employeeID As Integer, ByVal logEmployeeID As Integer, ByVal vehiclePriorityID As Integer, ByVal notes As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateMoveManMobileJobVehicleLog
            Return MyBase.Channel.UpdateMoveManMobileJobVehicleLog(moverCompnayID, vehicleID, description, logDate, employeeID, logEmployeeID, vehiclePriorityID, notes)
        End Function
        
        ''' <summary>
        ''' Sends several recipient addresses as an array with report images and returns one Boolean
        ''' for the whole send.
        ''' </summary>
        Public Function SendReportsViaEmail(ByVal emailIDs() As String, ByVal subject As String, ByVal bodyText As String, ByVal imageDataList() As TeldaNex.MoveManMobileWebService.ReportImages) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.SendReportsViaEmail
            Return MyBase.Channel.SendReportsViaEmail(emailIDs, subject, bodyText, imageDataList)
        End Function
        
        ''' <summary>
        ''' Sends eighteen String or String-array arguments in a fixed order; the signatures are
        ''' passed as Strings, and because the types are alike a swapped argument compiles without
        ''' error, so named arguments make calls easier to check.
        ''' </summary>
        Public Function SendEmailWithJobSigoffData(ByVal jobID As String, ByVal jobRefID As String, ByVal jobDate As String, ByVal jobDateNotes As String, ByVal startTime As String, ByVal finishTime As String, ByVal speciaInstruction As String, ByVal fromEmailID As String, ByVal listToID() As String, ByVal damageSignature As String, ByVal collectionSignature As String, ByVal deliverySignature As String, ByVal foremanSignature As String, ByVal collectionDeclarationMessage As String, ByVal deliveryDeclarationMessage As String, ByVal damageDeclarationMessage As String, ByVal foremanDeclarationSignature As String, ByVal jobNotes As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.SendEmailWithJobSigoffData
            Return MyBase.Channel.SendEmailWithJobSigoffData(jobID, jobRefID, jobDate, jobDateNotes, startTime, finishTime, speciaInstruction, fromEmailID, listToID, damageSignature, collectionSignature, deliverySignature, foremanSignature, collectionDeclarationMessage, deliveryDeclarationMessage, damageDeclarationMessage, foremanDeclarationSignature, jobNotes)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the single job damage insert.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function InsertMoveManMobileJobDamage(ByVal request As TeldaNex.MoveManMobileWebService.InsertMoveManMobileJobDamageRequest) As TeldaNex.MoveManMobileWebService.InsertMoveManMobileJobDamageResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertMoveManMobileJobDamage
            Return MyBase.Channel.InsertMoveManMobileJobDamage(request)
        End Function
        
        ''' <summary>
        ''' Sends one damage record with its image bytes and returns the Boolean from the response;
        ''' InsertAllMoveManMobileJobDamage sends many records in one call.
        ''' </summary>
        Public Function InsertMoveManMobileJobDamage(ByVal moverCompanyID As Integer, ByVal jobDateID As Integer, ByVal type As Integer, ByVal damagedItemDescription As String, ByVal damagedImageData() As Byte) As Boolean
            Dim inValue As TeldaNex.MoveManMobileWebService.InsertMoveManMobileJobDamageRequest = New TeldaNex.MoveManMobileWebService.InsertMoveManMobileJobDamageRequest()
            inValue.moverCompanyID = moverCompanyID
            inValue.jobDateID = jobDateID
            inValue.type = type
            inValue.damagedItemDescription = damagedItemDescription
            inValue.damagedImageData = damagedImageData
            Dim retVal As TeldaNex.MoveManMobileWebService.InsertMoveManMobileJobDamageResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).InsertMoveManMobileJobDamage(inValue)
            Return retVal.InsertMoveManMobileJobDamageResult
        End Function
        
        ''' <summary>
        ''' Sends a whole array of damage records for one job date in a single call and returns one
        ''' Boolean for the batch.
        ''' </summary>
        Public Function InsertAllMoveManMobileJobDamage(ByVal moverCompnayID As Integer, ByVal jobDateID As Integer, ByVal list() As TeldaNex.MoveManMobileWebService.tblCustomMoveManMobileJobDamge) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.InsertAllMoveManMobileJobDamage
            Return MyBase.Channel.InsertAllMoveManMobileJobDamage(moverCompnayID, jobDateID, list)
        End Function
        
        ''' <summary>
        ''' Sends the sender, recipient, job identifiers, client name and an array of damage
        ''' records, and returns the Boolean reply.
        ''' </summary>
        Public Function SendEmailWithJobDamageItem(ByVal fromAddress As String, ByVal toAddress As String, ByVal jobRefID As String, ByVal jobDate As String, ByVal clientName As String, ByVal moveManMobileJobDamage() As TeldaNex.MoveManMobileWebService.tblCustomMoveManMobileJobDamge) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.SendEmailWithJobDamageItem
            Return MyBase.Channel.SendEmailWithJobDamageItem(fromAddress, toAddress, jobRefID, jobDate, clientName, moveManMobileJobDamage)
        End Function
        
        ''' <summary>
        ''' Sends an array of vehicle log records and returns one Boolean for all of them.
        ''' </summary>
        Public Function UpdateAllVehicleLog(ByVal list() As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobVehicleLog) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateAllVehicleLog
            Return MyBase.Channel.UpdateAllVehicleLog(list)
        End Function
        
        ''' <summary>
        ''' Sends four declaration texts for a company and returns an Integer from the service
        ''' rather than a Boolean.
        ''' </summary>
        Public Function UpdateSettingData(ByVal moverCompnayID As Integer, ByVal collectionDeclarationMessage As String, ByVal deliveryDeclarationMessage As String, ByVal damageWaiverDelcarationMessage As String, ByVal foreManDelcarationMessage As String) As Integer Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateSettingData
            Return MyBase.Channel.UpdateSettingData(moverCompnayID, collectionDeclarationMessage, deliveryDeclarationMessage, damageWaiverDelcarationMessage, foreManDelcarationMessage)
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the spreadsheet upload.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function UploadExcelFile(ByVal request As TeldaNex.MoveManMobileWebService.UploadExcelFileRequest) As TeldaNex.MoveManMobileWebService.UploadExcelFileResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.UploadExcelFile
            Return MyBase.Channel.UploadExcelFile(request)
        End Function
        
        ''' <summary>
        ''' Sends the mover ID, password, job reference and file bytes in one request and returns
        ''' the result string.
        ''' </summary>
        Public Function UploadExcelFile(ByVal moverID As Integer, ByVal password As String, ByVal jobRefID As String, ByVal fileBytes() As Byte) As String
            Dim inValue As TeldaNex.MoveManMobileWebService.UploadExcelFileRequest = New TeldaNex.MoveManMobileWebService.UploadExcelFileRequest()
            inValue.moverID = moverID
            inValue.password = password
            inValue.jobRefID = jobRefID
            inValue.fileBytes = fileBytes
            Dim retVal As TeldaNex.MoveManMobileWebService.UploadExcelFileResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).UploadExcelFile(inValue)
            Return retVal.UploadExcelFileResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the XML data request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetXmlData(ByVal request As TeldaNex.MoveManMobileWebService.GetXmlDataRequest) As TeldaNex.MoveManMobileWebService.GetXmlDataResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetXmlData
            Return MyBase.Channel.GetXmlData(request)
        End Function
        
        ''' <summary>
        ''' Sends the mover ID and job reference and returns the bytes from the response; reading
        ''' them as XML is left to the caller.
        ''' </summary>
        Public Function GetXmlData(ByVal moverID As Integer, ByVal jobRefID As String) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.GetXmlDataRequest = New TeldaNex.MoveManMobileWebService.GetXmlDataRequest()
            inValue.moverID = moverID
            inValue.jobRefID = jobRefID
            Dim retVal As TeldaNex.MoveManMobileWebService.GetXmlDataResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).GetXmlData(inValue)
            Return retVal.GetXmlDataResult
        End Function
        
        ''' <summary>
        ''' Hidden message-level form of the check list data request.
        ''' </summary>
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Function GetCheckListData(ByVal request As TeldaNex.MoveManMobileWebService.GetCheckListDataRequest) As TeldaNex.MoveManMobileWebService.GetCheckListDataResponse Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetCheckListData
            Return MyBase.Channel.GetCheckListData(request)
        End Function
        
        ''' <summary>
        ''' Sends the mover ID and job reference and returns the check list bytes from the response.
        ''' </summary>
        Public Function GetCheckListData(ByVal moverID As Integer, ByVal jobRefID As String) As Byte()
            Dim inValue As TeldaNex.MoveManMobileWebService.GetCheckListDataRequest = New TeldaNex.MoveManMobileWebService.GetCheckListDataRequest()
            inValue.moverID = moverID
            inValue.jobRefID = jobRefID
            Dim retVal As TeldaNex.MoveManMobileWebService.GetCheckListDataResponse = CType(Me,TeldaNex.MoveManMobileWebService.Service1Soap).GetCheckListData(inValue)
            Return retVal.GetCheckListDataResult
        End Function
        
        ''' <summary>
        ''' Returns the default check list records for a mover and job reference as typed objects
        ''' rather than bytes.
        ''' </summary>
        Public Function GetMoveManMobileJobCheckListDefault(ByVal moverID As Integer, ByVal jobRefID As String) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobCheckListDefault() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobCheckListDefault
            Return MyBase.Channel.GetMoveManMobileJobCheckListDefault(moverID, jobRefID)
        End Function
        
        ''' <summary>
        ''' Returns the check list records for a mover and job reference.
        ''' </summary>
        Public Function GetMoveManMobileJobCheckList(ByVal moverID As Integer, ByVal jobRefID As String) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobCheckList() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobCheckList
            Return MyBase.Channel.GetMoveManMobileJobCheckList(moverID, jobRefID)
        End Function
        
        ''' <summary>
        ''' Sends one check list line with its ID and order value and returns the Boolean reply.
        ''' </summary>
        Public Function UpdateJobCheckListDefault(ByVal id As Integer, ByVal moverCompnayID As Integer, ByVal jobRefID As String, ByVal checkListItem As String, ByVal orderID As Integer) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateJobCheckListDefault
            Return MyBase.Channel.UpdateJobCheckListDefault(id, moverCompnayID, jobRefID, checkListItem, orderID)
        End Function
        
        ''' <summary>
        ''' Takes no arguments and returns check list records with no filter.
        ''' </summary>
        Public Function GetJobCheckList() As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobCheckList() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetJobCheckList
            Return MyBase.Channel.GetJobCheckList
        End Function
        
        ''' <summary>
        ''' Returns tblCustomMoveManMobileJobCheckList records from a call that takes no arguments.
        ''' </summary>
        Public Function GetDistinctMoverAndJobRefID() As TeldaNex.MoveManMobileWebService.tblCustomMoveManMobileJobCheckList() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetDistinctMoverAndJobRefID
            Return MyBase.Channel.GetDistinctMoverAndJobRefID
        End Function
        
        ''' <summary>
        ''' Declared as a Sub, so the caller gets no result value; a failure shows up only as an
        ''' exception from the channel.
        ''' </summary>
        Public Sub UpdateJobCheckListDetail(ByVal checkListDetail() As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobCheckListDetail) Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateJobCheckListDetail
            MyBase.Channel.UpdateJobCheckListDetail(checkListDetail)
        End Sub
        
        ''' <summary>
        ''' Returns vwAssignedPeople records with no filter argument.
        ''' </summary>
        Public Function GetAssignedPeople() As TeldaNex.MoveManMobileWebService.vwAssignedPeople() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetAssignedPeople
            Return MyBase.Channel.GetAssignedPeople
        End Function
        
        ''' <summary>
        ''' Returns vwMismatchedQuantity records with no filter argument.
        ''' </summary>
        Public Function GetMismacthedQuantity() As TeldaNex.MoveManMobileWebService.vwMismatchedQuantity() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMismacthedQuantity
            Return MyBase.Channel.GetMismacthedQuantity
        End Function
        
        ''' <summary>
        ''' Returns the job records for one company.
        ''' </summary>
        Public Function GetMoveManMobileJobList(ByVal moverCompanyID As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJob() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobList
            Return MyBase.Channel.GetMoveManMobileJobList(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Returns the vehicle log records for one company.
        ''' </summary>
        Public Function GetMoveManMobileJobVehicleLog(ByVal moverCompanyID As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobVehicleLog() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobVehicleLog
            Return MyBase.Channel.GetMoveManMobileJobVehicleLog(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Returns the job date material records for one company.
        ''' </summary>
        Public Function GetMoveManMobileJobDateMaterialList(ByVal moverCompanyID As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobDateMaterial() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobDateMaterialList
            Return MyBase.Channel.GetMoveManMobileJobDateMaterialList(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Returns tblMoveManMobileJobQualityControl records for one company.
        ''' </summary>
        Public Function GetMoveManMobileJobQuestions(ByVal moverCompanyID As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobQualityControl() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobQuestions
            Return MyBase.Channel.GetMoveManMobileJobQuestions(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Returns the job date records for one company.
        ''' </summary>
        Public Function GetMoveManMobileJobDateList(ByVal moverCompanyID As Integer) As TeldaNex.MoveManMobileWebService.tblMoveManMobileJobDate() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetMoveManMobileJobDateList
            Return MyBase.Channel.GetMoveManMobileJobDateList(moverCompanyID)
        End Function
        
        ''' <summary>
        ''' Sends a row ID with a table name as a String, so the table is chosen by text the caller
        ''' supplies, and returns the Boolean reply.
        ''' </summary>
        Public Function UpdateDownloadSuccessToMoveMan(ByVal id As Integer, ByVal tableName As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateDownloadSuccessToMoveMan
            Return MyBase.Channel.UpdateDownloadSuccessToMoveMan(id, tableName)
        End Function
        
        ''' <summary>
        ''' Sends an e-mail address and a date and returns tblAllAppointments records.
        ''' </summary>
        Public Function GetAppointments(ByVal emailID As String, ByVal appointmentDate As Date) As TeldaNex.MoveManMobileWebService.tblAllAppointments() Implements TeldaNex.MoveManMobileWebService.Service1Soap.GetAppointments
            Return MyBase.Channel.GetAppointments(emailID, appointmentDate)
        End Function
        
        ''' <summary>
        ''' returnMessage is ByVal here, unlike the InsertOrUpdate calls, so the caller's variable
        ''' is never updated; any message from the service arrives only as the String return value.
        ''' </summary>
        Public Function UpdateTabletDownloadedDate(ByVal moveManMobileID As Integer, ByVal moverCompanyID As Integer, ByVal returnMessage As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateTabletDownloadedDate
            Return MyBase.Channel.UpdateTabletDownloadedDate(moveManMobileID, moverCompanyID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Also takes returnMessage ByVal, so the service's reply is available only from the String
        ''' result.
        ''' </summary>
        Public Function UpdateMoverDownloadDate(ByVal moveManMobileID As Integer, ByVal moverCompanyID As Integer, ByVal returnMessage As String) As String Implements TeldaNex.MoveManMobileWebService.Service1Soap.UpdateMoverDownloadDate
            Return MyBase.Channel.UpdateMoverDownloadDate(moveManMobileID, moverCompanyID, returnMessage)
        End Function
        
        ''' <summary>
        ''' Takes a single file name, unlike RenameSurveyDataFile which takes an array, and returns
        ''' the Boolean reply for that one file.
        ''' </summary>
        Public Function RenameSurveyDataFileForRedownload(ByVal fileName As String) As Boolean Implements TeldaNex.MoveManMobileWebService.Service1Soap.RenameSurveyDataFileForRedownload
            Return MyBase.Channel.RenameSurveyDataFileForRedownload(fileName)
        End Function
    End Class
End Namespace
