' Defines seven XML-serializable data classes whose properties carry checklist headers, checklist
' lines, default checklist items, assigned-people rows, job questions and damage records. Each
' class keeps its data in private backing fields and exposes one public property per field. The
' XmlElementAttribute Order values fix the sequence of child elements in the XML. Every setter
' stores its value and then raises PropertyChanged with the property's name, so listeners see each
' assignment. The classes share no state, need no call order and are related only through matching
' property names. Option Strict On rejects implicit narrowing conversions, so moving a value
' between the different MoverCompanyID types used here needs an explicit conversion.
Option Strict On
Option Explicit On


Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' One instance carries both header-level fields (employee, job reference, company,
    ''' workstations) and item-level fields (CheckListItem, OrderID, quantities). XmlTypeAttribute
    ''' gives the XML type the class name in the namespace shared by all seven classes, so renaming
    ''' the class or changing that namespace changes what incoming XML must match.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class vwAssignedPeople
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A Nothing string is left out of the serialized XML entirely, because this element has no
        ''' IsNullable setting. A reader then finds no EmployeeName element at all.
        ''' </summary>
        Private employeeNameField As String
        
        Private jobRefIDField As String
        
        ''' <summary>
        ''' Nothing here means no company ID. Because the property is marked IsNullable, it is still
        ''' written, as an element carrying xsi:nil set to true.
        ''' </summary>
        Private moverCompanyIDField As System.Nullable(Of Integer)
        
        Private employeeCodeField As String
        
        Private workstationFromField As String
        
        Private workstationToField As String
        
        Private checkListItemField As String
        
        Private orderIDField As System.Nullable(Of Integer)
        
        Private collectionQuantityField As System.Nullable(Of Integer)
        
        Private deliveryQuantityField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' Order numbers in this class run from 0 to 9 with no gaps or repeats. XmlSerializer
        ''' requires every serialized member to carry an Order once any member does, so a new
        ''' property needs its own Order value.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property EmployeeName() As String
            Get
                ' Returns the stored reference with no default applied, so an unset name reads as
                ' Nothing.
                Return Me.employeeNameField
            End Get
            Set
                Me.employeeNameField = value
                ' The event fires on every assignment, even when the new value equals the old one.
                ' It also fires while XmlSerializer fills the object from XML, since the
                ' serializer sets public properties through their setters.
                Me.RaisePropertyChanged("EmployeeName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property JobRefID() As String
            Get
                Return Me.jobRefIDField
            End Get
            Set
                Me.jobRefIDField = value
                Me.RaisePropertyChanged("JobRefID")
            End Set
        End Property
        
        ''' <summary>
        ''' With IsNullable true, a value of 12 is written as an element containing 12. Nothing is
        ''' written as an empty element with xsi:nil="true" rather than being dropped, so readers
        ''' always find the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
        Public Property MoverCompanyID() As System.Nullable(Of Integer)
            Get
                ' HasValue is False both when no company ID was ever set and when the incoming XML
                ' carried xsi:nil for it.
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property EmployeeCode() As String
            Get
                Return Me.employeeCodeField
            End Get
            Set
                Me.employeeCodeField = value
                Me.RaisePropertyChanged("EmployeeCode")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property WorkstationFrom() As String
            Get
                Return Me.workstationFromField
            End Get
            Set
                Me.workstationFromField = value
                Me.RaisePropertyChanged("WorkstationFrom")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property WorkstationTo() As String
            Get
                Return Me.workstationToField
            End Get
            Set
                Me.workstationToField = value
                Me.RaisePropertyChanged("WorkstationTo")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property CheckListItem() As String
            Get
                Return Me.checkListItemField
            End Get
            Set
                Me.checkListItemField = value
                Me.RaisePropertyChanged("CheckListItem")
            End Set
        End Property
        
        ''' <summary>
        ''' OrderID, CollectionQuantity and DeliveryQuantity are the same names and types as on
        ''' tblMoveManMobileJobCheckListDetail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
        Public Property OrderID() As System.Nullable(Of Integer)
            Get
                Return Me.orderIDField
            End Get
            Set
                Me.orderIDField = value
                Me.RaisePropertyChanged("OrderID")
            End Set
        End Property
        
        ''' <summary>
        ''' CollectionQuantity and DeliveryQuantity are stored independently. Nothing in this class
        ''' compares them or limits their range, so negative or mismatched counts pass through
        ''' unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=8)>  _
        Public Property CollectionQuantity() As System.Nullable(Of Integer)
            Get
                Return Me.collectionQuantityField
            End Get
            Set
                Me.collectionQuantityField = value
                Me.RaisePropertyChanged("CollectionQuantity")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=9)>  _
        Public Property DeliveryQuantity() As System.Nullable(Of Integer)
            Get
                Return Me.deliveryQuantityField
            End Get
            Set
                Me.deliveryQuantityField = value
                Me.RaisePropertyChanged("DeliveryQuantity")
            End Set
        End Property
        
        ''' <summary>
        ''' Handlers attached by consumers receive this object as sender and the property name in
        ''' the event args, matching the INotifyPropertyChanged contract used by data binding.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected so derived classes can raise the event for their own properties. With no
        ''' handler attached, RaiseEvent does nothing. The name passed in is a string literal, so
        ''' renaming a property without also changing its literal leaves listeners watching the old
        ''' name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds one checklist line: an optional link to its header, the item text, an optional order
    ''' ID, collection and delivery quantities, and a collection image and a delivery image as raw
    ''' bytes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJobCheckListDetail
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A plain Integer, so an unset ID reads as 0 and is still written to the XML.
        ''' </summary>
        Private moveManMobileJobCheckListDetailIDField As Integer
        
        ''' <summary>
        ''' Nullable, so a detail line can be serialized with no header ID. In that case the element
        ''' is written with xsi:nil, and the line has no link to any tblMoveManMobileJobCheckList.
        ''' </summary>
        Private moveManMobileJobCheckListIDField As System.Nullable(Of Integer)
        
        Private checkListItemField As String
        
        Private orderIDField As System.Nullable(Of Integer)
        
        Private collectionQuantityField As System.Nullable(Of Integer)
        
        Private deliveryQuantityField As System.Nullable(Of Integer)
        
        Private collectionImageField() As Byte
        
        Private deliveryImageField() As Byte
        
        ''' <summary>
        ''' Orders here run from 0 to 7. The six scalar fields come first and the two image payloads
        ''' come last in the element sequence.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileJobCheckListDetailID() As Integer
            Get
                Return Me.moveManMobileJobCheckListDetailIDField
            End Get
            Set
                Me.moveManMobileJobCheckListDetailIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobCheckListDetailID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property MoveManMobileJobCheckListID() As System.Nullable(Of Integer)
            Get
                Return Me.moveManMobileJobCheckListIDField
            End Get
            Set
                Me.moveManMobileJobCheckListIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobCheckListID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property CheckListItem() As String
            Get
                Return Me.checkListItemField
            End Get
            Set
                Me.checkListItemField = value
                Me.RaisePropertyChanged("CheckListItem")
            End Set
        End Property
        
        ''' <summary>
        ''' Same name and Nullable(Of Integer) type as OrderID on vwAssignedPeople and
        ''' tblMoveManMobileJobCheckListDefault, so values can be assigned across these classes
        ''' without conversion.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
        Public Property OrderID() As System.Nullable(Of Integer)
            Get
                Return Me.orderIDField
            End Get
            Set
                Me.orderIDField = value
                Me.RaisePropertyChanged("OrderID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
        Public Property CollectionQuantity() As System.Nullable(Of Integer)
            Get
                Return Me.collectionQuantityField
            End Get
            Set
                Me.collectionQuantityField = value
                Me.RaisePropertyChanged("CollectionQuantity")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
        Public Property DeliveryQuantity() As System.Nullable(Of Integer)
            Get
                Return Me.deliveryQuantityField
            End Get
            Set
                Me.deliveryQuantityField = value
                Me.RaisePropertyChanged("DeliveryQuantity")
            End Set
        End Property
        
        ''' <summary>
        ''' DataType base64Binary makes the serializer write the bytes as base64 text, four
        ''' characters for every three bytes. For example, a 3,000-byte image becomes 4,000
        ''' characters. A Nothing array is left out of the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=6)>  _
        Public Property CollectionImage() As Byte()
            Get
                ' Returns the stored array itself, not a copy. Changing its contents through the
                ' returned reference alters the stored image without raising PropertyChanged.
                Return Me.collectionImageField
            End Get
            Set
                Me.collectionImageField = value
                Me.RaisePropertyChanged("CollectionImage")
            End Set
        End Property
        
        ''' <summary>
        ''' Encoded the same way as CollectionImage. Both images travel inside the same detail
        ''' element, so a line carrying two large images produces a correspondingly large message.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", Order:=7)>  _
        Public Property DeliveryImage() As Byte()
            Get
                Return Me.deliveryImageField
            End Get
            Set
                Me.deliveryImageField = value
                Me.RaisePropertyChanged("DeliveryImage")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries only a company ID and a job reference. Both also appear on
    ''' tblMoveManMobileJobCheckList, but at Order 1 and 2 there and at 0 and 1 here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblCustomMoveManMobileJobCheckList
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' MoverCompanyID is a plain Integer here, so it is always written and reads as 0 if it was
        ''' never set. On tblMoveManMobileJobCheckList the same name is Nullable(Of Integer).
        ''' </summary>
        Private moverCompanyIDField As Integer
        
        ''' <summary>
        ''' JobRefID is a String in all four classes that carry it, so it can be copied between them
        ''' without conversion. A Nothing value is omitted from the XML.
        ''' </summary>
        Private jobRefIDField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoverCompanyID() As Integer
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property JobRefID() As String
            Get
                Return Me.jobRefIDField
            End Get
            Set
                Me.jobRefIDField = value
                Me.RaisePropertyChanged("JobRefID")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Checklist header for one job and employee. Detail lines point back to it through
    ''' MoveManMobileJobCheckListID.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJobCheckList
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' A plain Integer, so a header always writes an ID, which is 0 when unset. Detail lines
        ''' hold the matching value in a Nullable(Of Integer). Assigning from here to there widens
        ''' implicitly; going the other way needs a HasValue check.
        ''' </summary>
        Private moveManMobileJobCheckListIDField As Integer
        
        ''' <summary>
        ''' Copying this into an Integer MoverCompanyID needs an explicit step. Option Strict
        ''' forbids the implicit narrowing, and reading Value throws when no ID is present.
        ''' </summary>
        Private moverCompanyIDField As System.Nullable(Of Integer)
        
        Private jobRefIDField As String
        
        Private employeeNameField As String
        
        Private employeeCodeField As String
        
        Private workstationFromField As String
        
        Private workstationToField As String
        
        ''' <summary>
        ''' Orders 0 to 6 place the ID first, then company, job, employee and the two workstation
        ''' fields.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileJobCheckListID() As Integer
            Get
                Return Me.moveManMobileJobCheckListIDField
            End Get
            Set
                Me.moveManMobileJobCheckListIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobCheckListID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
        Public Property MoverCompanyID() As System.Nullable(Of Integer)
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property JobRefID() As String
            Get
                Return Me.jobRefIDField
            End Get
            Set
                Me.jobRefIDField = value
                Me.RaisePropertyChanged("JobRefID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property EmployeeName() As String
            Get
                Return Me.employeeNameField
            End Get
            Set
                Me.employeeNameField = value
                Me.RaisePropertyChanged("EmployeeName")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property EmployeeCode() As String
            Get
                Return Me.employeeCodeField
            End Get
            Set
                Me.employeeCodeField = value
                Me.RaisePropertyChanged("EmployeeCode")
            End Set
        End Property
        
        ''' <summary>
        ''' WorkstationFrom and WorkstationTo are plain strings with no check on their content.
        ''' Either may be Nothing, in which case its element is omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property WorkstationFrom() As String
            Get
                Return Me.workstationFromField
            End Get
            Set
                Me.workstationFromField = value
                Me.RaisePropertyChanged("WorkstationFrom")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
        Public Property WorkstationTo() As String
            Get
                Return Me.workstationToField
            End Get
            Set
                Me.workstationToField = value
                Me.RaisePropertyChanged("WorkstationTo")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Carries a company ID and job reference together with the item fields of a checklist line
    ''' (CheckListItem, OrderID), but no quantities, images or header link.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJobCheckListDefault
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private moveManMobileJobCheckListDefaultIDField As Integer
        
        ''' <summary>
        ''' A plain Integer, unlike the nullable MoverCompanyID on the header and on
        ''' vwAssignedPeople, so an unset company reads as 0 and is written as 0.
        ''' </summary>
        Private moverCompanyIDField As Integer
        
        Private jobRefIDField As String
        
        Private checkListItemField As String
        
        Private orderIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor. No constructor is declared in
        ''' any of these classes, so the default one fulfills that requirement.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileJobCheckListDefaultID() As Integer
            Get
                Return Me.moveManMobileJobCheckListDefaultIDField
            End Get
            Set
                Me.moveManMobileJobCheckListDefaultIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobCheckListDefaultID")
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
        Public Property JobRefID() As String
            Get
                Return Me.jobRefIDField
            End Get
            Set
                Me.jobRefIDField = value
                Me.RaisePropertyChanged("JobRefID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property CheckListItem() As String
            Get
                Return Me.checkListItemField
            End Get
            Set
                Me.checkListItemField = value
                Me.RaisePropertyChanged("CheckListItem")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
        Public Property OrderID() As System.Nullable(Of Integer)
            Get
                Return Me.orderIDField
            End Get
            Set
                Me.orderIDField = value
                Me.RaisePropertyChanged("OrderID")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' All five properties are Strings, including the question ID, the score and MoverCompanyID.
    ''' The XML therefore carries them as text, and any numeric use requires the caller to parse
    ''' them; that parse fails on non-numeric text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblCustomJobQuestion
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' The XML element name is taken from the property name, so renaming this property changes
        ''' the element the serializer reads and writes.
        ''' </summary>
        Private quailtyControlQuestionIDField As String
        
        Private jobQualityControlQuestionField As String
        
        Private jobQualityControlAnswerField As String
        
        Private jobQualityControlAnswerScoreField As String
        
        Private moverCompanyIDField As String
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property QuailtyControlQuestionID() As String
            Get
                Return Me.quailtyControlQuestionIDField
            End Get
            Set
                Me.quailtyControlQuestionIDField = value
                Me.RaisePropertyChanged("QuailtyControlQuestionID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property JobQualityControlQuestion() As String
            Get
                Return Me.jobQualityControlQuestionField
            End Get
            Set
                Me.jobQualityControlQuestionField = value
                Me.RaisePropertyChanged("JobQualityControlQuestion")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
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
        ''' A score of 4 travels as the text "4". The class performs no range or format check, and
        ''' Nothing omits the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
        Public Property JobQualityControlAnswerScore() As String
            Get
                Return Me.jobQualityControlAnswerScoreField
            End Get
            Set
                Me.jobQualityControlAnswerScoreField = value
                Me.RaisePropertyChanged("JobQualityControlAnswerScore")
            End Set
        End Property
        
        ''' <summary>
        ''' MoverCompanyID is a String here and in tblCustomMoveManMobileJobDamge, an Integer or
        ''' Nullable(Of Integer) in the other classes. Under Option Strict, copying between them
        ''' requires an explicit conversion or parse.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property MoverCompanyID() As String
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Holds a description, image data as text, an Integer Type, and company, job date and damage
    ''' IDs as Strings.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblCustomMoveManMobileJobDamge
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        Private descriptionField As String
        
        ''' <summary>
        ''' ImageData is a String, so the serializer writes it out as given with no base64
        ''' conversion. This differs from the Byte() image properties on
        ''' tblMoveManMobileJobCheckListDetail, which are base64-encoded.
        ''' </summary>
        Private imageDataField As String
        
        ''' <summary>
        ''' A plain Integer, so an unset Type reads as 0 and is always written. The class attaches
        ''' no meaning to particular values.
        ''' </summary>
        Private typeField As Integer
        
        Private moverCompanyIDField As String
        
        Private jobDateIDField As String
        
        Private jobDamageIDField As String
        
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
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property ImageData() As String
            Get
                Return Me.imageDataField
            End Get
            Set
                ' The string is stored exactly as given. Nothing here checks its length or
                ' encoding, and Nothing omits the element from the XML.
                Me.imageDataField = value
                Me.RaisePropertyChanged("ImageData")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property Type() As Integer
            Get
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
                Me.RaisePropertyChanged("Type")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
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
        ''' JobDateID and JobDamageID are Strings, so IDs arrive as text. Leading zeros or spaces
        ''' are kept exactly as sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JobDateID() As String
            Get
                Return Me.jobDateIDField
            End Get
            Set
                Me.jobDateIDField = value
                Me.RaisePropertyChanged("JobDateID")
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property JobDamageID() As String
            Get
                Return Me.jobDamageIDField
            End Get
            Set
                Me.jobDamageIDField = value
                Me.RaisePropertyChanged("JobDamageID")
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Every class declares its own event and helper because none of them shares a base class
        ''' beyond Object. A change to this pattern has to be made in each class separately.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
