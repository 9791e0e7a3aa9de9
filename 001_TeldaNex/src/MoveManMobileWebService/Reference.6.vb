Option Strict On
Option Explicit On

Imports System
Imports System.ServiceModel

Namespace MoveManMobileWebService
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertMoveManMobileJobDamage", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertMoveManMobileJobDamageRequest
        
        ''' <summary>
        ''' The Order values 0 to 4 fix the sequence of child elements in the wrapper, so reordering
        ''' or renumbering them changes the message layout the service expects.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public jobDateID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public type As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3)>  _
        Public damagedItemDescription As String
        
        ''' <summary>
        ''' The image bytes are written as base64Binary text, so every 3 bytes become 4 characters;
        ''' for example, a 300-byte image grows to 400 characters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public damagedImageData() As Byte
        
        ''' <summary>
        ''' The parameterless constructor lets the serializer create an empty instance and then fill
        ''' its fields from an incoming message.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Each parameter shares its field's name, so Me. is needed to assign the field rather than
        ''' the parameter itself.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer, ByVal jobDateID As Integer, ByVal type As Integer, ByVal damagedItemDescription As String, ByVal damagedImageData() As Byte)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
            Me.jobDateID = jobDateID
            Me.type = type
            Me.damagedItemDescription = damagedItemDescription
            Me.damagedImageData = damagedImageData
        End Sub
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadExcelFile", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UploadExcelFileRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public moverID As Integer
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public jobRefID As String
        
        ''' <summary>
        ''' fileBytes is also sent as base64Binary text and comes last in the wrapper because its
        ''' Order is 3.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public fileBytes() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal moverID As Integer, ByVal password As String, ByVal jobRefID As String, ByVal fileBytes() As Byte)
            MyBase.New
            Me.moverID = moverID
            Me.password = password
            Me.jobRefID = jobRefID
            Me.fileBytes = fileBytes
        End Sub
    End Class
End Namespace
