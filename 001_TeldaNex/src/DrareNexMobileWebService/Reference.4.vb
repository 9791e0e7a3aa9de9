' Defines paired request and response message shapes for a set of insert-or-update calls on a SOAP
' web service, so a WCF client can send each call as one wrapped XML body and read the reply the
' same way. Each request class holds the values for one record, plus returnID and returnMessage.
' Each response class carries a Boolean result followed by returnID and returnMessage. The classes
' hold no logic and share no state: the caller fills a request, the channel serializes its fields
' in their Order values, and a response object is filled from the reply.
Option Strict On
Option Explicit On

Imports System
Imports System.Diagnostics
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' Message contract for the presentation upsert call. IsWrapped:=true puts every body member
    ''' inside one element named by WrapperName in the tempuri.org namespace. Renaming the wrapper
    ''' or its namespace changes the XML the service must accept. DebuggerStepThrough makes the
    ''' debugger step over these plain assignments, and EditorBrowsable Advanced can hide the type
    ''' from member lists in the editor.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyPresentation", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyPresentationRequest
        
        ''' <summary>
        ''' Order sets where each element sits inside the wrapper, from 0 upward. Changing or
        ''' swapping an Order value reorders the XML, which a service that checks element sequence
        ''' can reject. As a non-nullable Integer this ID is always written, and a new instance
        ''' carries 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyPresentationID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public description As String
        
        ''' <summary>
        ''' Strings without IsNullable follow XmlSerializer's default: Nothing drops the element
        ''' entirely, while an empty string is still written as an empty element, so the two reach
        ''' the service differently.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public fullDescription As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public fileLink As String
        
        ''' <summary>
        ''' IsNullable:=true keeps the element present even when orderNo holds no value, written
        ''' with xsi:nil instead of being left out. This lets the service tell an explicit empty
        ''' order apart from a missing one; with HasValue True, a value such as 3 is written as
        ''' plain text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public orderNo As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' returnID and returnMessage travel in the request as well as in the response, at the last
        ''' two Order positions. A caller must still set or leave them at 0 and Nothing before
        ''' sending, since both are serialized either way.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' The parameterless constructor lets the serializer create an empty instance and then
        ''' assign fields one by one. After it runs, the Integers hold 0, the strings Nothing, and
        ''' orderNo no value.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the same sequence as the Order values, 0 to 6, so positional calls
        ''' line up with the wire order. Each argument is stored unchanged, with no validation or
        ''' trimming.
        ''' </summary>
        Public Sub New(ByVal surveyPresentationID As Integer, ByVal description As String, ByVal fullDescription As String, ByVal fileLink As String, ByVal orderNo As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyPresentationID = surveyPresentationID
            Me.description = description
            Me.fullDescription = fullDescription
            Me.fileLink = fileLink
            Me.orderNo = orderNo
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply contract for the presentation call; its wrapper name is the request's wrapper name
    ''' with Response appended, which is how the reply body is matched to this type.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyPresentationResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyPresentationResponse
        
        ''' <summary>
        ''' The Boolean outcome sits at Order 0, ahead of the echoed return values. On a fresh
        ''' instance it is False, so a reply that never sets it reads as False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyPresentationResult As Boolean
        
        ''' <summary>
        ''' This returnID comes back from the service and can differ from the value sent in the
        ''' request. Callers that need the stored record's identifier should read it from the
        ''' response, not the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' Used by the deserializer, which builds the instance empty before copying in the reply's
        ''' values.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Convenience constructor mirroring the three body members in Order sequence; it only
        ''' assigns fields.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyPresentationResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyPresentationResult = InsertOrUpdateSurveyPresentationResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the question upsert call; same wrapped layout and tempuri.org namespace as the
    ''' other requests, so body elements are children of one InsertOrUpdateSurveyQuestion element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyQuestion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyQuestionRequest
        
        ''' <summary>
        ''' Always serialized, because Integer cannot be empty; a value of 0 is sent as 0, not
        ''' omitted.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyQuestionID As Integer
        
        ''' <summary>
        ''' Nullable link field marked IsNullable, so with no value it still appears in the XML,
        ''' marked xsi:nil. Assigning Nothing to a Nullable(Of Integer) clears HasValue rather than
        ''' storing 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Sent independently of the free-text surveyStandardQuestion below; the two fields are not
        ''' kept in step by this class, so a caller can send an ID, a text, both or neither.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardQuestionID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public surveyStandardQuestion As String
        
        ''' <summary>
        ''' Plain string answer; as with other non-nullable strings, Nothing omits the element and
        ''' an empty string sends an empty one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public surveyQuestionAnswer As String
        
        ''' <summary>
        ''' Echo slot placed after the data fields at Order 5, with returnMessage at 6, matching the
        ''' response's last two members.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' Needed for deserialization and for callers that fill fields one at a time before
        ''' sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven arguments in Order sequence; the two Nullable parameters accept Nothing to mean no
        ''' value.
        ''' </summary>
        Public Sub New(ByVal surveyQuestionID As Integer, ByVal surveyID As System.Nullable(Of Integer), ByVal surveyStandardQuestionID As System.Nullable(Of Integer), ByVal surveyStandardQuestion As String, ByVal surveyQuestionAnswer As String, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyQuestionID = surveyQuestionID
            Me.surveyID = surveyID
            Me.surveyStandardQuestionID = surveyStandardQuestionID
            Me.surveyStandardQuestion = surveyStandardQuestion
            Me.surveyQuestionAnswer = surveyQuestionAnswer
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the question call, with the wrapper name formed from the request wrapper plus
    ''' Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyQuestionResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyQuestionResponse
        
        ''' <summary>
        ''' Outcome flag, first in the body; False on a newly built instance.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyQuestionResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyQuestionResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyQuestionResult = InsertOrUpdateSurveyQuestionResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the room upsert call, the largest contract here at thirteen body members,
    ''' including six binary fields.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoom", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomRequest
        
        ''' <summary>
        ''' Always-present Integer key for the room record, first in the wrapper at Order 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyRoomID As Integer
        
        ''' <summary>
        ''' Nullable parent reference written with xsi:nil when empty, so the element count stays
        ''' the same whether or not a parent is given.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public description As String
        
        ''' <summary>
        ''' Text notes, distinct from the byte-array roomNotes1 to roomNotes3 fields, which carry
        ''' binary payloads rather than text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public roomNotes As String
        
        ''' <summary>
        ''' DataType base64Binary sends the byte array as base64 text, which grows the payload by
        ''' about a third: 300 bytes become 400 characters. Without IsNullable, a Nothing array
        ''' leaves the element out altogether.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public roomImage1() As Byte
        
        ''' <summary>
        ''' Binary fields alternate between the image and notes names at Orders 4 to 9, in pairs 1,
        ''' 2 and 3. Keeping that interleaving matters, because the wire sequence follows Order, not
        ''' the declaration order.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public roomNotes1() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public roomImage2() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public roomNotes2() As Byte
        
        ''' <summary>
        ''' Third image slot at Order 8; each binary slot is independent, so any subset can be
        ''' Nothing and only the filled ones are written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public roomImage3() As Byte
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public roomNotes3() As Byte
        
        ''' <summary>
        ''' Nullable, like the other IDs, and marked IsNullable so it is always present, at Order 10
        ''' after all six binary fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public oldID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Return values follow the binary data at Orders 11 and 12, keeping the same trailing pair
        ''' every request here uses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=11)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=12)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' Empty construction for the serializer; all six byte arrays start as Nothing and are
        ''' omitted unless assigned.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns each array reference directly, so the object shares the caller's arrays. Bytes
        ''' changed in them after construction but before sending go out with the message.
        ''' </summary>
        Public Sub New(ByVal surveyRoomID As Integer, ByVal surveyID As System.Nullable(Of Integer), ByVal description As String, ByVal roomNotes As String, ByVal roomImage1() As Byte, ByVal roomNotes1() As Byte, ByVal roomImage2() As Byte, ByVal roomNotes2() As Byte, ByVal roomImage3() As Byte, ByVal roomNotes3() As Byte, ByVal oldID As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyRoomID = surveyRoomID
            Me.surveyID = surveyID
            Me.description = description
            Me.roomNotes = roomNotes
            Me.roomImage1 = roomImage1
            Me.roomNotes1 = roomNotes1
            Me.roomImage2 = roomImage2
            Me.roomNotes2 = roomNotes2
            Me.roomImage3 = roomImage3
            Me.roomNotes3 = roomNotes3
            Me.oldID = oldID
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the room call; it returns only the flag, ID and message, none of the image data.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomResponse
        
        ''' <summary>
        ''' Room call outcome; False until set by deserialization or by the constructor below.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyRoomResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyRoomResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyRoomResult = InsertOrUpdateSurveyRoomResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for linking a standard item to a room type; it carries only the row's own ID and two
    ''' nullable references.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomStandardItem", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomStandardItemRequest
        
        ''' <summary>
        ''' The row's own key, non-nullable and always written, even when 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyRoomStandardItemID As Integer
        
        ''' <summary>
        ''' Both references are nullable with IsNullable, so each can be sent as xsi:nil
        ''' independently of the other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyRoomTypeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardItemID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' Parameterless constructor for the serializer; both nullable references start with no
        ''' value.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Five parameters in Order sequence, 0 to 4; nothing is checked, so a request with both
        ''' references empty is built as given.
        ''' </summary>
        Public Sub New(ByVal surveyRoomStandardItemID As Integer, ByVal surveyRoomTypeID As System.Nullable(Of Integer), ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyRoomStandardItemID = surveyRoomStandardItemID
            Me.surveyRoomTypeID = surveyRoomTypeID
            Me.surveyStandardItemID = surveyStandardItemID
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the room-type standard item call, with the usual three members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomStandardItemResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomStandardItemResponse
        
        ''' <summary>
        ''' Result flag at Order 0; a newly built instance reads False until the reply is copied in.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyRoomStandardItemResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyRoomStandardItemResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyRoomStandardItemResult = InsertOrUpdateSurveyRoomStandardItemResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the room type upsert call, holding a description and a tri-state discontinued
    ''' flag.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomType", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomTypeRequest
        
        ''' <summary>
        ''' Non-nullable key at Order 0, sent even when 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyRoomTypeID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public description As String
        
        ''' <summary>
        ''' Nullable(Of Boolean) gives three states: True, False, or no value. With IsNullable:=true
        ''' the no-value case is sent as xsi:nil, separate from an explicit False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public discontinued As System.Nullable(Of Boolean)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Accepts Nothing for discontinued to send the nil state; the other arguments are stored
        ''' as passed.
        ''' </summary>
        Public Sub New(ByVal surveyRoomTypeID As Integer, ByVal description As String, ByVal discontinued As System.Nullable(Of Boolean), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyRoomTypeID = surveyRoomTypeID
            Me.description = description
            Me.discontinued = discontinued
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the room type call, wrapped under the request wrapper name plus Response.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomTypeResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomTypeResponse
        
        ''' <summary>
        ''' Room type outcome, the first element of the reply body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyRoomTypeResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyRoomTypeResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyRoomTypeResult = InsertOrUpdateSurveyRoomTypeResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for linking a client property to a room type; same layout as the other link
    ''' requests, with the row key first and two nullable references.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomTypeProperty", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomTypePropertyRequest
        
        ''' <summary>
        ''' Row key for the link record, always serialized.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyRoomTypePropertyID As Integer
        
        ''' <summary>
        ''' Nullable reference written as xsi:nil when empty, at Order 1 before the room type
        ''' reference.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public clientPropertyID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Second reference at Order 2; swapping its Order with clientPropertyID would reverse the
        ''' two elements on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyRoomTypeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Arguments map one to one onto the five body members in Order sequence, with no checks.
        ''' </summary>
        Public Sub New(ByVal surveyRoomTypePropertyID As Integer, ByVal clientPropertyID As System.Nullable(Of Integer), ByVal surveyRoomTypeID As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyRoomTypePropertyID = surveyRoomTypePropertyID
            Me.clientPropertyID = clientPropertyID
            Me.surveyRoomTypeID = surveyRoomTypeID
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the client property link call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyRoomTypePropertyResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyRoomTypePropertyResponse
        
        ''' <summary>
        ''' Outcome flag first, followed by the echoed ID and message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyRoomTypePropertyResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyRoomTypePropertyResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyRoomTypePropertyResult = InsertOrUpdateSurveyRoomTypePropertyResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the material upsert of a standard item, combining three nullable references with
    ''' a nullable decimal quantity.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardItemMaterial", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardItemMaterialRequest
        
        ''' <summary>
        ''' This record's own key uses the material name, surveyMaterialID, while the wrapper names
        ''' the standard item material call. It is non-nullable and always sent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyMaterialID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardItemID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Pack type reference placed between the standard item and material references, at Order
        ''' 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyPackTypeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public materialID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Decimal, so fractional quantities such as 2.5 pass through unrounded. With no value it
        ''' is sent as xsi:nil rather than 0, so it stays distinct from an explicit zero.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public numberOf As System.Nullable(Of Decimal)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Seven arguments in Order sequence; numberOf takes a Nullable(Of Decimal), so a plain
        ''' Decimal argument widens to a value with HasValue True.
        ''' </summary>
        Public Sub New(ByVal surveyMaterialID As Integer, ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal surveyPackTypeID As System.Nullable(Of Integer), ByVal materialID As System.Nullable(Of Integer), ByVal numberOf As System.Nullable(Of Decimal), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyMaterialID = surveyMaterialID
            Me.surveyStandardItemID = surveyStandardItemID
            Me.surveyPackTypeID = surveyPackTypeID
            Me.materialID = materialID
            Me.numberOf = numberOf
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the standard item material call.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardItemMaterialResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardItemMaterialResponse
        
        ''' <summary>
        ''' Outcome flag at Order 0, False by default.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyStandardItemMaterialResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyStandardItemMaterialResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyStandardItemMaterialResult = InsertOrUpdateSurveyStandardItemMaterialResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the translation upsert of a standard item, pairing a language reference and an
    ''' item reference with the translated text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardItemTranslation", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardItemTranslationRequest
        
        ''' <summary>
        ''' Key of the translation row, non-nullable and always written.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyStandardItemTranslationID As Integer
        
        ''' <summary>
        ''' Language reference, nullable and sent as xsi:nil when empty; it comes before the item
        ''' reference on the wire.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyLanguageID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardItemID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Translated text as a plain string; Nothing omits the element and an empty string sends
        ''' an empty one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public surveyStandardItemTranslation As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six arguments in Order sequence, 0 to 5; values are stored as given.
        ''' </summary>
        Public Sub New(ByVal surveyStandardItemTranslationID As Integer, ByVal surveyLanguageID As System.Nullable(Of Integer), ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal surveyStandardItemTranslation As String, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyStandardItemTranslationID = surveyStandardItemTranslationID
            Me.surveyLanguageID = surveyLanguageID
            Me.surveyStandardItemID = surveyStandardItemID
            Me.surveyStandardItemTranslation = surveyStandardItemTranslation
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply for the translation call, with the usual flag, ID and message.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardItemTranslationResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardItemTranslationResponse
        
        ''' <summary>
        ''' Translation outcome, the first body element of the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyStandardItemTranslationResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyStandardItemTranslationResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyStandardItemTranslationResult = InsertOrUpdateSurveyStandardItemTranslationResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request for the standard question upsert call; its body holds the question's key, an
    ''' optional set reference, the question text and an optional type reference, then the two
    ''' return members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardQuestion", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardQuestionRequest
        
        ''' <summary>
        ''' Key of the standard question, always serialized, even when 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyStandardQuestionID As Integer
        
        ''' <summary>
        ''' Set reference, nullable with IsNullable, so an empty value is sent as xsi:nil at Order
        ''' 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardQuestionSetID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public surveyStandardQuestion As String
        
        ''' <summary>
        ''' Type reference placed after the question text at Order 3, so the two nullable references
        ''' are not adjacent in the XML.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardQuestionTypeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Six arguments in Order sequence, ending with returnID and returnMessage; each is stored
        ''' without change, and the Nullable parameters take Nothing to mean no value.
        ''' </summary>
        Public Sub New(ByVal surveyStandardQuestionID As Integer, ByVal surveyStandardQuestionSetID As System.Nullable(Of Integer), ByVal surveyStandardQuestion As String, ByVal surveyStandardQuestionTypeID As System.Nullable(Of Integer), ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyStandardQuestionID = surveyStandardQuestionID
            Me.surveyStandardQuestionSetID = surveyStandardQuestionSetID
            Me.surveyStandardQuestion = surveyStandardQuestion
            Me.surveyStandardQuestionTypeID = surveyStandardQuestionTypeID
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
End Namespace
