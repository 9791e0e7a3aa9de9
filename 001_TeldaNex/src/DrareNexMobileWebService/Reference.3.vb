Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization

Namespace MoveManMobileWebService

    ''' <summary>
    ''' Serializable allows runtime serialization of the record, and XmlType places its elements in
    ''' the service namespace. DesignerCategory "code" makes Visual Studio open the file in code
    ''' view, and DebuggerStepThrough makes the debugger step over these trivial accessors.
    ''' </summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobile
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Backing fields start at their type defaults (0, Date.MinValue, Nothing) and keep them
        ''' until a setter or deserialization assigns a value.
        ''' </summary>
        Private moveManMobileIDField As Integer

        Private moverCompanyIDField As Integer

        Private appointmentIDField As Integer

        ''' <summary>
        ''' This Date is not nullable, so an unset value is Date.MinValue and is still written as an
        ''' element, unlike the three Nullable timestamps below.
        ''' </summary>
        Private appointmentDateField As Date

        Private appointmentDetailsField As String

        Private employeeIDField As Integer

        Private moverUploadedDateField As Date

        ''' <summary>
        ''' Nothing here means no timestamp has been recorded, and the IsNullable setting on the
        ''' matching property keeps that distinct from a real date.
        ''' </summary>
        Private tabletDownloadedDateField As System.Nullable(Of Date)

        Private tabletUploadDateField As System.Nullable(Of Date)

        Private moverDownloadDateField As System.Nullable(Of Date)

        ''' <summary>
        ''' String fields may hold Nothing; with IsNullable left false, XmlSerializer omits the
        ''' element entirely instead of writing an empty one.
        ''' </summary>
        Private tabletVersionField As String

        Private linkerVersionField As String

        ''' <summary>
        ''' Holds text rather than a Date, so the serializer neither parses nor reformats it;
        ''' whatever string the service sends is kept exactly.
        ''' </summary>
        Private appointmentDateTimeCompareField As String

        ''' <summary>
        ''' Order values 0 to 12 fix the element sequence. Once XmlSerializer sees Order on one
        ''' member it requires it on every serialized member, so any new property needs its own next
        ''' Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileID() As Integer
            Get
                Return Me.moveManMobileIDField
            End Get
            Set
                Me.moveManMobileIDField = value
                ' The event fires after the field is stored, so handlers that read the property
                ' see the new value. It fires on every assignment, even when the value is
                ' unchanged, and the name string must match the property name exactly because
                ' binding matches on it.
                Me.RaisePropertyChanged("MoveManMobileID")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property MoverCompanyID() As Integer
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AppointmentID() As Integer
            Get
                Return Me.appointmentIDField
            End Get
            Set
                Me.appointmentIDField = value
                Me.RaisePropertyChanged("AppointmentID")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property AppointmentDate() As Date
            Get
                Return Me.appointmentDateField
            End Get
            Set
                Me.appointmentDateField = value
                Me.RaisePropertyChanged("AppointmentDate")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property AppointmentDetails() As String
            Get
                Return Me.appointmentDetailsField
            End Get
            Set
                Me.appointmentDetailsField = value
                Me.RaisePropertyChanged("AppointmentDetails")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property EmployeeID() As Integer
            Get
                Return Me.employeeIDField
            End Get
            Set
                Me.employeeIDField = value
                Me.RaisePropertyChanged("EmployeeID")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property MoverUploadedDate() As Date
            Get
                Return Me.moverUploadedDateField
            End Get
            Set
                Me.moverUploadedDateField = value
                Me.RaisePropertyChanged("MoverUploadedDate")
            End Set
        End Property

        ''' <summary>
        ''' With IsNullable True, Nothing is written as an empty element marked xsi:nil="true" and
        ''' read back as Nothing, so "no date" survives a round trip instead of becoming
        ''' Date.MinValue.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=7)>  _
        Public Property TabletDownloadedDate() As System.Nullable(Of Date)
            Get
                Return Me.tabletDownloadedDateField
            End Get
            Set
                Me.tabletDownloadedDateField = value
                Me.RaisePropertyChanged("TabletDownloadedDate")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=8)>  _
        Public Property TabletUploadDate() As System.Nullable(Of Date)
            Get
                Return Me.tabletUploadDateField
            End Get
            Set
                Me.tabletUploadDateField = value
                Me.RaisePropertyChanged("TabletUploadDate")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True, Order:=9)>  _
        Public Property MoverDownloadDate() As System.Nullable(Of Date)
            Get
                Return Me.moverDownloadDateField
            End Get
            Set
                Me.moverDownloadDateField = value
                Me.RaisePropertyChanged("MoverDownloadDate")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
        Public Property TabletVersion() As String
            Get
                Return Me.tabletVersionField
            End Get
            Set
                Me.tabletVersionField = value
                Me.RaisePropertyChanged("TabletVersion")
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
        Public Property LinkerVersion() As String
            Get
                Return Me.linkerVersionField
            End Get
            Set
                Me.linkerVersionField = value
                Me.RaisePropertyChanged("LinkerVersion")
            End Set
        End Property

        ''' <summary>
        ''' The last element in the sequence; its Order of 12 follows LinkerVersion at 11.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
        Public Property AppointmentDateTimeCompare() As String
            Get
                Return Me.appointmentDateTimeCompareField
            End Get
            Set
                Me.appointmentDateTimeCompareField = value
                Me.RaisePropertyChanged("AppointmentDateTimeCompare")
            End Set
        End Property

        ''' <summary>
        ''' Implements the single INotifyPropertyChanged member. Subscribers receive the sender and
        ''' the property name, never the old value.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' RaiseEvent does nothing when no handler is attached, so setters work with no
            ' subscribers. Handlers run synchronously on the thread that called the setter, before
            ' the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    ''' <summary>
    ''' IsWrapped True nests all body members inside one element named MoveManMobileMoverUpload. The
    ''' service matches that wrapper name, not the class name.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileMoverUpload", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Public Class MoveManMobileMoverUploadRequest

        ''' <summary>
        ''' No Name is given, so each element is named after its field exactly as spelled; Order 0
        ''' to 6 fixes their sequence inside the wrapper.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public appointmentID As Integer

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public appointmentDate As Date

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public appointmentDetails As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4)>  _
        Public emailAddress As String

        ''' <summary>
        ''' The bytes are written as base64 text, which grows the payload by four characters for
        ''' every three bytes; for example, a 300-byte file becomes 400 characters.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public uploadedFile() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=6)>  _
        Public uploadedFileExt As String

        ''' <summary>
        ''' Leaves every field at its default (0, Date.MinValue, Nothing) so that callers can assign
        ''' fields one at a time before sending.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Parameters share the field names, so Me. is what selects the field. uploadedFile keeps a
        ''' reference to the caller's array rather than a copy, so changing that array before the
        ''' call is sent changes the bytes that go out.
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
    ''' Same first seven body members as MoveManMobileMoverUploadRequest, in the same order, plus
    ''' the two version strings at Order 7 and 8.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="NewUpload", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Public Class NewUpload

        ''' <summary>
        ''' The wrapper element is NewUpload, so even though the leading members line up with
        ''' MoveManMobileMoverUploadRequest, a message of one type cannot stand in for the other.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public moverCompanyID As Integer

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public appointmentID As Integer

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public appointmentDate As Date

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public appointmentDetails As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4)>  _
        Public emailAddress As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public uploadedFile() As Byte

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=6)>  _
        Public uploadedFileExt As String

        ''' <summary>
        ''' Like the other strings, a version left as Nothing is still a body member, and how it
        ''' appears depends on the serializer's handling of null strings.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=7)>  _
        Public tabletVersion As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=8)>  _
        Public linkerVersion As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Arguments follow Order 0 to 8, so in a positional call the two version strings come
        ''' last, after uploadedFileExt.
        ''' </summary>
        Public Sub New(ByVal moverCompanyID As Integer, ByVal appointmentID As Integer, ByVal appointmentDate As Date, ByVal appointmentDetails As String, ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String, ByVal tabletVersion As String, ByVal linkerVersion As String)
            MyBase.New
            Me.moverCompanyID = moverCompanyID
            Me.appointmentID = appointmentID
            Me.appointmentDate = appointmentDate
            Me.appointmentDetails = appointmentDetails
            Me.emailAddress = emailAddress
            Me.uploadedFile = uploadedFile
            Me.uploadedFileExt = uploadedFileExt
            Me.tabletVersion = tabletVersion
            Me.linkerVersion = linkerVersion
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobilePreferenceUpload", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Public Class MoveManMobilePreferenceUploadRequest

        ''' <summary>
        ''' This request names the sender only by emailAddress; it has no company, appointment or ID
        ''' fields.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public emailAddress As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public uploadedFile() As Byte

        ''' <summary>
        ''' The element name on the wire is "extenstion" as spelled here, so changing the spelling
        ''' would change the element the service reads.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public extenstion As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Argument order matches Order 0 to 2, and as in the other constructors the byte array is
        ''' stored by reference.
        ''' </summary>
        Public Sub New(ByVal emailAddress As String, ByVal uploadedFile() As Byte, ByVal extenstion As String)
            MyBase.New
            Me.emailAddress = emailAddress
            Me.uploadedFile = uploadedFile
            Me.extenstion = extenstion
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileTabletDownloadList", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Public Class MoveManMobileTabletDownloadListRequest

        ''' <summary>
        ''' The three tablet requests each send email and password as body members on every call;
        ''' nothing in these types keeps a login between calls.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public email As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public password As String

        ''' <summary>
        ''' Serialized as an XML dateTime, so the Kind of the Date value decides whether a time zone
        ''' offset is written alongside it.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public appointmentDate As Date

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Stores the three values in Order sequence without checking them; empty or Nothing
        ''' credentials are sent as they are.
        ''' </summary>
        Public Sub New(ByVal email As String, ByVal password As String, ByVal appointmentDate As Date)
            MyBase.New
            Me.email = email
            Me.password = password
            Me.appointmentDate = appointmentDate
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileTabletDownloadData", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Public Class MoveManMobileTabletDownloadDataRequest

        ''' <summary>
        ''' Same credential pair as the list request, followed at Order 2 by the row ID instead of a
        ''' date.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public email As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public password As String

        ''' <summary>
        ''' Identifies one row by the MoveManMobileID that the list call returned in
        ''' tblMoveManMobile.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public moveManMobileID As Integer

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Argument order matches the Order values, with the row ID last.
        ''' </summary>
        Public Sub New(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer)
            MyBase.New
            Me.email = email
            Me.password = password
            Me.moveManMobileID = moveManMobileID
        End Sub
    End Class

    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="MoveManMobileTabletUpload", WrapperNamespace:="http://tempuri.org/", IsWrapped:=True)>  _
    Public Class MoveManMobileTabletUploadRequest

        ''' <summary>
        ''' Credentials come first here too, so all three tablet requests share the same two leading
        ''' elements.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public email As String

        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public password As String

        ''' <summary>
        ''' The row being uploaded is named by this ID, the same key the data request uses.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public moveManMobileID As Integer

        ''' <summary>
        ''' The element name follows the field spelling moverComanyID exactly; the same value sits
        ''' in the mover requests under the name moverCompanyID.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3)>  _
        Public moverComanyID As Integer

        ''' <summary>
        ''' As in the mover upload, the file is carried inline as base64 text in the message body.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=4),  _
         System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")>  _
        Public uploadedFile() As Byte

        ''' <summary>
        ''' The extension travels separately from the bytes, so the receiver cannot infer it from
        ''' the file content through this message.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=5)>  _
        Public uploadedFileExt As String

        Public Sub New()
            MyBase.New
        End Sub

        ''' <summary>
        ''' Copies all six arguments in Order sequence; the byte array is stored by reference, so it
        ''' should not be reused or cleared before the call completes.
        ''' </summary>
        Public Sub New(ByVal email As String, ByVal password As String, ByVal moveManMobileID As Integer, ByVal moverComanyID As Integer, ByVal uploadedFile() As Byte, ByVal uploadedFileExt As String)
            MyBase.New
            Me.email = email
            Me.password = password
            Me.moveManMobileID = moveManMobileID
            Me.moverComanyID = moverComanyID
            Me.uploadedFile = uploadedFile
            Me.uploadedFileExt = uploadedFileExt
        End Sub
    End Class

End Namespace
