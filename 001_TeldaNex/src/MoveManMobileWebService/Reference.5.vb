' These classes are the message bodies that a Windows Communication Foundation (WCF) client sends
' and receives when calling the mobile web service. They cover saving surveys, rooms, questions
' and question-type answers, uploading files and job data, updating appointments, and downloading
' job data. Each class is a message contract: WCF serializes its public fields, in their Order
' values, inside one wrapper element named after the operation. Request and response classes are
' paired by wrapper name, where the response wrapper is the operation name plus "Response". A
' client proxy builds a request, the service replies, and the caller reads the result flag plus
' returnID and returnMessage from the matching response.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' Carries the reply to the InsertOrUpdateSurveyStandardQuestionTypeAnswer operation.
    ''' WrapperName and WrapperNamespace must equal the element the service writes, or the body will
    ''' not bind to these fields. DebuggerStepThrough makes the debugger step over these members.
    ''' EditorBrowsable Advanced hides the class from IntelliSense unless advanced members are
    ''' shown.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardQuestionTypeAnswerResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardQuestionTypeAnswerResponse
        
        ''' <summary>
        ''' Order fixes each field's position inside the wrapper element, counting from 0.
        ''' Renumbering or reordering these values changes the expected element order, so it must
        ''' keep matching the service's contract.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyStandardQuestionTypeAnswerResult As Boolean
        
        ''' <summary>
        ''' Echoes the returnID field that the matching request also carries, so the service's value
        ''' for it comes back to the caller here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        ''' <summary>
        ''' Reference type left as Nothing by the parameterless constructor, so callers should allow
        ''' for a reply without a message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' WCF needs this parameterless constructor to create the object before filling its fields
        ''' from the incoming message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument into the field of the same name. It performs no validation, so any
        ''' combination of values is accepted as given.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyStandardQuestionTypeAnswerResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyStandardQuestionTypeAnswerResult = InsertOrUpdateSurveyStandardQuestionTypeAnswerResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the InsertOrUpdateSurveyStandardRoom operation. Its wrapper name is the bare
    ''' operation name, while the reply class below uses the same name plus "Response".
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardRoom", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardRoomRequest
        
        ''' <summary>
        ''' A plain Integer that is always sent. Left unset, it goes out as 0, because 0 is the
        ''' Integer default.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyStandardRoomID As Integer
        
        ''' <summary>
        ''' Nullable so the caller can leave the value out. With IsNullable set, the XML serializer
        ''' writes Nothing as an element marked nil instead of omitting it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public clientPropertyID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyRoomTypeID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Both returnID and returnMessage are sent with the request and come back under the same
        ''' names in InsertOrUpdateSurveyStandardRoomResponse. The two-way values therefore travel
        ''' in both directions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' Parameterless constructor that WCF calls during deserialization. Integer fields keep 0,
        ''' and the nullable and String fields keep Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns all five fields in their body Order sequence. A nullable argument of Nothing
        ''' stays Nothing and goes out as a nil element.
        ''' </summary>
        Public Sub New(ByVal surveyStandardRoomID As Integer, ByVal clientPropertyID As System.Nullable(Of Integer), ByVal surveyRoomTypeID As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyStandardRoomID = surveyStandardRoomID
            Me.clientPropertyID = clientPropertyID
            Me.surveyRoomTypeID = surveyRoomTypeID
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to InsertOrUpdateSurveyStandardQuestion, with the same three-part shape as the other
    ''' InsertOrUpdate responses: a Boolean result, then returnID and returnMessage.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardQuestionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardQuestionResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyStandardQuestionResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the Boolean result, the returned ID and the message in one step. This constructor
        ''' is mainly useful for building a response by hand, for example in tests.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyStandardQuestionResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyStandardQuestionResult = InsertOrUpdateSurveyStandardQuestionResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for InsertOrUpdateSurveyStandardQuestionTypeAnswer. It carries the answer's own ID,
    ''' an optional parent question-type ID and the answer text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardQuestionTypeAnswer", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardQuestionTypeAnswerRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyStandardQuestionTypeAnswerID As Integer
        
        ''' <summary>
        ''' Unlike the required Integer ID above it, this parent ID may be Nothing. It is then sent
        ''' as an explicit nil element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardQuestionTypeID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A String without IsNullable. Under the XML serializer a Nothing value is left out of the
        ''' message rather than written as nil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public surveyStandardQuestionTypeAnswer As String
        
        ''' <summary>
        ''' Two-way value that appears again in the response class of the same operation, at Order 1
        ''' there instead of 3.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the five arguments unchanged. The String may be Nothing or empty, because nothing
        ''' here checks it.
        ''' </summary>
        Public Sub New(ByVal surveyStandardQuestionTypeAnswerID As Integer, ByVal surveyStandardQuestionTypeID As System.Nullable(Of Integer), ByVal surveyStandardQuestionTypeAnswer As String, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyStandardQuestionTypeAnswerID = surveyStandardQuestionTypeAnswerID
            Me.surveyStandardQuestionTypeID = surveyStandardQuestionTypeID
            Me.surveyStandardQuestionTypeAnswer = surveyStandardQuestionTypeAnswer
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to InsertOrUpdateSurveyStandardRoom. It pairs with
    ''' InsertOrUpdateSurveyStandardRoomRequest through the wrapper name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardRoomResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardRoomResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyStandardRoomResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills the result flag, returnID and returnMessage. No rule ties the flag to the other
        ''' two values.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyStandardRoomResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyStandardRoomResult = InsertOrUpdateSurveyStandardRoomResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for InsertOrUpdateSurvey, which is the largest message here at 24 body members,
    ''' numbered Order 0 to 23. Optional scalar values are Nullable. Signatures, access notes and
    ''' images travel as byte arrays encoded as base64 text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurvey", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRequest
        
        ''' <summary>
        ''' A required Integer that is always written. Every other field after it up to Order 21
        ''' either is nullable or is a reference type that may be Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyID As Integer
        
        ''' <summary>
        ''' Nullable Boolean, so the request can carry three states: True, False, or nil when no
        ''' value is given.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public inventory As System.Nullable(Of Boolean)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public clientID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public quoteID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public employeeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyMode As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyPackType As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nullable Date. Nothing is sent as nil, while a set value is written in the XML date-time
        ''' format.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyDate As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The three String fields from Order 8 to 10 have no IsNullable setting. A Nothing value
        ''' is therefore omitted rather than sent as nil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=8)>  _
        Public chargeSchedule As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=9)>  _
        Public surveyNotes1 As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=10)>  _
        Public surveyNotes2 As String
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer write the array as base64 text. A 3-byte
        ''' array becomes 4 characters, so the message grows by about a third of the raw size.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public clientSignature() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public surveyorSignature() As Byte
        
        ''' <summary>
        ''' A nullable ID placed between the two signature arrays and the four access arrays. Its
        ''' Order of 13 must stay in that position to match the service.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public costCalculatorID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The access notes are a byte array, not a String. Whatever encoding turns the notes into
        ''' these bytes is decided by the caller and the service, not here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public collectionAccessNotes() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public collectionAccessImage() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public deliveryAccessNotes() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=17),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public deliveryAccessImage() As Byte
        
        ''' <summary>
        ''' Nullable flag that is sent as nil when Nothing. The transfered field that follows works
        ''' the same way, and its spelling is part of the element name on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=18),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public finished As System.Nullable(Of Boolean)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=19),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public transfered As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' The two distance fields, distanceM and distanceKm, are independent nullable Integers.
        ''' Nothing here keeps them consistent with each other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=20),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public distanceM As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=21),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public distanceKm As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The request's returnID and returnMessage close the body at Order 22 and 23.
        ''' InsertOrUpdateSurveyResponse returns the same names at Order 1 and 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=22)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=23)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns all 24 fields in Order sequence. Byte array arguments are stored as references
        ''' to the caller's arrays, so changing an array after construction and before sending
        ''' changes what is sent.
        ''' </summary>
        Public Sub New(ByVal surveyID As Integer, ByVal inventory As System.Nullable(Of Boolean), ByVal clientID As System.Nullable(Of Integer), ByVal quoteID As System.Nullable(Of Integer), ByVal employeeID As System.Nullable(Of Integer), ByVal surveyMode As System.Nullable(Of Integer), ByVal surveyPackType As System.Nullable(Of Integer), ByVal surveyDate As System.Nullable(Of Date), ByVal chargeSchedule As String, ByVal surveyNotes1 As String, ByVal surveyNotes2 As String, ByVal clientSignature() As Byte, ByVal surveyorSignature() As Byte, ByVal costCalculatorID As System.Nullable(Of Integer), ByVal collectionAccessNotes() As Byte, ByVal collectionAccessImage() As Byte, ByVal deliveryAccessNotes() As Byte, ByVal deliveryAccessImage() As Byte, ByVal finished As System.Nullable(Of Boolean), ByVal transfered As System.Nullable(Of Boolean), ByVal distanceM As System.Nullable(Of Integer), ByVal distanceKm As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyID = surveyID
            Me.inventory = inventory
            Me.clientID = clientID
            Me.quoteID = quoteID
            Me.employeeID = employeeID
            Me.surveyMode = surveyMode
            Me.surveyPackType = surveyPackType
            Me.surveyDate = surveyDate
            Me.chargeSchedule = chargeSchedule
            Me.surveyNotes1 = surveyNotes1
            Me.surveyNotes2 = surveyNotes2
            ' The signature and image arrays are assigned by reference, as with any array
            ' assignment in Visual Basic.
            Me.clientSignature = clientSignature
            Me.surveyorSignature = surveyorSignature
            Me.costCalculatorID = costCalculatorID
            Me.collectionAccessNotes = collectionAccessNotes
            Me.collectionAccessImage = collectionAccessImage
            Me.deliveryAccessNotes = deliveryAccessNotes
            Me.deliveryAccessImage = deliveryAccessImage
            Me.finished = finished
            Me.transfered = transfered
            Me.distanceM = distanceM
            Me.distanceKm = distanceKm
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to InsertOrUpdateSurvey, with a Boolean result followed by returnID and returnMessage.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Fills the three reply fields. It performs no checks on the values.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyResult = InsertOrUpdateSurveyResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for SaveFileToHD, carrying a length, a file name and the file's bytes. There is no
    ''' matching response class among these contracts.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SaveFileToHD", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class SaveFileToHDRequest
        
        ''' <summary>
        ''' Sent as a separate value from zipFile. Nothing here checks it against the array's actual
        ''' length, so the caller must keep the two consistent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public length As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public fileName As String
        
        ''' <summary>
        ''' The whole file goes in a single message as base64 text, so large files make the message
        ''' larger by about a third over the raw bytes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public zipFile() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the length, the name and a reference to the byte array as given.
        ''' </summary>
        Public Sub New(ByVal length As Integer, ByVal fileName As String, ByVal zipFile() As Byte)
            MyBase.New
            Me.length = length
            Me.fileName = fileName
            Me.zipFile = zipFile
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for UpdateAppointmentDetails. Unlike the survey requests, it has no nullable
    ''' members, so every Integer and Date field is always written.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateAppointmentDetails", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UpdateAppointmentDetailsRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public appointmentID As Integer
        
        ''' <summary>
        ''' A non-nullable Date that is always sent. If the parameterless constructor is used and
        ''' this field is never set, it goes out as the Date default of January 1 of year 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public appointmentDate As Date
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public appointmentDetails As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public emailAddress As String
        
        ''' <summary>
        ''' An optional attachment as base64 bytes. A Nothing array is left out of the message
        ''' because IsNullable is not set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public uploadedFile() As Byte
        
        ''' <summary>
        ''' The extension is sent as a separate String alongside the bytes. Nothing here checks that
        ''' the two agree.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6)>  _
        Public uploadedFileExt As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies the seven arguments into their fields. The byte array is kept by reference.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer, ByVal appointmentID As Integer, ByVal appointmentDate As Date, ByVal appointmentDetails As String, ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
            Me.appointmentID = appointmentID
            Me.appointmentDate = appointmentDate
            Me.appointmentDetails = appointmentDetails
            Me.emailAddress = emailAddress
            Me.uploadedFile = uploadedFile
            Me.uploadedFileExt = uploadedFileExt
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for MoveManMobileJobUpload, which sends one job data file for a company and a job
    ''' date.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileJobUpload", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileJobUploadRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer
        
        ''' <summary>
        ''' Here jobDate is a Date and is serialized as an XML date-time. In the download request
        ''' below, jobDate is a String instead.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public jobDate As Date
        
        ''' <summary>
        ''' The data file is sent whole as base64 text inside the wrapper element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public dataFile() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public fileExtension As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the four arguments in Order sequence.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer, ByVal jobDate As Date, ByVal dataFile() As Byte, ByVal fileExtension As String)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
            Me.jobDate = jobDate
            Me.dataFile = dataFile
            Me.fileExtension = fileExtension
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for MoveManMobileJobDownLoadData, which names a company, a password and a job date.
    ''' Which reply it gets depends on the operation contract, since no response class for it is
    ''' defined here.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileJobDownLoadData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileJobDownLoadDataRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer
        
        ''' <summary>
        ''' Sent as an ordinary String body member. Any protection for it depends on the binding and
        ''' transport used for the call.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' A String rather than a Date. Whatever text the caller supplies goes out unchanged, and
        ''' its format is not checked here.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public jobDate As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Stores the company ID, password and job date text exactly as passed.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer, ByVal password As String, ByVal jobDate As String)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
            Me.password = password
            Me.jobDate = jobDate
        End Sub
    End Class
End Namespace
