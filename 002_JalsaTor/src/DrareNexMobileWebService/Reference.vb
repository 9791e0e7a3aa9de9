' Describes the body of a logon call to a SOAP web service and its reply, plus five record classes
' that carry appointment, job, job date, material and quality-control rows as XML. The logon pair
' uses message contracts, so its public fields map straight onto ordered elements inside a named
' wrapper. The record classes use XmlSerializer attributes, so each public property becomes one
' element, in the order its Order value gives, within the same XML namespace. Every record class
' stores values in private backing fields, and each setter raises PropertyChanged, so bound views
' see every assignment. None of the classes calls another or shares state; each is a plain carrier
' that the serializer or the calling code fills.
Option Strict On
Option Explicit On


Namespace DrareNexMobileWebService
    
    ''' <summary>
    ''' Body of the logon call. With IsWrapped set, the four members below travel inside one element
    ''' named DrareNexMobileLogon in the tempuri.org namespace. The wrapper name, the namespace and
    ''' the member names must keep matching the service, or the call is not recognised.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DrareNexMobileLogon", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DrareNexMobileLogonRequest
        
        ''' <summary>
        ''' Order fixes the element sequence inside the wrapper: email, password, isDrareNexUser,
        ''' freeUntilDate. No Name is given, so each member name is also its element name, and
        ''' renaming a member changes the message the service receives.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public email As String
        
        ''' <summary>
        ''' The class does nothing to this value. Whatever string is assigned goes into the password
        ''' element as it stands, and a Nothing value is not replaced with anything.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public password As String
        
        ''' <summary>
        ''' Boolean is a value type, so this element always has a value. An object built with the
        ''' parameterless constructor sends False unless the caller sets the field.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2)>  _
        Public isDrareNexUser As Boolean
        
        ''' <summary>
        ''' Nothing here means no date. The IsNullable flag asks the XmlSerializer, when it formats
        ''' this body, to write an explicit nil element instead of leaving the element out, so the
        ''' service can tell an empty date from a missing element.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=3),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public freeUntilDate As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The serializer needs a constructor with no arguments to create the object before it
        ''' fills the fields. Used directly, it leaves email and password as Nothing, isDrareNexUser
        ''' as False and freeUntilDate empty.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Copies each argument into the field with the same name. Me is required because the
        ''' parameters share the field names and would otherwise hide them.
        ''' </summary>
        Public Sub New(ByVal email As String, ByVal password As String, ByVal isDrareNexUser As Boolean, ByVal freeUntilDate As System.Nullable(Of Date))
            MyBase.New
            Me.email = email
            Me.password = password
            Me.isDrareNexUser = isDrareNexUser
            Me.freeUntilDate = freeUntilDate
        End Sub
    End Class
    
    ''' <summary>
    ''' Reply to the logon call, read from a DrareNexMobileLogonResponse wrapper. The isDrareNexUser
    ''' and freeUntilDate here are taken from the reply, not carried over from the request object.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "4.0.0.0"),  _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced),  _
     System.ServiceModel.MessageContractAttribute(WrapperName:="DrareNexMobileLogonResponse", WrapperNamespace:="http://tempuri.org/", IsWrapped:=true)>  _
    Public Class DrareNexMobileLogonResponse
        
        ''' <summary>
        ''' The first element of the reply, Order 0, is a free-form string that this class does not
        ''' parse. The caller must interpret it. If the reply leaves the element out, the field
        ''' stays Nothing.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=0)>  _
        Public DrareNexMobileLogonResult As String
        
        ''' <summary>
        ''' Filled from the reply's own element. If the element is absent, it keeps the Boolean
        ''' default False, so a False here cannot tell a negative answer apart from a missing one.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=1)>  _
        Public isDrareNexUser As Boolean
        
        ''' <summary>
        ''' Nullable like the request's date. A nil or absent element leaves HasValue False, so
        ''' callers must check HasValue before reading Value, or an InvalidOperationException
        ''' follows.
        ''' </summary>
        <System.ServiceModel.MessageBodyMemberAttribute([Namespace]:="http://tempuri.org/", Order:=2),  _
         System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public freeUntilDate As System.Nullable(Of Date)
        
        ''' <summary>
        ''' Used by deserialization to create an empty reply before the body members are read into
        ''' it.
        ''' </summary>
        Public Sub New()
            MyBase.New
        End Sub
        
        ''' <summary>
        ''' Lets caller code build a reply by hand, for example in tests. It copies the three values
        ''' without checking them.
        ''' </summary>
        Public Sub New(ByVal DrareNexMobileLogonResult As String, ByVal isDrareNexUser As Boolean, ByVal freeUntilDate As System.Nullable(Of Date))
            MyBase.New
            Me.DrareNexMobileLogonResult = DrareNexMobileLogonResult
            Me.isDrareNexUser = isDrareNexUser
            Me.freeUntilDate = freeUntilDate
        End Sub
    End Class
    
    ''' <summary>
    ''' An appointment row in which all eight values, including AppointmentDate and the four upload
    ''' and download markers, are Strings. The class therefore accepts any text and does no date or
    ''' flag parsing. Any conversion is left to the caller, and a value that cannot be read as a
    ''' date only fails there. Order 0 to 7 fixes the element sequence the service expects.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblAllAppointments
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Holds the value behind DrareNexMobileID. Assigning this field directly raises no
        ''' PropertyChanged, so code in this class should go through the property when listeners
        ''' must see the change.
        ''' </summary>
        Private drareNexMobileIDField As String
        
        Private moverCompanyIDField As String
        
        Private appointmentDateField As String
        
        Private appointmentDetailsField As String
        
        Private moverUploadedField As String
        
        Private tabletDownloadedField As String
        
        Private tabletUploadedField As String
        
        Private moverDownloadedField As String
        
        ''' <summary>
        ''' Every property in these record classes follows this pattern: store the value, then raise
        ''' PropertyChanged with the property's name as a literal. The event fires even when the new
        ''' value equals the old one. Renaming a property without also changing its string makes
        ''' listeners watch a name that never fires. Renaming it also changes its XML element name,
        ''' which must match the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DrareNexMobileID() As String
            Get
                Return Me.drareNexMobileIDField
            End Get
            Set
                Me.drareNexMobileIDField = value
                Me.RaisePropertyChanged("DrareNexMobileID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property MoverCompanyID() As String
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        ''' <summary>
        ''' Any text is accepted here, an empty string included, because no format is checked. Two
        ''' clients that write dates in different formats will both succeed at this layer.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property AppointmentDate() As String
            Get
                Return Me.appointmentDateField
            End Get
            Set
                Me.appointmentDateField = value
                Me.RaisePropertyChanged("AppointmentDate")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property AppointmentDetails() As String
            Get
                Return Me.appointmentDetailsField
            End Get
            Set
                Me.appointmentDetailsField = value
                Me.RaisePropertyChanged("AppointmentDetails")
            End Set
        End Property
        
        ''' <summary>
        ''' MoverUploaded, TabletDownloaded, TabletUploaded and MoverDownloaded are all Strings with
        ''' Order 4 to 7. Swapping their Order values would change which element each one reads from
        ''' the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property MoverUploaded() As String
            Get
                Return Me.moverUploadedField
            End Get
            Set
                Me.moverUploadedField = value
                Me.RaisePropertyChanged("MoverUploaded")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property TabletDownloaded() As String
            Get
                Return Me.tabletDownloadedField
            End Get
            Set
                Me.tabletDownloadedField = value
                Me.RaisePropertyChanged("TabletDownloaded")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property TabletUploaded() As String
            Get
                Return Me.tabletUploadedField
            End Get
            Set
                Me.tabletUploadedField = value
                Me.RaisePropertyChanged("TabletUploaded")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property MoverDownloaded() As String
            Get
                Return Me.moverDownloadedField
            End Get
            Set
                Me.moverDownloadedField = value
                Me.RaisePropertyChanged("MoverDownloaded")
            End Set
        End Property
        
        ''' <summary>
        ''' Implements INotifyPropertyChanged so that data-binding frameworks can subscribe. The
        ''' handler receives this object as sender and the changed property's name in its event
        ''' arguments.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' In VB, RaiseEvent with no subscribers does nothing. The setters can therefore run during
        ''' deserialization, before anyone has subscribed, without error. It is Protected so that a
        ''' derived class can raise the event for its own members.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A job date row with four Integer keys and four Date times that are not nullable. Only
    ''' MoverUpdated can be empty. A time that is never set stays at Date.MinValue and is still
    ''' serialized as that value, so callers have to treat Date.MinValue as "not set" themselves.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblDrareNexMobileJobDate
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private drareNexMobileJobDateIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private jobIDField As Integer
        
        Private jobDateIDField As Integer
        
        ''' <summary>
        ''' A value-type Date with no IsNullable flag, so the element is always written. The same
        ''' holds for timeStartField, timeFinishField and timeFinishDepotField.
        ''' </summary>
        Private timeDepotField As Date
        
        Private timeStartField As Date
        
        Private timeFinishField As Date
        
        Private timeFinishDepotField As Date
        
        Private moverUpdatedField As System.Nullable(Of Date)
        
        ''' <summary>
        ''' The Integer keys default to 0 when unset, and 0 is written to the XML like any other
        ''' number. The class cannot tell an unset key from a real key of 0.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DrareNexMobileJobDateID() As Integer
            Get
                Return Me.drareNexMobileJobDateIDField
            End Get
            Set
                Me.drareNexMobileJobDateIDField = value
                Me.RaisePropertyChanged("DrareNexMobileJobDateID")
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
        Public Property JobID() As Integer
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
                Me.RaisePropertyChanged("JobID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JobDateID() As Integer
            Get
                Return Me.jobDateIDField
            End Get
            Set
                Me.jobDateIDField = value
                Me.RaisePropertyChanged("JobDateID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property TimeDepot() As Date
            Get
                Return Me.timeDepotField
            End Get
            Set
                Me.timeDepotField = value
                Me.RaisePropertyChanged("TimeDepot")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property TimeStart() As Date
            Get
                Return Me.timeStartField
            End Get
            Set
                Me.timeStartField = value
                Me.RaisePropertyChanged("TimeStart")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property TimeFinish() As Date
            Get
                Return Me.timeFinishField
            End Get
            Set
                Me.timeFinishField = value
                Me.RaisePropertyChanged("TimeFinish")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property TimeFinishDepot() As Date
            Get
                Return Me.timeFinishDepotField
            End Get
            Set
                Me.timeFinishDepotField = value
                Me.RaisePropertyChanged("TimeFinishDepot")
            End Set
        End Property
        
        ''' <summary>
        ''' The only nullable member of this class. IsNullable True means that, when it is Nothing,
        ''' the XmlSerializer writes an explicit nil element at position 8 instead of leaving the
        ''' element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=8)>  _
        Public Property MoverUpdated() As System.Nullable(Of Date)
            Get
                Return Me.moverUpdatedField
            End Get
            Set
                Me.moverUpdatedField = value
                Me.RaisePropertyChanged("MoverUpdated")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A quality-control answer row. Only JobQualityControlID is a plain Integer. The job, mover
    ''' company, question and score values are Nullable(Of Integer) with IsNullable set, so each can
    ''' travel as an explicit nil. The question and answer texts are plain Strings.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblDrareNexMobileJobQualityControl
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private jobQualityControlIDField As Integer
        
        ''' <summary>
        ''' Nullable, so a row can exist without a job. Reading .Value while HasValue is False
        ''' throws InvalidOperationException.
        ''' </summary>
        Private jobIDField As System.Nullable(Of Integer)
        
        Private moverCompanyIDField As System.Nullable(Of Integer)
        
        Private quailtyControlQuestionIDField As System.Nullable(Of Integer)
        
        Private jobQualityControlQuestionField As String
        
        Private jobQualityControlAnswerField As String
        
        Private jobQualityControlAnswerScoreField As System.Nullable(Of Integer)
        
        Private moverUpdatedField As System.Nullable(Of Date)
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property JobQualityControlID() As Integer
            Get
                Return Me.jobQualityControlIDField
            End Get
            Set
                Me.jobQualityControlIDField = value
                Me.RaisePropertyChanged("JobQualityControlID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property JobID() As System.Nullable(Of Integer)
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
                Me.RaisePropertyChanged("JobID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property MoverCompanyID() As System.Nullable(Of Integer)
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        ''' <summary>
        ''' The property name is written as the XML element name, so it must stay exactly as it
        ''' stands, spelling included, to match what the service sends and expects.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
        Public Property QuailtyControlQuestionID() As System.Nullable(Of Integer)
            Get
                Return Me.quailtyControlQuestionIDField
            End Get
            Set
                Me.quailtyControlQuestionIDField = value
                Me.RaisePropertyChanged("QuailtyControlQuestionID")
            End Set
        End Property
        
        ''' <summary>
        ''' A String with no IsNullable flag. Under XmlSerializer defaults, a Nothing value leaves
        ''' the element out instead of writing nil, unlike the nullable numbers around it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JobQualityControlQuestion() As String
            Get
                Return Me.jobQualityControlQuestionField
            End Get
            Set
                Me.jobQualityControlQuestionField = value
                Me.RaisePropertyChanged("JobQualityControlQuestion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property JobQualityControlAnswer() As String
            Get
                Return Me.jobQualityControlAnswerField
            End Get
            Set
                Me.jobQualityControlAnswerField = value
                Me.RaisePropertyChanged("JobQualityControlAnswer")
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing means no score was given, which is different from a score of 0. Callers that add
        ''' up scores must skip or handle rows without a value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
        Public Property JobQualityControlAnswerScore() As System.Nullable(Of Integer)
            Get
                Return Me.jobQualityControlAnswerScoreField
            End Get
            Set
                Me.jobQualityControlAnswerScoreField = value
                Me.RaisePropertyChanged("JobQualityControlAnswerScore")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
        Public Property MoverUpdated() As System.Nullable(Of Date)
            Get
                Return Me.moverUpdatedField
            End Get
            Set
                Me.moverUpdatedField = value
                Me.RaisePropertyChanged("MoverUpdated")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A material line for a job date. It has five Integer keys, four Single quantities and a
    ''' nullable MoverUpdated. Single allows fractional amounts but keeps only about seven
    ''' significant digits.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblDrareNexMobileJobDateMaterial
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private drareNexMobileJobDateMaterialIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private jobMaterialIDField As Integer
        
        Private jobDateIDField As Integer
        
        Private materialIDField As Integer
        
        ''' <summary>
        ''' Single stores a value like 2.5 exactly, but 0.1 only approximately, as about
        ''' 0.100000001. Comparing sums of these quantities with = can therefore fail. Compare
        ''' within a small tolerance instead.
        ''' </summary>
        Private numberOfPurchasedField As Single
        
        Private numberOfSuppliedField As Single
        
        Private numberOfField As Single
        
        Private numberOfReturnedField As Single
        
        Private moverUpdatedField As System.Nullable(Of Date)
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DrareNexMobileJobDateMaterialID() As Integer
            Get
                Return Me.drareNexMobileJobDateMaterialIDField
            End Get
            Set
                Me.drareNexMobileJobDateMaterialIDField = value
                Me.RaisePropertyChanged("DrareNexMobileJobDateMaterialID")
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
        Public Property JobMaterialID() As Integer
            Get
                Return Me.jobMaterialIDField
            End Get
            Set
                Me.jobMaterialIDField = value
                Me.RaisePropertyChanged("JobMaterialID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JobDateID() As Integer
            Get
                Return Me.jobDateIDField
            End Get
            Set
                Me.jobDateIDField = value
                Me.RaisePropertyChanged("JobDateID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property MaterialID() As Integer
            Get
                Return Me.materialIDField
            End Get
            Set
                Me.materialIDField = value
                Me.RaisePropertyChanged("MaterialID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NumberOfPurchased() As Single
            Get
                Return Me.numberOfPurchasedField
            End Get
            Set
                Me.numberOfPurchasedField = value
                Me.RaisePropertyChanged("NumberOfPurchased")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property NumberOfSupplied() As Single
            Get
                Return Me.numberOfSuppliedField
            End Get
            Set
                Me.numberOfSuppliedField = value
                Me.RaisePropertyChanged("NumberOfSupplied")
            End Set
        End Property
        
        ''' <summary>
        ''' NumberOf sits between NumberOfSupplied and NumberOfReturned at Order 7. Its meaning
        ''' comes from the service, not from this class, which only carries the number.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property NumberOf() As Single
            Get
                Return Me.numberOfField
            End Get
            Set
                Me.numberOfField = value
                Me.RaisePropertyChanged("NumberOf")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property NumberOfReturned() As Single
            Get
                Return Me.numberOfReturnedField
            End Get
            Set
                Me.numberOfReturnedField = value
                Me.RaisePropertyChanged("NumberOfReturned")
            End Set
        End Property
        
        ''' <summary>
        ''' Optional as in the other record classes. IsNullable True writes nil at position 9 when
        ''' no value is set.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=9)>  _
        Public Property MoverUpdated() As System.Nullable(Of Date)
            Get
                Return Me.moverUpdatedField
            End Get
            Set
                Me.moverUpdatedField = value
                Me.RaisePropertyChanged("MoverUpdated")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' A job row with three Integer keys, two container Strings, two Nullable(Of Short) counts, a
    ''' nullable MoverUpdated and two free-text fields at Order 8 and 9. The element order here is
    ''' fixed by Order, not by where the fields are declared.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblDrareNexMobileJob
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private drareNexMobileJobIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private jobIDField As Integer
        
        Private shippingContainerNoField As String
        
        Private containerSealNoField As String
        
        ''' <summary>
        ''' Short holds only -32768 to 32767. With Option Strict On, an Integer count such as 40000
        ''' needs CShort, which throws OverflowException before the value ever reaches this field.
        ''' </summary>
        Private numberPiecesField As System.Nullable(Of Short)
        
        Private numberCasesField As System.Nullable(Of Short)
        
        Private moverUpdatedField As System.Nullable(Of Date)
        
        Private jobNotesField As String
        
        Private qualityClientFeedbackField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property DrareNexMobileJobID() As Integer
            Get
                Return Me.drareNexMobileJobIDField
            End Get
            Set
                Me.drareNexMobileJobIDField = value
                Me.RaisePropertyChanged("DrareNexMobileJobID")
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
        Public Property JobID() As Integer
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
                Me.RaisePropertyChanged("JobID")
            End Set
        End Property
        
        ''' <summary>
        ''' Container and seal numbers are Strings, so leading zeros and letters survive. Under
        ''' XmlSerializer defaults, a Nothing value leaves the element out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property ShippingContainerNo() As String
            Get
                Return Me.shippingContainerNoField
            End Get
            Set
                Me.shippingContainerNoField = value
                Me.RaisePropertyChanged("ShippingContainerNo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property ContainerSealNo() As String
            Get
                Return Me.containerSealNoField
            End Get
            Set
                Me.containerSealNoField = value
                Me.RaisePropertyChanged("ContainerSealNo")
            End Set
        End Property
        
        ''' <summary>
        ''' NumberPieces and NumberCases are nullable and IsNullable, so an unknown count travels as
        ''' nil instead of 0. A reader can tell "not counted" apart from "none".
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
        Public Property NumberPieces() As System.Nullable(Of Short)
            Get
                Return Me.numberPiecesField
            End Get
            Set
                Me.numberPiecesField = value
                Me.RaisePropertyChanged("NumberPieces")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
        Public Property NumberCases() As System.Nullable(Of Short)
            Get
                Return Me.numberCasesField
            End Get
            Set
                Me.numberCasesField = value
                Me.RaisePropertyChanged("NumberCases")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
        Public Property MoverUpdated() As System.Nullable(Of Date)
            Get
                Return Me.moverUpdatedField
            End Get
            Set
                Me.moverUpdatedField = value
                Me.RaisePropertyChanged("MoverUpdated")
            End Set
        End Property
        
        ''' <summary>
        ''' JobNotes and QualityClientFeedback are unbounded Strings at the end of the sequence.
        ''' This class sets no length limit, so any limit comes from the service.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property JobNotes() As String
            Get
                Return Me.jobNotesField
            End Get
            Set
                Me.jobNotesField = value
                Me.RaisePropertyChanged("JobNotes")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
        Public Property QualityClientFeedback() As String
            Get
                Return Me.qualityClientFeedbackField
            End Get
            Set
                Me.qualityClientFeedbackField = value
                Me.RaisePropertyChanged("QualityClientFeedback")
            End Set
        End Property
        
        ''' <summary>
        ''' Raised from every setter of this class through RaisePropertyChanged, with the property
        ''' name as the event argument.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Passes Me as the sender so one handler can serve several job objects and still tell
        ''' which one changed.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
