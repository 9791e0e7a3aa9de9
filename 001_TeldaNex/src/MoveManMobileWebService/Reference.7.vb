Option Strict On
Option Explicit On

Namespace MoveManMobileWebService
    ''' <summary>
    ''' Reply of the NewUpload operation. With IsWrapped set, the body is one NewUploadResponse
    ''' element that holds the members in their Order, so the class name NewUpload1 never goes on
    ''' the wire and may differ from the wrapper name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="NewUploadResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class NewUpload1
        
        ''' <summary>
        ''' The string reply, read from the first child of the wrapper in the same XML namespace. If
        ''' the reply lacks that element, the field stays Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public NewUploadResult As String
        
        ''' <summary>
        ''' The serializer creates the message through this parameterless constructor and then sets
        ''' the public field from the XML.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Builds the message with its one body member set to the given string, Nothing included.
        ''' No check is made on the value.
        ''' </summary>
        Public Sub New(ByVal NewUploadResult As String)
            MyBase.New
            Me.NewUploadResult = NewUploadResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the mover upload operation. Its body is the MoveManMobileMoverUploadResponse
    ''' element with a single string child.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileMoverUploadResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileMoverUploadResponse
        
        ''' <summary>
        ''' Holds whatever text the service returns. No meaning is given to particular values on
        ''' this side.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public MoveManMobileMoverUploadResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the single body member as passed.
        ''' </summary>
        Public Sub New(ByVal MoveManMobileMoverUploadResult As String)
            MyBase.New
            Me.MoveManMobileMoverUploadResult = MoveManMobileMoverUploadResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the preference upload operation. The wrapper name must match the element the
    ''' service sends, or the reply is not read into this class.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobilePreferenceUploadResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobilePreferenceUploadResponse
        
        ''' <summary>
        ''' String result read from the first element inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public MoveManMobilePreferenceUploadResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the single body member as passed.
        ''' </summary>
        Public Sub New(ByVal MoveManMobilePreferenceUploadResult As String)
            MyBase.New
            Me.MoveManMobilePreferenceUploadResult = MoveManMobilePreferenceUploadResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the preference download operation. The wrapper name keeps the spelling Downlaod,
    ''' because it must equal the element name the service uses. Renaming it here alone would break
    ''' the match.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobilePreferenceDownlaodResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobilePreferenceDownlaodResponse
        
        ''' <summary>
        ''' With DataType base64Binary, the serializer reads the element's text as base64 and turns
        ''' it into these bytes. A missing element leaves the array Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public MoveManMobilePreferenceDownlaodResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Keeps the given array itself as the body member.
        ''' </summary>
        Public Sub New(ByVal MoveManMobilePreferenceDownlaodResult() As Byte)
            MyBase.New
            Me.MoveManMobilePreferenceDownlaodResult = MoveManMobilePreferenceDownlaodResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the tablet download-list operation, carrying one byte array.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileTabletDownloadListResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileTabletDownloadListResponse
        
        ''' <summary>
        ''' The list arrives as base64 text and is decoded into bytes. Any structure inside those
        ''' bytes is not described by this class.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public MoveManMobileTabletDownloadListResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileTabletDownloadListResult() As Byte)
            MyBase.New
            Me.MoveManMobileTabletDownloadListResult = MoveManMobileTabletDownloadListResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the tablet data download operation, with the same shape as the list reply above:
    ''' one base64 element.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileTabletDownloadDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileTabletDownloadDataResponse
        
        ''' <summary>
        ''' The bytes decoded from the reply's base64 text. Nothing when the element is absent.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public MoveManMobileTabletDownloadDataResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileTabletDownloadDataResult() As Byte)
            MyBase.New
            Me.MoveManMobileTabletDownloadDataResult = MoveManMobileTabletDownloadDataResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the tablet upload operation, with a single string member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileTabletUploadResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileTabletUploadResponse
        
        ''' <summary>
        ''' Text result read from the first element of the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public MoveManMobileTabletUploadResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileTabletUploadResult As String)
            MyBase.New
            Me.MoveManMobileTabletUploadResult = MoveManMobileTabletUploadResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the mover download-list operation. Like the other list replies, it returns raw
    ''' bytes, not typed records.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileMoverDownloadListResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileMoverDownloadListResponse
        
        ''' <summary>
        ''' The base64 text of the reply, decoded into the bytes of the list.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public MoveManMobileMoverDownloadListResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileMoverDownloadListResult() As Byte)
            MyBase.New
            Me.MoveManMobileMoverDownloadListResult = MoveManMobileMoverDownloadListResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the mover download operation. It is paired with the request class below that sends
    ''' both a mover company id and a record id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileMoverDownloadResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileMoverDownloadResponse
        
        ''' <summary>
        ''' Decoded bytes of the downloaded record. Nothing when the reply omits the element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public MoveManMobileMoverDownloadResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileMoverDownloadResult() As Byte)
            MyBase.New
            Me.MoveManMobileMoverDownloadResult = MoveManMobileMoverDownloadResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of GetTabletUploadedFileData. It returns the named file's contents as bytes.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTabletUploadedFileDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetTabletUploadedFileDataResponse
        
        ''' <summary>
        ''' The file's contents, sent as base64 text and decoded on receipt.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public GetTabletUploadedFileDataResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetTabletUploadedFileDataResult() As Byte)
            MyBase.New
            Me.GetTabletUploadedFileDataResult = GetTabletUploadedFileDataResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of SaveFileToHD. Its one member is a Boolean, not text.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="SaveFileToHDResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class SaveFileToHDResponse
        
        ''' <summary>
        ''' Read from an XML boolean element. If the element is missing, the field keeps the default
        ''' False, which looks the same as a reply of False.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public SaveFileToHDResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal SaveFileToHDResult As Boolean)
            MyBase.New
            Me.SaveFileToHDResult = SaveFileToHDResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of UpdateAppointmentDetails, with one string member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UpdateAppointmentDetailsResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UpdateAppointmentDetailsResponse
        
        ''' <summary>
        ''' Text result of the appointment update, read from the first child of the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public UpdateAppointmentDetailsResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateAppointmentDetailsResult As String)
            MyBase.New
            Me.UpdateAppointmentDetailsResult = UpdateAppointmentDetailsResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of GetSettingFileForNonMoveManUser. It pairs with the request class below that has no
    ''' body members.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetSettingFileForNonMoveManUserResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetSettingFileForNonMoveManUserResponse
        
        ''' <summary>
        ''' The setting file's bytes, decoded from base64 text.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public GetSettingFileForNonMoveManUserResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetSettingFileForNonMoveManUserResult() As Byte)
            MyBase.New
            Me.GetSettingFileForNonMoveManUserResult = GetSettingFileForNonMoveManUserResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of DownloadPreferenceFile, which returns one file as bytes for the file name sent in
    ''' its request.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadPreferenceFileResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadPreferenceFileResponse
        
        ''' <summary>
        ''' Base64 text of the reply decoded into the file's bytes.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public DownloadPreferenceFileResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DownloadPreferenceFileResult() As Byte)
            MyBase.New
            Me.DownloadPreferenceFileResult = DownloadPreferenceFileResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the job upload operation, with a single string member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileJobUploadResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileJobUploadResponse
        
        ''' <summary>
        ''' Text result read from the first element inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public MoveManMobileJobUploadResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileJobUploadResult As String)
            MyBase.New
            Me.MoveManMobileJobUploadResult = MoveManMobileJobUploadResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of the job data download. The wrapper name keeps the capital L of DownLoad, and it
    ''' must match the service's element name letter for letter.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileJobDownLoadDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileJobDownLoadDataResponse
        
        ''' <summary>
        ''' Job data decoded from the base64 text of the reply.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public MoveManMobileJobDownLoadDataResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal MoveManMobileJobDownLoadDataResult() As Byte)
            MyBase.New
            Me.MoveManMobileJobDownLoadDataResult = MoveManMobileJobDownLoadDataResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of InsertMoveManMobileJobDamage. Its one member is a Boolean.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="InsertMoveManMobileJobDamageResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class InsertMoveManMobileJobDamageResponse
        
        ''' <summary>
        ''' False both when the service answers false and when the element is missing, since False
        ''' is the field's default.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public InsertMoveManMobileJobDamageResult As Boolean
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal InsertMoveManMobileJobDamageResult As Boolean)
            MyBase.New
            Me.InsertMoveManMobileJobDamageResult = InsertMoveManMobileJobDamageResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of UploadExcelFile, with a single string member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="UploadExcelFileResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class UploadExcelFileResponse
        
        ''' <summary>
        ''' Text result read from the first element of the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public UploadExcelFileResult As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UploadExcelFileResult As String)
            MyBase.New
            Me.UploadExcelFileResult = UploadExcelFileResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of GetXmlData. It pairs with the request below that sends a mover id and a job
    ''' reference.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetXmlDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetXmlDataResponse
        
        ''' <summary>
        ''' The XML data arrives as base64 text and is decoded into bytes. Reading those bytes as
        ''' XML is left to the caller.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public GetXmlDataResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetXmlDataResult() As Byte)
            MyBase.New
            Me.GetXmlDataResult = GetXmlDataResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply of GetCheckListData, with the same shape as the GetXmlData reply.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCheckListDataResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetCheckListDataResponse
        
        ''' <summary>
        ''' Decoded bytes of the checklist data.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public GetCheckListDataResult() As Byte
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal GetCheckListDataResult() As Byte)
            MyBase.New
            Me.GetCheckListDataResult = GetCheckListDataResult
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of the preference download. The wrapper has no Response suffix, so this is the
    ''' outgoing body element, with the file name as its only child.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobilePreferenceDownlaod", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobilePreferenceDownlaodRequest
        
        ''' <summary>
        ''' The file name is sent as it stands. This class neither changes nor checks it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public fileName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the file name as the one body member.
        ''' </summary>
        Public Sub New(ByVal fileName As String)
            MyBase.New
            Me.fileName = fileName
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of the mover download list. It sends only the mover company id.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileMoverDownloadList", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileMoverDownloadListRequest
        
        ''' <summary>
        ''' An Integer member is always written, so an instance made with the parameterless
        ''' constructor sends 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the mover company id to send.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of the mover download. It has two body members, whose Order fixes the element
    ''' sequence.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileMoverDownload", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class MoveManMobileMoverDownloadRequest
        
        ''' <summary>
        ''' Written first, because its Order is 0.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer
        
        ''' <summary>
        ''' Written second, after moverCompanyID. Changing either Order value changes the sequence
        ''' the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public moveManMobileID As Integer
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets both members in the order of their Order values.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer, ByVal moveManMobileID As Integer)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
            Me.moveManMobileID = moveManMobileID
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of GetTabletUploadedFileData. It names the file whose bytes the reply carries.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetTabletUploadedFileData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetTabletUploadedFileDataRequest
        
        ''' <summary>
        ''' Sent as the single child of the request wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public fileName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal fileName As String)
            MyBase.New
            Me.fileName = fileName
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of GetSettingFileForNonMoveManUser. It has no body members, so the wrapper element
    ''' goes out with no children.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetSettingFileForNonMoveManUser", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetSettingFileForNonMoveManUserRequest
        
        ''' <summary>
        ''' The only constructor, since the message carries no values to set.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
            End Class
    
    ''' <summary>
    ''' Request of DownloadPreferenceFile, with the file name as its only member.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DownloadPreferenceFile", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DownloadPreferenceFileRequest
        
        ''' <summary>
        ''' File name whose bytes the DownloadPreferenceFile reply returns.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public fileName As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal fileName As String)
            MyBase.New
            Me.fileName = fileName
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of GetXmlData. It sends a mover id first and a job reference second.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetXmlData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetXmlDataRequest
        
        ''' <summary>
        ''' Integer mover id, written first. It is sent as 0 if it was never set.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public moverID As Integer
        
        ''' <summary>
        ''' Job reference string, written after moverID because its Order is 1.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public jobRefID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets both members, mover id before job reference.
        ''' </summary>
        Public Sub New(ByVal moverID As Integer, ByVal jobRefID As String)
            MyBase.New
            Me.moverID = moverID
            Me.jobRefID = jobRefID
        End Sub
    End Class
    
    ''' <summary>
    ''' Request of GetCheckListData. It has the same two members and order as the GetXmlData
    ''' request, under its own wrapper name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="GetCheckListData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class GetCheckListDataRequest
        
        ''' <summary>
        ''' Mover id, written as the first element of the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public moverID As Integer
        
        ''' <summary>
        ''' Job reference, written second.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public jobRefID As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Sets the mover id and job reference to send.
        ''' </summary>
        Public Sub New(ByVal moverID As Integer, ByVal jobRefID As String)
            MyBase.New
            Me.moverID = moverID
            Me.jobRefID = jobRefID
        End Sub
    End Class
    
End Namespace
