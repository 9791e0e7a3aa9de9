' Defines five record classes whose only logic is storing values and announcing changes, so that
' XmlSerializer can turn them into XML elements and back, and data-binding code can watch edits.
' Each class keeps one private backing field per public property. Each getter returns its field
' unchanged, and each setter stores the new value and then calls the class's own
' RaisePropertyChanged with the property's name. The Order numbers on the XmlElement attributes
' fix the sequence of child elements, while the IsNullable and base64Binary settings decide how
' missing values and bytes are written. No class refers to another; records relate only through
' matching ID properties such as SurveyID, which nothing here checks.
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace MoveManMobileWebService
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblSurveyMode
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' As a plain Integer this key cannot be empty, so it is always written to the XML. If the
        ''' element is absent when reading, it keeps its default of zero.
        ''' </summary>
        Private surveyModeIDField As Integer
        
        ''' <summary>
        ''' A Nothing value is left out of the XML entirely, because this property's XmlElement
        ''' attribute does not set IsNullable.
        ''' </summary>
        Private surveyModeField As String
        
        ''' <summary>
        ''' Holds three states: True, False and no value. IsNullable on the property writes the
        ''' no-value case as an element marked xsi:nil instead of dropping it.
        ''' </summary>
        Private notIncludedField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' Raw bytes; the base64Binary setting makes XmlSerializer write them as base64 text and
        ''' decode that text back on read.
        ''' </summary>
        Private upsize_tsField() As Byte
        
        ''' <summary>
        ''' Guid is a value type, so the rowguid element is always written, even when nothing was
        ''' assigned.
        ''' </summary>
        Private rowguidField As System.Guid
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SurveyModeID() As Integer
            Get
                ' Returns the stored value with no conversion or validation, so callers see
                ' exactly what the setter or the serializer stored.
                Return Me.surveyModeIDField
            End Get
            Set
                ' The field is assigned before the event is raised, so a handler that reads
                ' SurveyModeID inside PropertyChanged already sees the new value.
                Me.surveyModeIDField = value
                ' Raised on every assignment, even one that repeats the current value, because no
                ' comparison is made first.
                Me.RaisePropertyChanged("SurveyModeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SurveyMode() As String
            Get
                Return Me.surveyModeField
            End Get
            Set
                Me.surveyModeField = value
                ' The string must match the property name exactly, since listeners identify the
                ' changed property by this name. Renaming the property without updating the string
                ' leaves them unaware of the change.
                Me.RaisePropertyChanged("SurveyMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property NotIncluded() As System.Nullable(Of Boolean)
            Get
                Return Me.notIncludedField
            End Get
            Set
                ' Assigning Nothing clears the value and still raises the event, so listeners must
                ' handle a HasValue of False.
                Me.notIncludedField = value
                Me.RaisePropertyChanged("NotIncluded")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=3)>  _
        Public Property upsize_ts() As Byte()
            Get
                ' Returns the same array object that the field holds. Changing bytes through it
                ' alters this record without raising PropertyChanged; only replacing the whole
                ' array notifies.
                Return Me.upsize_tsField
            End Get
            Set
                Me.upsize_tsField = value
                ' The lowercase name is passed exactly as the property spells it, so notification
                ' and property name stay in step.
                Me.RaisePropertyChanged("upsize_ts")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property rowguid() As System.Guid
            Get
                Return Me.rowguidField
            End Get
            Set
                ' Stores the value as given, with no check for uniqueness.
                Me.rowguidField = value
                Me.RaisePropertyChanged("rowguid")
            End Set
        End Property
        
        ''' <summary>
        ''' Satisfies INotifyPropertyChanged so binding frameworks can subscribe. A new instance,
        ''' including one that XmlSerializer creates while reading, starts with no subscribers, so
        ''' filling it from XML notifies no one.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so a derived class can announce its own properties through the same event. No
        ''' check is made that the name belongs to a real property.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' VB's RaiseEvent does nothing when no handler is attached, so no null test is needed.
            ' Handlers run synchronously on the setter's thread before the setter returns.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblSurveyItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The only ID in this class typed as a plain Integer, so it is always present in the XML.
        ''' Every other ID here is Nullable and may be written as nil.
        ''' </summary>
        Private surveyItemIDField As Integer
        
        ''' <summary>
        ''' Nullable, so a record can exist with no standard-item link. The unset case is written as
        ''' an xsi:nil element.
        ''' </summary>
        Private surveyStandardItemIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nullable here, while tblCustomSurvey holds SurveyID as a String and tblCustomSurveyRoom
        ''' as an Integer. Code that joins these records must convert between the forms.
        ''' </summary>
        Private surveyIDField As System.Nullable(Of Integer)
        
        Private surveyRoomIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Nullable here, but tblSurveyMode.SurveyModeID is a plain Integer. Copying this value
        ''' into that one must handle the no-value case first, or the Nullable conversion fails.
        ''' </summary>
        Private surveyModeIDField As System.Nullable(Of Integer)
        
        Private surveyPackTypeIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Without IsNullable, a Nothing description is omitted from the XML rather than written as
        ''' nil.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Volume is kept in two units in separate fields with no conversion between them. Setting
        ''' VolumeFt to 10 leaves VolumeM at whatever it held before, possibly no value, so the two
        ''' can disagree.
        ''' </summary>
        Private volumeFtField As System.Nullable(Of Single)
        
        Private volumeMField As System.Nullable(Of Single)
        
        ''' <summary>
        ''' Single precision keeps about seven significant digits, so a value like 123456.78 can
        ''' come back as 123456.8.
        ''' </summary>
        Private insuranceValueField As System.Nullable(Of Single)
        
        ''' <summary>
        ''' Weight is likewise held twice, and neither field updates the other.
        ''' </summary>
        Private weightKGField As System.Nullable(Of Single)
        
        Private weightLBSField As System.Nullable(Of Single)
        
        ''' <summary>
        ''' Typed as Single, so fractional counts such as 2.5 are representable. Nothing here rounds
        ''' or rejects them.
        ''' </summary>
        Private numberOfField As System.Nullable(Of Single)
        
        ''' <summary>
        ''' A nullable reference kept apart from ConditionNotes, so notes can exist with no
        ''' condition set, and the other way round.
        ''' </summary>
        Private conditionIDField As System.Nullable(Of Integer)
        
        Private conditionNotesField As String
        
        ''' <summary>
        ''' Dimensions are whole numbers, so a fractional measurement must be rounded before
        ''' assignment. Each CM field and its INS partner are independent, like the volume and
        ''' weight pairs.
        ''' </summary>
        Private itemHeightCMField As System.Nullable(Of Integer)
        
        Private itemHeightINSField As System.Nullable(Of Integer)
        
        Private itemWidthCMField As System.Nullable(Of Integer)
        
        Private itemWidthINSField As System.Nullable(Of Integer)
        
        Private itemDepthCMField As System.Nullable(Of Integer)
        
        Private itemDepthINSField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Kept as bytes rather than text and sent as base64. Any text encoding is left to whoever
        ''' fills or reads it.
        ''' </summary>
        Private itemNotesField() As Byte
        
        ''' <summary>
        ''' No size limit is applied. Base64 turns every 3 bytes into 4 characters, so a
        ''' 300,000-byte image becomes 400,000 characters of XML.
        ''' </summary>
        Private itemImageField() As Byte
        
        ''' <summary>
        ''' Nullable Boolean, so "not set" stays distinct from False when written and read.
        ''' </summary>
        Private notGoingField As System.Nullable(Of Boolean)
        
        ''' <summary>
        ''' A string, so leading zeros and letters in an item number are kept as given.
        ''' </summary>
        Private itemNumberField As String
        
        Private containerNoField As String
        
        Private serialNumberField As String
        
        ''' <summary>
        ''' Written as base64 like the other byte arrays. This class never reads or compares it.
        ''' </summary>
        Private upsize_tsField() As Byte
        
        ''' <summary>
        ''' Always written because Guid is a value type.
        ''' </summary>
        Private rowguidField As System.Guid
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SurveyItemID() As Integer
            Get
                ' The getter for the one non-nullable key in this class; it never returns an empty
                ' value.
                Return Me.surveyItemIDField
            End Get
            Set
                Me.surveyItemIDField = value
                Me.RaisePropertyChanged("SurveyItemID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property SurveyStandardItemID() As System.Nullable(Of Integer)
            Get
                Return Me.surveyStandardItemIDField
            End Get
            Set
                Me.surveyStandardItemIDField = value
                Me.RaisePropertyChanged("SurveyStandardItemID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property SurveyID() As System.Nullable(Of Integer)
            Get
                Return Me.surveyIDField
            End Get
            Set
                Me.surveyIDField = value
                Me.RaisePropertyChanged("SurveyID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
        Public Property SurveyRoomID() As System.Nullable(Of Integer)
            Get
                Return Me.surveyRoomIDField
            End Get
            Set
                Me.surveyRoomIDField = value
                Me.RaisePropertyChanged("SurveyRoomID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
        Public Property SurveyModeID() As System.Nullable(Of Integer)
            Get
                Return Me.surveyModeIDField
            End Get
            Set
                Me.surveyModeIDField = value
                Me.RaisePropertyChanged("SurveyModeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
        Public Property SurveyPackTypeID() As System.Nullable(Of Integer)
            Get
                Return Me.surveyPackTypeIDField
            End Get
            Set
                Me.surveyPackTypeIDField = value
                Me.RaisePropertyChanged("SurveyPackTypeID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
        Public Property VolumeFt() As System.Nullable(Of Single)
            Get
                Return Me.volumeFtField
            End Get
            Set
                ' Notifies only VolumeFt. VolumeM keeps its value and raises nothing.
                Me.volumeFtField = value
                Me.RaisePropertyChanged("VolumeFt")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=8)>  _
        Public Property VolumeM() As System.Nullable(Of Single)
            Get
                Return Me.volumeMField
            End Get
            Set
                Me.volumeMField = value
                Me.RaisePropertyChanged("VolumeM")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=9)>  _
        Public Property InsuranceValue() As System.Nullable(Of Single)
            Get
                Return Me.insuranceValueField
            End Get
            Set
                Me.insuranceValueField = value
                Me.RaisePropertyChanged("InsuranceValue")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=10)>  _
        Public Property WeightKG() As System.Nullable(Of Single)
            Get
                Return Me.weightKGField
            End Get
            Set
                ' Like VolumeFt, this updates only the kilogram field. Listeners on WeightLBS hear
                ' nothing.
                Me.weightKGField = value
                Me.RaisePropertyChanged("WeightKG")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=11)>  _
        Public Property WeightLBS() As System.Nullable(Of Single)
            Get
                Return Me.weightLBSField
            End Get
            Set
                Me.weightLBSField = value
                Me.RaisePropertyChanged("WeightLBS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=12)>  _
        Public Property NumberOf() As System.Nullable(Of Single)
            Get
                Return Me.numberOfField
            End Get
            Set
                ' Stores fractional or negative counts unchanged, since no range check is made.
                Me.numberOfField = value
                Me.RaisePropertyChanged("NumberOf")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=13)>  _
        Public Property ConditionID() As System.Nullable(Of Integer)
            Get
                Return Me.conditionIDField
            End Get
            Set
                Me.conditionIDField = value
                Me.RaisePropertyChanged("ConditionID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
        Public Property ConditionNotes() As String
            Get
                Return Me.conditionNotesField
            End Get
            Set
                Me.conditionNotesField = value
                Me.RaisePropertyChanged("ConditionNotes")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=15)>  _
        Public Property ItemHeightCM() As System.Nullable(Of Integer)
            Get
                Return Me.itemHeightCMField
            End Get
            Set
                Me.itemHeightCMField = value
                Me.RaisePropertyChanged("ItemHeightCM")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=16)>  _
        Public Property ItemHeightINS() As System.Nullable(Of Integer)
            Get
                Return Me.itemHeightINSField
            End Get
            Set
                Me.itemHeightINSField = value
                Me.RaisePropertyChanged("ItemHeightINS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=17)>  _
        Public Property ItemWidthCM() As System.Nullable(Of Integer)
            Get
                Return Me.itemWidthCMField
            End Get
            Set
                Me.itemWidthCMField = value
                Me.RaisePropertyChanged("ItemWidthCM")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=18)>  _
        Public Property ItemWidthINS() As System.Nullable(Of Integer)
            Get
                Return Me.itemWidthINSField
            End Get
            Set
                Me.itemWidthINSField = value
                Me.RaisePropertyChanged("ItemWidthINS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=19)>  _
        Public Property ItemDepthCM() As System.Nullable(Of Integer)
            Get
                Return Me.itemDepthCMField
            End Get
            Set
                Me.itemDepthCMField = value
                Me.RaisePropertyChanged("ItemDepthCM")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=20)>  _
        Public Property ItemDepthINS() As System.Nullable(Of Integer)
            Get
                Return Me.itemDepthINSField
            End Get
            Set
                Me.itemDepthINSField = value
                Me.RaisePropertyChanged("ItemDepthINS")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=21)>  _
        Public Property ItemNotes() As Byte()
            Get
                Return Me.itemNotesField
            End Get
            Set
                ' Raises the event only when a whole new array is assigned, not when bytes inside
                ' the current array change.
                Me.itemNotesField = value
                Me.RaisePropertyChanged("ItemNotes")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=22)>  _
        Public Property ItemImage() As Byte()
            Get
                Return Me.itemImageField
            End Get
            Set
                ' The setter keeps a reference to the caller's array. Later changes the caller
                ' makes to that array show up here without any notification.
                Me.itemImageField = value
                Me.RaisePropertyChanged("ItemImage")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=23)>  _
        Public Property NotGoing() As System.Nullable(Of Boolean)
            Get
                Return Me.notGoingField
            End Get
            Set
                Me.notGoingField = value
                Me.RaisePropertyChanged("NotGoing")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=24)>  _
        Public Property ItemNumber() As String
            Get
                Return Me.itemNumberField
            End Get
            Set
                Me.itemNumberField = value
                Me.RaisePropertyChanged("ItemNumber")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=25)>  _
        Public Property ContainerNo() As String
            Get
                Return Me.containerNoField
            End Get
            Set
                Me.containerNoField = value
                Me.RaisePropertyChanged("ContainerNo")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=26)>  _
        Public Property SerialNumber() As String
            Get
                Return Me.serialNumberField
            End Get
            Set
                Me.serialNumberField = value
                Me.RaisePropertyChanged("SerialNumber")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=27)>  _
        Public Property upsize_ts() As Byte()
            Get
                Return Me.upsize_tsField
            End Get
            Set
                Me.upsize_tsField = value
                Me.RaisePropertyChanged("upsize_ts")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=28)>  _
        Public Property rowguid() As System.Guid
            Get
                Return Me.rowguidField
            End Get
            Set
                ' Replaces the Guid and notifies. No check is made against other records.
                Me.rowguidField = value
                Me.RaisePropertyChanged("rowguid")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Same pattern as every class in this namespace: each class declares its own event and
            ' raiser rather than sharing a base class.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblCustomSurveyRoomItem
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' IDs in this class are strings, unlike the Integer IDs of tblSurveyItem. No parsing or
        ''' format check happens here, so any text is accepted and written as-is.
        ''' </summary>
        Private surveyItemIDField As String
        
        Private surveyIDField As String
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Holds the mode as text rather than as a numeric ID. No link to tblSurveyMode is
        ''' enforced.
        ''' </summary>
        Private surveyModeField As String
        
        Private surveyPackTypeField As String
        
        ''' <summary>
        ''' Quantity is text here, while tblSurveyItem.NumberOf is a Single. A value like "2.5"
        ''' stays a string until some caller converts it.
        ''' </summary>
        Private quantityField As String
        
        ''' <summary>
        ''' The room key is text here but an Integer in tblCustomSurveyRoom. Pairing the two needs a
        ''' conversion: room 42 corresponds to an item whose SurveyRoomID is the string "42".
        ''' </summary>
        Private surveyRoomIDField As String
        
        ''' <summary>
        ''' The only byte array in this class, sent as base64. No property in this class sets
        ''' IsNullable, so Nothing values of any of its members are simply omitted from the XML.
        ''' </summary>
        Private itemImageField() As Byte
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SurveyItemID() As String
            Get
                Return Me.surveyItemIDField
            End Get
            Set
                Me.surveyItemIDField = value
                ' Notifies with the property's exact name, as every setter in the namespace does.
                Me.RaisePropertyChanged("SurveyItemID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SurveyID() As String
            Get
                Return Me.surveyIDField
            End Get
            Set
                Me.surveyIDField = value
                Me.RaisePropertyChanged("SurveyID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property SurveyMode() As String
            Get
                Return Me.surveyModeField
            End Get
            Set
                Me.surveyModeField = value
                Me.RaisePropertyChanged("SurveyMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Quantity() As String
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
                ' Stores any text, including text that is not a number; nothing here validates it.
                Me.RaisePropertyChanged("Quantity")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property SurveyRoomID() As String
            Get
                Return Me.surveyRoomIDField
            End Get
            Set
                Me.surveyRoomIDField = value
                Me.RaisePropertyChanged("SurveyRoomID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=7)>  _
        Public Property ItemImage() As Byte()
            Get
                Return Me.itemImageField
            End Get
            Set
                Me.itemImageField = value
                Me.RaisePropertyChanged("ItemImage")
            End Set
        End Property
        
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
    Public Class tblCustomSurveyRoom
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A plain Integer, so it is always present in the XML and defaults to zero when absent on
        ''' read.
        ''' </summary>
        Private surveyRoomIDField As Integer
        
        ''' <summary>
        ''' Also a plain Integer, unlike the String SurveyID in tblCustomSurvey, so joining a room
        ''' to its survey requires a number-to-text conversion.
        ''' </summary>
        Private surveyIDField As Integer
        
        Private descriptionField As String
        
        ''' <summary>
        ''' Free text. Because IsNullable is not set, a Nothing value is omitted from the XML.
        ''' </summary>
        Private roomNotesField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SurveyRoomID() As Integer
            Get
                Return Me.surveyRoomIDField
            End Get
            Set
                Me.surveyRoomIDField = value
                ' Fires even when the same room number is assigned again.
                Me.RaisePropertyChanged("SurveyRoomID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property SurveyID() As Integer
            Get
                Return Me.surveyIDField
            End Get
            Set
                Me.surveyIDField = value
                Me.RaisePropertyChanged("SurveyID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property RoomNotes() As String
            Get
                Return Me.roomNotesField
            End Get
            Set
                Me.roomNotesField = value
                ' Last element in this class's order. Adding a property after it needs Order 4 or
                ' higher to keep the current sequence.
                Me.RaisePropertyChanged("RoomNotes")
            End Set
        End Property
        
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
    Public Class tblCustomSurvey
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A string key. No conversion to a number happens here, so a malformed value passes
        ''' through unchanged.
        ''' </summary>
        Private surveyIDField As String
        
        Private clientIDField As String
        
        Private surveyModeField As String
        
        Private surveyPackTypeField As String
        
        ''' <summary>
        ''' The date is kept as text, so whatever format the sender used is stored and written back
        ''' verbatim. Nothing here parses or checks it.
        ''' </summary>
        Private surveyDateField As String
        
        ''' <summary>
        ''' A plain Boolean, so it is always written and reads as False when the element is missing.
        ''' A finished survey is therefore indistinguishable from one whose flag was never sent.
        ''' </summary>
        Private finishedField As Boolean
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property SurveyID() As String
            Get
                Return Me.surveyIDField
            End Get
            Set
                Me.surveyIDField = value
                ' Notifies on every assignment, whether or not the value changed.
                Me.RaisePropertyChanged("SurveyID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ClientID() As String
            Get
                Return Me.clientIDField
            End Get
            Set
                Me.clientIDField = value
                Me.RaisePropertyChanged("ClientID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property SurveyMode() As String
            Get
                Return Me.surveyModeField
            End Get
            Set
                Me.surveyModeField = value
                Me.RaisePropertyChanged("SurveyMode")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property SurveyDate() As String
            Get
                Return Me.surveyDateField
            End Get
            Set
                Me.surveyDateField = value
                ' The setter does not validate the string as a date.
                Me.RaisePropertyChanged("SurveyDate")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property Finished() As Boolean
            Get
                Return Me.finishedField
            End Get
            Set
                ' The field is updated first, so a handler that checks Finished sees the new
                ' state.
                Me.finishedField = value
                Me.RaisePropertyChanged("Finished")
            End Set
        End Property
        
        ''' <summary>
        ''' Declared separately in each class; subscribing to one record's event does not notify
        ''' about changes to any other record.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is created for every change, even when no handler is
            ' attached.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
End Namespace
