' Defines the request and response messages for a mobile logon call. The request carries an email,
' a password, a user flag and an optional date, and the response carries a string result along
' with the same flag and optional date. Each class maps to one wrapped SOAP body element, and its
' child elements appear in the sequence set by the Order values on the fields. A caller fills a
' request, sends it, and then reads the response's public fields.
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.ServiceModel

Namespace MoveManMobileWebService
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileLogon", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileLogonRequest
        
        ''' <summary>
        ''' Order values 0 to 3 fix the sequence of child elements inside the wrapper, so
        ''' renumbering them changes the wire format the service must accept.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public email As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public password As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2)>  _
        Public isMoveManUser As Boolean
        
        ''' <summary>
        ''' Nothing means no date is given. When the XmlSerializer is used, IsNullable makes it
        ''' write an element marked nil instead of leaving the element out.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public freeUntilDate As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Lets a serializer build an empty instance and then set the public fields one at a time.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal email As String, ByVal password As String, ByVal isMoveManUser As Boolean, ByVal freeUntilDate As System.Nullable(Of Date))
            MyBase.New
            Me.email = email
            Me.password = password
            Me.isMoveManUser = isMoveManUser
            Me.freeUntilDate = freeUntilDate
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileLogonResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileLogonResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=0)>  _
        Public MoveManMobileLogonResult As String
        
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=1)>  _
        Public isMoveManUser As Boolean
        
        ''' <summary>
        ''' As in the request, a missing date arrives as Nothing, so readers must check HasValue
        ''' before using the value.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute(Namespace:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public freeUntilDate As System.Nullable(Of Date)
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileLogonResult As String, ByVal isMoveManUser As Boolean, ByVal freeUntilDate As System.Nullable(Of Date))
            MyBase.New
            Me.MoveManMobileLogonResult = MoveManMobileLogonResult
            Me.isMoveManUser = isMoveManUser
            Me.freeUntilDate = freeUntilDate
        End Sub
    End Class
End Namespace
