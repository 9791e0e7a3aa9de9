' Defines the records that a web-service client exchanges as XML. They cover a vehicle log entry,
' material quantities, client settings and messages, report images, an employee record, survey
' appointments and survey pack types. Each class keeps one private field per value and exposes it
' through a property whose XmlElementAttribute Order fixes where XmlSerializer writes that
' element. Every setter stores the value and then calls the class's own RaisePropertyChanged,
' which raises INotifyPropertyChanged.PropertyChanged with the property's name so bound views can
' refresh. The classes share no state and need no call order, and each is Partial so further
' members may sit in other files.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace MoveManMobileWebService
    
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class tblMoveManMobileJobVehicleLog
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for tblMoveManMobileJobVehicleLog. Each field is changed only in its
        ''' property's setter, so every change made through the public surface raises
        ''' PropertyChanged. Integer fields hold 0 when their element is missing from incoming XML.
        ''' </summary>
        Private moveManMobileVehicleLogIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private vehicleIDField As Integer
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Date is a value type, so this value is written to XML on every save, and it keeps Date's
        ''' default value when a reader finds no element for it.
        ''' </summary>
        Private logDateField As Date
        
        ''' <summary>
        ''' For this nullable field and the two after it, Nothing means no value. Their properties
        ''' set IsNullable:=true, so Nothing is written as an empty element marked xsi:nil instead
        ''' of being left out.
        ''' </summary>
        Private employeeIDField As System.Nullable(Of Integer)
        
        Private logEmployeeIDField As System.Nullable(Of Integer)
        
        Private vehicleLogPriorityIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The Notes property has no IsNullable, so a Nothing note is left out of the XML entirely.
        ''' An empty string still writes an empty element, and a reader gets Nothing back when the
        ''' element is absent.
        ''' </summary>
        Private notesField As String
        
        ''' <summary>
        ''' Nullable date that is sent as an xsi:nil element when it has no value, since its
        ''' property sets IsNullable:=true.
        ''' </summary>
        Private moverUpdatedField As System.Nullable(Of Date)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileVehicleLogID() As Integer
            Get
                ' Orders 0 to 9 follow declaration order, and XmlSerializer writes the elements in
                ' ascending Order. Once any member of a class carries Order, every serialized
                ' public member must carry one, so a new property needs its own number.
                Return Me.moveManMobileVehicleLogIDField
            End Get
            Set
                ' The setter assigns first and raises second, so handlers read the new value
                ' through the getter. It raises even when the value is unchanged, so handlers must
                ' tolerate repeats.
                Me.moveManMobileVehicleLogIDField = value
                ' The string must match the property name exactly. A listener that filters on the
                ' name would miss a misspelled one, and bindings for this property would stay
                ' stale.
                Me.RaisePropertyChanged("MoveManMobileVehicleLogID")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property VehicleID() As Integer
            Get
                Return Me.vehicleIDField
            End Get
            Set
                Me.vehicleIDField = value
                Me.RaisePropertyChanged("VehicleID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property LogDate() As Date
            Get
                Return Me.logDateField
            End Get
            Set
                Me.logDateField = value
                Me.RaisePropertyChanged("LogDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
        Public Property EmployeeID() As System.Nullable(Of Integer)
            Get
                ' Returns the Nullable as stored. Callers should test HasValue, because reading
                ' Value on an empty Nullable throws InvalidOperationException.
                Return Me.employeeIDField
            End Get
            Set
                Me.employeeIDField = value
                Me.RaisePropertyChanged("EmployeeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
        Public Property LogEmployeeID() As System.Nullable(Of Integer)
            Get
                Return Me.logEmployeeIDField
            End Get
            Set
                Me.logEmployeeIDField = value
                Me.RaisePropertyChanged("LogEmployeeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
        Public Property VehicleLogPriorityID() As System.Nullable(Of Integer)
            Get
                Return Me.vehicleLogPriorityIDField
            End Get
            Set
                Me.vehicleLogPriorityIDField = value
                ' Same assign-then-raise order as the other setters; Nothing is a legal value here
                ' and raises the event like any other value.
                Me.RaisePropertyChanged("VehicleLogPriorityID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property Notes() As String
            Get
                Return Me.notesField
            End Get
            Set
                Me.notesField = value
                Me.RaisePropertyChanged("Notes")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=9)>  _
        Public Property MoverUpdated() As System.Nullable(Of Date)
            Get
                Return Me.moverUpdatedField
            End Get
            Set
                Me.moverUpdatedField = value
                ' Raised after the field holds the new date or Nothing, so a handler that reads
                ' MoverUpdated sees the updated value.
                Me.RaisePropertyChanged("MoverUpdated")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared with Implements so that binding code sees it through the INotifyPropertyChanged
        ''' interface. Each class here declares its own copy, because the classes share no base type
        ''' beyond Object.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every setter in this class funnels through this method. It is Protected, so derived
        ''' types can raise the event for their own members as well.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built per call. With no subscribers attached,
            ' RaiseEvent does nothing, so setting properties before any binding exists is
            ' harmless.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class tblCustomMaterial
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Identifies a material record; a missing element leaves it at 0.
        ''' </summary>
        Private materialIDField As Integer
        
        ''' <summary>
        ''' The quantities in this field and the three after it are Double, so fractional amounts
        ''' are allowed and arithmetic is binary floating point. For example, adding 0.1 and 0.2
        ''' gives 0.30000000000000004, not exactly 0.3, so comparisons between summed quantities
        ''' should allow a small tolerance.
        ''' </summary>
        Private numberOfPurchasedField As Double
        
        Private numberOfSuppliedField As Double
        
        Private numberOfField As Double
        
        Private numberOfReturnedField As Double
        
        ''' <summary>
        ''' Sits last at Order 5, so JobMaterialID is written after all four quantity elements.
        ''' </summary>
        Private jobMaterialIDField As Integer
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MaterialID() As Integer
            Get
                Return Me.materialIDField
            End Get
            Set
                Me.materialIDField = value
                Me.RaisePropertyChanged("MaterialID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property NumberOfPurchased() As Double
            Get
                ' Returns the stored Double unchanged; no rounding or range check happens on read
                ' or write, so negative values pass through as given.
                Return Me.numberOfPurchasedField
            End Get
            Set
                Me.numberOfPurchasedField = value
                Me.RaisePropertyChanged("NumberOfPurchased")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property NumberOfSupplied() As Double
            Get
                Return Me.numberOfSuppliedField
            End Get
            Set
                Me.numberOfSuppliedField = value
                Me.RaisePropertyChanged("NumberOfSupplied")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property NumberOf() As Double
            Get
                Return Me.numberOfField
            End Get
            Set
                Me.numberOfField = value
                Me.RaisePropertyChanged("NumberOf")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property NumberOfReturned() As Double
            Get
                Return Me.numberOfReturnedField
            End Get
            Set
                Me.numberOfReturnedField = value
                Me.RaisePropertyChanged("NumberOfReturned")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property JobMaterialID() As Integer
            Get
                Return Me.jobMaterialIDField
            End Get
            Set
                Me.jobMaterialIDField = value
                Me.RaisePropertyChanged("JobMaterialID")
            End Set
        End Property
        
        ''' <summary>
        ''' Carries change notices for all six properties of the material record, each named exactly
        ''' as its property.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class tblCustomClient
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for tblCustomClient. Only FreeUntilDate is nullable; the string fields
        ''' are left out of the XML when they hold Nothing.
        ''' </summary>
        Private clientIDField As Integer
        
        Private passwordField As String
        
        Private companyNameField As String
        
        ''' <summary>
        ''' Nothing here serializes as an xsi:nil element, which keeps "no date" distinct from any
        ''' actual date.
        ''' </summary>
        Private freeUntilDateField As System.Nullable(Of Date)
        
        Private emailField As String
        
        ''' <summary>
        ''' This field and the three after it hold message text. Each is written at its fixed Order
        ''' position 5 to 8 and omitted when it is Nothing.
        ''' </summary>
        Private collectionDeclarationMessageField As String
        
        Private deliveryDeclarationMessageField As String
        
        Private damageWaiverDeclarationMessageField As String
        
        Private foremanDeclarationMessageField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ClientID() As Integer
            Get
                Return Me.clientIDField
            End Get
            Set
                Me.clientIDField = value
                ' Raised after the ID is stored; the ID itself is an Integer, so it is always
                ' present in the output.
                Me.RaisePropertyChanged("ClientID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
                Me.RaisePropertyChanged("Password")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CompanyName() As String
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
                Me.RaisePropertyChanged("CompanyName")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
        Public Property FreeUntilDate() As System.Nullable(Of Date)
            Get
                Return Me.freeUntilDateField
            End Get
            Set
                Me.freeUntilDateField = value
                ' Raised for both a new date and a change back to Nothing.
                Me.RaisePropertyChanged("FreeUntilDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property CollectionDeclarationMessage() As String
            Get
                Return Me.collectionDeclarationMessageField
            End Get
            Set
                Me.collectionDeclarationMessageField = value
                Me.RaisePropertyChanged("CollectionDeclarationMessage")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property DeliveryDeclarationMessage() As String
            Get
                Return Me.deliveryDeclarationMessageField
            End Get
            Set
                Me.deliveryDeclarationMessageField = value
                Me.RaisePropertyChanged("DeliveryDeclarationMessage")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
        Public Property DamageWaiverDeclarationMessage() As String
            Get
                Return Me.damageWaiverDeclarationMessageField
            End Get
            Set
                Me.damageWaiverDeclarationMessageField = value
                Me.RaisePropertyChanged("DamageWaiverDeclarationMessage")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property ForemanDeclarationMessage() As String
            Get
                Return Me.foremanDeclarationMessageField
            End Get
            Set
                Me.foremanDeclarationMessageField = value
                Me.RaisePropertyChanged("ForemanDeclarationMessage")
            End Set
        End Property
        
        ''' <summary>
        ''' Carries change notices for the nine client properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class ReportImages
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for ReportImages, a two-element record written as Description then
        ''' ImageData.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' ImageData is declared as String, so XmlSerializer writes it as ordinary escaped text.
        ''' The type applies no binary encoding of its own, unlike upsize_ts in tblSurveyPackType,
        ''' which is a Byte array.
        ''' </summary>
        Private imageDataField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
                Me.RaisePropertyChanged("Description")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ImageData() As String
            Get
                Return Me.imageDataField
            End Get
            Set
                ' Large strings are stored as given. The setter copies nothing beyond the
                ' reference assignment and raises the event once.
                Me.imageDataField = value
                Me.RaisePropertyChanged("ImageData")
            End Set
        End Property
        
        ''' <summary>
        ''' Carries change notices for Description and ImageData only.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class tblMoveManMobileEmployee
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for tblMoveManMobileEmployee. MoverCompanyID is nullable here but a plain
        ''' Integer in tblMoveManMobileJobVehicleLog, so copying it across needs a HasValue check or
        ''' a chosen default.
        ''' </summary>
        Private employeeIDField As Integer
        
        Private moverCompanyIDField As System.Nullable(Of Integer)
        
        Private emailField As String
        
        Private passwordField As String
        
        ''' <summary>
        ''' A plain Boolean, so it is always written and is False when the element is missing on
        ''' read.
        ''' </summary>
        Private discontinuedField As Boolean
        
        ''' <summary>
        ''' Three states: True, False, or Nothing. Nothing is sent as an xsi:nil element, so a
        ''' receiver can tell "not set" apart from False.
        ''' </summary>
        Private moveManSurveysField As System.Nullable(Of Boolean)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property EmployeeID() As Integer
            Get
                Return Me.employeeIDField
            End Get
            Set
                Me.employeeIDField = value
                Me.RaisePropertyChanged("EmployeeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property MoverCompanyID() As System.Nullable(Of Integer)
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                ' Raised for a new company ID and for a change back to Nothing alike.
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
                Me.RaisePropertyChanged("Email")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property Password() As String
            Get
                Return Me.passwordField
            End Get
            Set
                Me.passwordField = value
                Me.RaisePropertyChanged("Password")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property Discontinued() As Boolean
            Get
                Return Me.discontinuedField
            End Get
            Set
                Me.discontinuedField = value
                ' Raised on every assignment, including setting False when the value is already
                ' False.
                Me.RaisePropertyChanged("Discontinued")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
        Public Property MoveManSurveys() As System.Nullable(Of Boolean)
            Get
                Return Me.moveManSurveysField
            End Get
            Set
                Me.moveManSurveysField = value
                Me.RaisePropertyChanged("MoveManSurveys")
            End Set
        End Property
        
        ''' <summary>
        ''' Carries change notices for the six employee properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class SurveyAppointments
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for SurveyAppointments. Start and End are plain Date values; the setters
        ''' accept any pair, and nothing here keeps End at or after Start.
        ''' </summary>
        Private idField As Integer
        
        Private subjectField As String
        
        Private startField As Date
        
        Private endField As Date
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property ID() As Integer
            Get
                ' ID is written first, at Order 0, and is 0 when absent from incoming XML.
                Return Me.idField
            End Get
            Set
                Me.idField = value
                Me.RaisePropertyChanged("ID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
                Me.RaisePropertyChanged("Subject")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Start() As Date
            Get
                Return Me.startField
            End Get
            Set
                Me.startField = value
                Me.RaisePropertyChanged("Start")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property [End]() As Date
            Get
                ' The property is written [End] because End is a Visual Basic keyword. The
                ' brackets only escape the name, so the XML element is still named End.
                Return Me.endField
            End Get
            Set
                Me.endField = value
                ' The event name is the plain "End", without brackets, matching the name a binding
                ' uses.
                Me.RaisePropertyChanged("End")
            End Set
        End Property
        
        ''' <summary>
        ''' Carries change notices for ID, Subject, Start and End.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Partial Public Class tblSurveyPackType
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Backing fields for tblSurveyPackType. Its Integer ID and text name are followed by a
        ''' byte array and a Guid, which are both written on every save.
        ''' </summary>
        Private surveyPackTypeIDField As Integer
        
        Private surveyPackTypeField As String
        
        ''' <summary>
        ''' Its property sets DataType base64Binary, so XmlSerializer writes the bytes as base64
        ''' text, four characters per three bytes. For example, 8 bytes become 12 characters, since
        ''' 8 bytes round up to 3 groups of 4. A Nothing array is left out of the output.
        ''' </summary>
        Private upsize_tsField() As Byte
        
        Private rowguidField As System.Guid
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SurveyPackTypeID() As Integer
            Get
                Return Me.surveyPackTypeIDField
            End Get
            Set
                Me.surveyPackTypeIDField = value
                Me.RaisePropertyChanged("SurveyPackTypeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SurveyPackType() As String
            Get
                Return Me.surveyPackTypeField
            End Get
            Set
                Me.surveyPackTypeField = value
                Me.RaisePropertyChanged("SurveyPackType")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=2)>  _
        Public Property upsize_ts() As Byte()
            Get
                ' Returns the stored array reference itself, because arrays are reference types.
                ' Changing its elements alters this object's data without raising PropertyChanged.
                Return Me.upsize_tsField
            End Get
            Set
                ' Stores the caller's array reference, so later changes the caller makes to that
                ' array show up here.
                Me.upsize_tsField = value
                Me.RaisePropertyChanged("upsize_ts")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property rowguid() As System.Guid
            Get
                ' Guid is a value type, so this element is always written, as the Guid's standard
                ' string form.
                Return Me.rowguidField
            End Get
            Set
                Me.rowguidField = value
                Me.RaisePropertyChanged("rowguid")
            End Set
        End Property
        
        ''' <summary>
        ''' Carries change notices for the four survey pack type properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Same pattern as the other classes: every setter here calls this method after storing its
        ''' value.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
