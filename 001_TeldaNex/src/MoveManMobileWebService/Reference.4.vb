' Defines the wrapped SOAP message contracts that a Windows Communication Foundation client uses
' for four insert-or-update calls to a mobile web service: standard survey items, condition
' translations, survey items and survey preferences. Each call has a Request class, whose public
' fields become the body elements of the outgoing wrapper, and a Response class, which receives a
' Boolean result plus returnID and returnMessage. The Order values fix where each element sits
' inside its wrapper and must match the service's schema. Both request and response carry returnID
' and returnMessage, so a caller sets them on the way out and reads the service's values from the
' response. Option Strict forces explicit conversions when these typed fields are filled.
Option Strict On
Option Explicit On


Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' Request message for the standard-item call. IsWrapped makes every body member a child of one
    ''' element named by WrapperName in the tempuri namespace. The wire therefore depends on
    ''' WrapperName, WrapperNamespace and the member Order values, not on the class name.
    ''' EditorBrowsable Advanced hides the type from default IntelliSense lists, and
    ''' DebuggerStepThrough makes the debugger step over its constructors.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardItems", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardItemsRequest
        
        ''' <summary>
        ''' A plain Integer is always written to the message. An instance built with the
        ''' parameterless constructor sends 0 unless the caller assigns a value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyStandardItemID As Integer
        
        ''' <summary>
        ''' No IsNullable setting here, so a Nothing description is left out of the XML entirely,
        ''' while an empty string is written as an empty element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public description As String
        
        ''' <summary>
        ''' IsNullable on a Nullable field makes an unset value go out as an element marked
        ''' xsi:nil="true" rather than being dropped. The service therefore always receives this
        ''' element in position 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public volumeFT As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The class never converts between volumeFT and volumeM. Setting only volumeFT = 35.3
        ''' leaves volumeM as Nothing, and it is sent as nil, so the caller fills each unit it wants
        ''' stored.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public volumeM As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Decimal keeps the exact digits the caller assigns. For example, 1250.50 is serialized as
        ''' 1250.50, with none of the binary rounding a Double could introduce.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public insuranceValue As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' The weights follow the same rule as the volumes: weightKG and weightLBS are sent
        ''' independently, and either can be nil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public weightKG As System.Nullable(Of Decimal)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public weightLBS As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Dimensions are whole Integers. Under Option Strict, a Double measurement needs an
        ''' explicit CInt, which rounds half to even, so CInt(12.5) gives 12 and CInt(13.5) gives
        ''' 14.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=7),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemHeightCM As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Each centimetre/inch pair is filled separately by the caller. Nothing here keeps the two
        ''' consistent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemHeightINS As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemWidthCM As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemWidthINS As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemDepthCM As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemDepthINS As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Leaving this unset sends nil, which differs from sending 0. The service sees an absent
        ''' default instead of an id of zero.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public defaultSurveyPackTypeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=14),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public defaultConditionID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A non-nullable Boolean is always present in the message and is False on an instance
        ''' built with the parameterless constructor.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=15)>  _
        Public discontinued As Boolean
        
        ''' <summary>
        ''' returnID and returnMessage sit at the end of the request (Order 16 and 17). The response
        ''' declares them again, so they travel in both directions.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=16)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=17)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' The parameterless constructor lets the caller, or the WCF stack, create an empty message
        ''' and set fields one by one. Nullable fields and strings start as Nothing, Integers as 0
        ''' and Booleans as False.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Parameters follow the Order sequence 0 to 17 and are positional. Many neighbours share a
        ''' type, such as volumeFT and volumeM, so swapping two arguments still compiles but sends
        ''' the values in the wrong elements. Named arguments guard against this.
        ''' </summary>
        Public Sub New(ByVal surveyStandardItemID As Integer, ByVal description As String, ByVal volumeFT As System.Nullable(Of Decimal), ByVal volumeM As System.Nullable(Of Decimal), ByVal insuranceValue As System.Nullable(Of Decimal), ByVal weightKG As System.Nullable(Of Decimal), ByVal weightLBS As System.Nullable(Of Decimal), ByVal itemHeightCM As System.Nullable(Of Integer), ByVal itemHeightINS As System.Nullable(Of Integer), ByVal itemWidthCM As System.Nullable(Of Integer), ByVal itemWidthINS As System.Nullable(Of Integer), ByVal itemDepthCM As System.Nullable(Of Integer), ByVal itemDepthINS As System.Nullable(Of Integer), ByVal defaultSurveyPackTypeID As System.Nullable(Of Integer), ByVal defaultConditionID As System.Nullable(Of Integer), ByVal discontinued As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            ' Me. is required because each parameter has the same name as its field. A bare
            ' surveyStandardItemID inside this constructor refers to the parameter.
            Me.surveyStandardItemID = surveyStandardItemID
            Me.description = description
            Me.volumeFT = volumeFT
            Me.volumeM = volumeM
            Me.insuranceValue = insuranceValue
            Me.weightKG = weightKG
            Me.weightLBS = weightLBS
            Me.itemHeightCM = itemHeightCM
            Me.itemHeightINS = itemHeightINS
            Me.itemWidthCM = itemWidthCM
            Me.itemWidthINS = itemWidthINS
            Me.itemDepthCM = itemDepthCM
            Me.itemDepthINS = itemDepthINS
            Me.defaultSurveyPackTypeID = defaultSurveyPackTypeID
            Me.defaultConditionID = defaultConditionID
            Me.discontinued = discontinued
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the standard-item call. Its member Order restarts at 0, independent of
    ''' the request's numbering.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyStandardItemsResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyStandardItemsResponse
        
        ''' <summary>
        ''' The Boolean outcome of the call is read from an element named after the operation plus
        ''' Result. What True or False signifies is decided by the service, not by this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyStandardItemsResult As Boolean
        
        ''' <summary>
        ''' This holds the returnID the service sends back, which can differ from the value the
        ''' caller put in the request.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The full constructor assigns the three response fields in Order sequence. It is mainly
        ''' useful when building a response by hand, for example in a test.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyStandardItemsResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyStandardItemsResult = InsertOrUpdateSurveyStandardItemsResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for saving one condition translation. It has the same wrapped layout as the
    ''' other requests, with its own WrapperName.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyConditionTranslation", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyConditionTranslationRequest
        
        ''' <summary>
        ''' A non-nullable id that is always sent. The two ids below are nullable and go out as nil
        ''' when unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyConditionTranslationID As Integer
        
        ''' <summary>
        ''' The language and condition references are nullable. A translation can therefore be sent
        ''' with either reference missing, written as nil.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyLanguageID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemConditionID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' A plain String: Nothing omits the element, while "" sends an empty element, so the two
        ''' reach the service differently.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public conditionTranslation As String
        
        ''' <summary>
        ''' Sent outward at Order 4 and 5. The service's own values come back in
        ''' InsertOrUpdateSurveyConditionTranslationResponse.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The six parameters match Order 0 to 5. The two nullable Integer arguments sit next to
        ''' each other, so their order matters.
        ''' </summary>
        Public Sub New(ByVal surveyConditionTranslationID As Integer, ByVal surveyLanguageID As System.Nullable(Of Integer), ByVal itemConditionID As System.Nullable(Of Integer), ByVal conditionTranslation As String, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyConditionTranslationID = surveyConditionTranslationID
            Me.surveyLanguageID = surveyLanguageID
            Me.itemConditionID = itemConditionID
            Me.conditionTranslation = conditionTranslation
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the translation call, with the same Result/returnID/returnMessage
    ''' layout as the other responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyConditionTranslationResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyConditionTranslationResponse
        
        ''' <summary>
        ''' Element name and meaning follow the same pattern as the other Result fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyConditionTranslationResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyConditionTranslationResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyConditionTranslationResult = InsertOrUpdateSurveyConditionTranslationResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for one survey item, the largest payload here: it carries references,
    ''' measurements, free text, two binary blobs and flags in 29 ordered body members.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyItem", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyItemRequest
        
        ''' <summary>
        ''' The item's own id is a plain Integer that is always sent. The references that follow are
        ''' nullable.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyItemID As Integer
        
        ''' <summary>
        ''' Here surveyStandardItemID is nullable, unlike the plain Integer of the same name in the
        ''' standard-item request. Each wrapper defines its elements independently, so the shared
        ''' name does not clash.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyStandardItemID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The survey, room, mode and pack-type references are each sent as nil when unset. Nothing
        ''' in this class checks that they belong together.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyRoomID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyModeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyPackTypeID As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6)>  _
        Public description As String
        
        ''' <summary>
        ''' volumeFt is carried as a String while volumeM is Decimal. This class does no numeric
        ''' formatting for it, so the caller supplies the exact text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=7)>  _
        Public volumeFt As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=8),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public volumeM As System.Nullable(Of Decimal)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=9),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public insuranceValue As System.Nullable(Of Decimal)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=10),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public weightKG As System.Nullable(Of Decimal)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=11),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public weightLBS As System.Nullable(Of Decimal)
        
        ''' <summary>
        ''' Decimal allows fractional quantities: 2.5 is transmitted as 2.5, not truncated to 2.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=12),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public numberOf As System.Nullable(Of Decimal)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=13),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public conditionID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Free-text notes. A Nothing value omits the element and "" sends an empty one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=14)>  _
        Public conditionNotes As String
        
        ''' <summary>
        ''' These six dimension fields have the same whole-number Integer rule as in the
        ''' standard-item request, at Order 15 to 20.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=15),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemHeightCM As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=16),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemHeightINS As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=17),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemWidthCM As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=18),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemWidthINS As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=19),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemDepthCM As System.Nullable(Of Integer)
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=20),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public itemDepthINS As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer send these bytes as Base64 text. Every 3
        ''' bytes become 4 characters, so 3 bytes send 4 characters and 4 bytes send 8 with padding.
        ''' Text notes must be turned into bytes with an encoding by the caller. A Nothing array
        ''' omits the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=21),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public itemNotes() As Byte
        
        ''' <summary>
        ''' The image bytes are Base64-encoded in the same way, which grows the payload by a third.
        ''' A 300,000-byte image travels as 400,000 characters inside the message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=22),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public itemImage() As Byte
        
        ''' <summary>
        ''' A nullable Boolean gives three states on the wire: True, False, or nil when the caller
        ''' leaves it unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=23),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public notGoing As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' itemNumber, containerNo and serialNumber are free-form Strings, sent exactly as given
        ''' and omitted when Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=24)>  _
        Public itemNumber As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=25)>  _
        Public containerNo As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=26)>  _
        Public serialNumber As String
        
        ''' <summary>
        ''' returnID and returnMessage again close the request, here at Order 27 and 28.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=27)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=28)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The 29 parameters follow Order 0 to 28. Runs of same-typed parameters, such as the six
        ''' Integer dimensions, compile in any order, so named arguments are the reliable way to
        ''' call this constructor.
        ''' </summary>
        Public Sub New(ByVal surveyItemID As Integer, ByVal surveyStandardItemID As System.Nullable(Of Integer), ByVal surveyID As System.Nullable(Of Integer), ByVal surveyRoomID As System.Nullable(Of Integer), ByVal surveyModeID As System.Nullable(Of Integer), ByVal surveyPackTypeID As System.Nullable(Of Integer), ByVal description As String, ByVal volumeFt As String, ByVal volumeM As System.Nullable(Of Decimal), ByVal insuranceValue As System.Nullable(Of Decimal), ByVal weightKG As System.Nullable(Of Decimal), ByVal weightLBS As System.Nullable(Of Decimal), ByVal numberOf As System.Nullable(Of Decimal), ByVal conditionID As System.Nullable(Of Integer), ByVal conditionNotes As String, ByVal itemHeightCM As System.Nullable(Of Integer), ByVal itemHeightINS As System.Nullable(Of Integer), ByVal itemWidthCM As System.Nullable(Of Integer), ByVal itemWidthINS As System.Nullable(Of Integer), ByVal itemDepthCM As System.Nullable(Of Integer), ByVal itemDepthINS As System.Nullable(Of Integer), ByVal itemNotes() As Byte, ByVal itemImage() As Byte, ByVal notGoing As System.Nullable(Of Boolean), ByVal itemNumber As String, ByVal containerNo As String, ByVal serialNumber As String, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyItemID = surveyItemID
            Me.surveyStandardItemID = surveyStandardItemID
            Me.surveyID = surveyID
            Me.surveyRoomID = surveyRoomID
            Me.surveyModeID = surveyModeID
            Me.surveyPackTypeID = surveyPackTypeID
            Me.description = description
            Me.volumeFt = volumeFt
            Me.volumeM = volumeM
            Me.insuranceValue = insuranceValue
            Me.weightKG = weightKG
            Me.weightLBS = weightLBS
            Me.numberOf = numberOf
            Me.conditionID = conditionID
            Me.conditionNotes = conditionNotes
            Me.itemHeightCM = itemHeightCM
            Me.itemHeightINS = itemHeightINS
            Me.itemWidthCM = itemWidthCM
            Me.itemWidthINS = itemWidthINS
            Me.itemDepthCM = itemDepthCM
            Me.itemDepthINS = itemDepthINS
            ' Arrays are reference types, so the request keeps the caller's own byte arrays.
            ' Changing an array after construction but before the call changes what is serialized.
            Me.itemNotes = itemNotes
            Me.itemImage = itemImage
            Me.notGoing = notGoing
            Me.itemNumber = itemNumber
            Me.containerNo = containerNo
            Me.serialNumber = serialNumber
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the survey-item call. The service's returnID and returnMessage arrive
    ''' here alongside the Boolean result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyItemResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyItemResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyItemResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertOrUpdateSurveyItemResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyItemResult = InsertOrUpdateSurveyItemResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Request message for survey preferences. Apart from the ids and returnID, every member is a
    ''' String, so labels, dates and signatures all pass through without type conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyPreferences", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyPreferencesRequest
        
        ''' <summary>
        ''' The preferences id is always sent as an Integer. The language id that follows is
        ''' nullable and goes out as nil when unset.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public surveyPreferencesID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public surveyLanguageID As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Title members run from Order 2 to 11 and Extra members from 12 to 21. reportNNTitle has
        ''' Order NN+1 and reportNNExtra has Order NN+11, so report05Title is at 6 and report05Extra
        ''' at 16.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public report01Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public report02Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4)>  _
        Public report03Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=5)>  _
        Public report04Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=6)>  _
        Public report05Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=7)>  _
        Public report06Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=8)>  _
        Public report07Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=9)>  _
        Public report08Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=10)>  _
        Public report09Title As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=11)>  _
        Public report10Title As String
        
        ''' <summary>
        ''' The ten Extra strings are parallel to the ten Title strings. Nothing here enforces that
        ''' a Title and its Extra are filled together.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=12)>  _
        Public report01Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=13)>  _
        Public report02Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=14)>  _
        Public report03Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=15)>  _
        Public report04Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=16)>  _
        Public report05Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=17)>  _
        Public report06Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=18)>  _
        Public report07Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=19)>  _
        Public report08Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=20)>  _
        Public report09Extra As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=21)>  _
        Public report10Extra As String
        
        ''' <summary>
        ''' The two declaration texts are plain Strings, omitted from the message when left as
        ''' Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=22)>  _
        Public clientDeclaration As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=23)>  _
        Public surveyorDeclaration As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=24)>  _
        Public addressFrom As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=25)>  _
        Public addressTo As String
        
        ''' <summary>
        ''' surveyDate is a String, so no date formatting or culture conversion happens here. The
        ''' service receives exactly the characters the caller supplies.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=26)>  _
        Public surveyDate As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=27)>  _
        Public surveyor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=28)>  _
        Public preparedFor As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=29)>  _
        Public building As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=30)>  _
        Public access As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=31)>  _
        Public parking As String
        
        ''' <summary>
        ''' item, numberOf, volume, weight, value and condition are Strings in this message.
        ''' numberOf here is text, while the survey-item request sends a Decimal element of the same
        ''' name in its own wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=32)>  _
        Public item As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=33)>  _
        Public numberOf As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=34)>  _
        Public volume As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=35)>  _
        Public weight As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=36)>  _
        Public value As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=37)>  _
        Public condition As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=38)>  _
        Public mode As String
        
        ''' <summary>
        ''' The remaining label strings up to surveyorSignature keep their Order positions 39 to 44
        ''' and must not be reordered.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=39)>  _
        Public service As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=40)>  _
        Public surveyTotal As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=41)>  _
        Public surveyNotes As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=42)>  _
        Public endOfSurvey As String
        
        ''' <summary>
        ''' The signatures are plain Strings, not base64Binary byte arrays. This class therefore
        ''' applies no binary encoding, and the caller supplies the text form.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=43)>  _
        Public clientSignature As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=44)>  _
        Public surveyorSignature As String
        
        ''' <summary>
        ''' returnID and returnMessage are at Order 45 and 46, the end of this wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=45)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=46)>  _
        Public returnMessage As String
        
        ''' <summary>
        ''' The parameterless constructor is the practical way to build this message: the caller
        ''' sets only the fields it needs, and unset Strings are omitted from the XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' The 47 positional parameters include 45 consecutive Strings. Any two can be swapped
        ''' without a compile error, sending text to the wrong element, so named arguments are the
        ''' safe way to call it.
        ''' </summary>
        Public Sub New(ByVal surveyPreferencesID As Integer, ByVal surveyLanguageID As System.Nullable(Of Integer), ByVal report01Title As String, ByVal report02Title As String, ByVal report03Title As String, ByVal report04Title As String, ByVal report05Title As String, ByVal report06Title As String, ByVal report07Title As String, ByVal report08Title As String, ByVal report09Title As String, ByVal report10Title As String, ByVal report01Extra As String, ByVal report02Extra As String, ByVal report03Extra As String, ByVal report04Extra As String, ByVal report05Extra As String, ByVal report06Extra As String, ByVal report07Extra As String, ByVal report08Extra As String, ByVal report09Extra As String, ByVal report10Extra As String, ByVal clientDeclaration As String, ByVal surveyorDeclaration As String, ByVal addressFrom As String, ByVal addressTo As String, ByVal surveyDate As String, ByVal surveyor As String, ByVal preparedFor As String, ByVal building As String, ByVal access As String, ByVal parking As String, ByVal item As String, ByVal numberOf As String, ByVal volume As String, ByVal weight As String, ByVal value As String, ByVal condition As String, ByVal mode As String, ByVal service As String, ByVal surveyTotal As String, ByVal surveyNotes As String, ByVal endOfSurvey As String, ByVal clientSignature As String, ByVal surveyorSignature As String, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.surveyPreferencesID = surveyPreferencesID
            Me.surveyLanguageID = surveyLanguageID
            Me.report01Title = report01Title
            Me.report02Title = report02Title
            Me.report03Title = report03Title
            Me.report04Title = report04Title
            Me.report05Title = report05Title
            Me.report06Title = report06Title
            Me.report07Title = report07Title
            Me.report08Title = report08Title
            Me.report09Title = report09Title
            Me.report10Title = report10Title
            Me.report01Extra = report01Extra
            Me.report02Extra = report02Extra
            Me.report03Extra = report03Extra
            Me.report04Extra = report04Extra
            Me.report05Extra = report05Extra
            Me.report06Extra = report06Extra
            Me.report07Extra = report07Extra
            Me.report08Extra = report08Extra
            Me.report09Extra = report09Extra
            Me.report10Extra = report10Extra
            Me.clientDeclaration = clientDeclaration
            Me.surveyorDeclaration = surveyorDeclaration
            Me.addressFrom = addressFrom
            Me.addressTo = addressTo
            Me.surveyDate = surveyDate
            Me.surveyor = surveyor
            Me.preparedFor = preparedFor
            Me.building = building
            Me.access = access
            Me.parking = parking
            Me.item = item
            Me.numberOf = numberOf
            Me.volume = volume
            Me.weight = weight
            Me.value = value
            Me.condition = condition
            Me.mode = mode
            Me.service = service
            Me.surveyTotal = surveyTotal
            Me.surveyNotes = surveyNotes
            Me.endOfSurvey = endOfSurvey
            Me.clientSignature = clientSignature
            Me.surveyorSignature = surveyorSignature
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
    ''' <summary>
    ''' Response wrapper for the preferences call, with the same three-member layout as the other
    ''' responses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertOrUpdateSurveyPreferencesResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertOrUpdateSurveyPreferencesResponse
        
        ''' <summary>
        ''' The Boolean result, whose meaning the service defines, is the first element of the
        ''' response wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public InsertOrUpdateSurveyPreferencesResult As Boolean
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public returnID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public returnMessage As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Assigns the result, returnID and returnMessage in Order sequence. Me. separates each
        ''' field from the parameter that shadows it.
        ''' </summary>
        Public Sub New(ByVal InsertOrUpdateSurveyPreferencesResult As Boolean, ByVal returnID As Integer, ByVal returnMessage As String)
            MyBase.New
            Me.InsertOrUpdateSurveyPreferencesResult = InsertOrUpdateSurveyPreferencesResult
            Me.returnID = returnID
            Me.returnMessage = returnMessage
        End Sub
    End Class
    
End Namespace
