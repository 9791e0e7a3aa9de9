' Defines six serializable data classes whose public properties map one-to-one onto XML elements,
' covering appointments, job dates, quality-control answers, job materials, jobs and
' mismatched-quantity rows. Each class keeps its data in private backing fields, and each property
' setter stores the value and then calls the class's own RaisePropertyChanged, which raises
' PropertyChanged to any listener. The XmlElement Order numbers fix the element sequence used by
' XmlSerializer, and IsNullable marks which nullable values are written as explicit nil elements.
' Option Strict and Option Explicit forbid implicit narrowing conversions and undeclared
' variables, so callers converting between these String, Integer, Short, Single and Date
' properties must do so explicitly.
Option Strict On
Option Explicit On


Namespace MoveManMobileWebService
    
    ''' <summary>
    ''' Appointment row whose eight values are all String, so nothing is parsed or validated when it
    ''' is set or deserialized. A value such as an ID or date arrives as whatever text was sent.
    ''' Note that MoverCompanyID is String here but Integer or Nullable(Of Integer) in the other
    ''' classes, so copying it across needs an explicit conversion under Option Strict.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblAllAppointments
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' String fields start as Nothing; a String property without IsNullable that is still
        ''' Nothing is left out of the serialized XML entirely rather than written as an empty
        ''' element.
        ''' </summary>
        Private moveManMobileIDField As String
        
        Private moverCompanyIDField As String
        
        ''' <summary>
        ''' Held as text, so sorting or comparing two appointment dates compares characters, not
        ''' calendar values; for example "10/01" sorts before "9/30".
        ''' </summary>
        Private appointmentDateField As String
        
        Private appointmentDetailsField As String
        
        ''' <summary>
        ''' These four upload and download markers are plain strings; any check on them has to
        ''' compare text, since no Boolean or Date conversion is done here.
        ''' </summary>
        Private moverUploadedField As String
        
        Private tabletDownloadedField As String
        
        Private tabletUploadedField As String
        
        Private moverDownloadedField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileID() As String
            Get
                Return Me.moveManMobileIDField
            End Get
            Set
                ' The setter assigns before raising the event, so a listener that reads the
                ' property inside its handler already sees the new value.
                Me.moveManMobileIDField = value
                ' No equality check precedes the raise, so assigning the same value twice raises
                ' PropertyChanged twice.
                Me.RaisePropertyChanged("MoveManMobileID")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        ''' Listeners attach here; RaiseEvent in Visual Basic does nothing when no handler is
        ''' attached, so setters work on instances nobody observes, such as ones freshly created by
        ''' the deserializer.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Shared by every setter in the class; the name passed in must match the property name
        ''' exactly, because listeners use it to decide which value to re-read. Being Protected, a
        ''' derived class can also call it.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJobDate
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Job-date row with four Integer IDs and four non-nullable Date times. An ID that was
        ''' never set reads and serializes as 0, which cannot be told apart from a real 0.
        ''' </summary>
        Private moveManMobileJobDateIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private jobIDField As Integer
        
        Private jobDateIDField As Integer
        
        ''' <summary>
        ''' The four time fields are non-nullable, so an unset time holds Date.MinValue and is still
        ''' written out, for example as 0001-01-01T00:00:00, instead of being omitted.
        ''' </summary>
        Private timeDepotField As Date
        
        Private timeStartField As Date
        
        Private timeFinishField As Date
        
        Private timeFinishDepotField As Date
        
        ''' <summary>
        ''' Nullable, unlike the four times above; with IsNullable on the property, Nothing is
        ''' written as an element marked xsi:nil rather than dropped, and such an element reads back
        ''' as Nothing.
        ''' </summary>
        Private moverUpdatedField As System.Nullable(Of Date)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileJobDateID() As Integer
            Get
                Return Me.moveManMobileJobDateIDField
            End Get
            Set
                Me.moveManMobileJobDateIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobDateID")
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
        Public Property JobID() As Integer
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
                Me.RaisePropertyChanged("JobID")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property TimeDepot() As Date
            Get
                Return Me.timeDepotField
            End Get
            Set
                ' Every Date setter stores the value exactly as given, including its Kind, so the
                ' time zone meaning of the value is whatever the caller supplied.
                Me.timeDepotField = value
                Me.RaisePropertyChanged("TimeDepot")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJobQualityControl
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Quality-control answer row; only JobQualityControlID is non-nullable, so the other
        ''' numeric values can be absent, and that absence survives a round trip through XML as nil
        ''' elements.
        ''' </summary>
        Private jobQualityControlIDField As Integer
        
        Private jobIDField As System.Nullable(Of Integer)
        
        Private moverCompanyIDField As System.Nullable(Of Integer)
        
        ''' <summary>
        ''' The property keeps this spelling, and because no ElementName is given the XML element
        ''' carries the same spelling; renaming the property would change the element name and stop
        ''' matching existing XML.
        ''' </summary>
        Private quailtyControlQuestionIDField As System.Nullable(Of Integer)
        
        Private jobQualityControlQuestionField As String
        
        Private jobQualityControlAnswerField As String
        
        ''' <summary>
        ''' Nothing here means no score was recorded, which differs from a score of 0; code
        ''' totalling scores has to skip or handle Nothing explicitly.
        ''' </summary>
        Private jobQualityControlAnswerScoreField As System.Nullable(Of Integer)
        
        Private moverUpdatedField As System.Nullable(Of Date)
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
        Public Property JobQualityControlQuestion() As String
            Get
                ' The question and answer text are plain Strings without IsNullable, so a Nothing
                ' value is omitted from the XML while an empty string is written as an empty
                ' element.
                Return Me.jobQualityControlQuestionField
            End Get
            Set
                Me.jobQualityControlQuestionField = value
                Me.RaisePropertyChanged("JobQualityControlQuestion")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJobDateMaterial
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Material row with five Integer IDs, four Single quantities and a nullable update time.
        ''' Quantities are Single, so fractional amounts such as 2.5 are allowed.
        ''' </summary>
        Private moveManMobileJobDateMaterialIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private jobMaterialIDField As Integer
        
        Private jobDateIDField As Integer
        
        Private materialIDField As Integer
        
        ''' <summary>
        ''' Single holds about seven significant digits; 2.5 is stored exactly but 0.1 becomes
        ''' roughly 0.100000001, so equality tests between quantities can fail after arithmetic.
        ''' </summary>
        Private numberOfPurchasedField As Single
        
        Private numberOfSuppliedField As Single
        
        ''' <summary>
        ''' NumberOf sits between NumberOfSupplied and NumberOfReturned in the Order sequence; the
        ''' relation among the four quantities is not enforced here, so nothing stops returned
        ''' exceeding supplied.
        ''' </summary>
        Private numberOfField As Single
        
        Private numberOfReturnedField As Single
        
        ''' <summary>
        ''' Last element in the sequence at Order 9; as with the other classes, once any member
        ''' carries an Order every serialized member must, so a new property here needs its own
        ''' unique Order value.
        ''' </summary>
        Private moverUpdatedField As System.Nullable(Of Date)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileJobDateMaterialID() As Integer
            Get
                Return Me.moveManMobileJobDateMaterialIDField
            End Get
            Set
                Me.moveManMobileJobDateMaterialIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobDateMaterialID")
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
        Public Property JobMaterialID() As Integer
            Get
                Return Me.jobMaterialIDField
            End Get
            Set
                Me.jobMaterialIDField = value
                Me.RaisePropertyChanged("JobMaterialID")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
        Public Property NumberOfPurchased() As Single
            Get
                Return Me.numberOfPurchasedField
            End Get
            Set
                ' Each quantity setter accepts any Single, including negative values, NaN and
                ' infinity, and raises PropertyChanged without range checks.
                Me.numberOfPurchasedField = value
                Me.RaisePropertyChanged("NumberOfPurchased")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class tblMoveManMobileJob
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Job row holding container numbers, piece and case counts, notes and client feedback.
        ''' JobNotes and QualityClientFeedback come after MoverUpdated in the element sequence
        ''' because their Order values are 8 and 9.
        ''' </summary>
        Private moveManMobileJobIDField As Integer
        
        Private moverCompanyIDField As Integer
        
        Private jobIDField As Integer
        
        ''' <summary>
        ''' Container and seal numbers are Strings, so leading zeros and letters are kept exactly as
        ''' entered.
        ''' </summary>
        Private shippingContainerNoField As String
        
        Private containerSealNoField As String
        
        ''' <summary>
        ''' Short limits counts to -32768 through 32767; an XML value such as 40000 cannot be read
        ''' into this property, so deserializing that document fails.
        ''' </summary>
        Private numberPiecesField As System.Nullable(Of Short)
        
        ''' <summary>
        ''' Nullable with IsNullable, so an unknown count is sent as a nil element; reading it back
        ''' gives Nothing, not 0.
        ''' </summary>
        Private numberCasesField As System.Nullable(Of Short)
        
        Private moverUpdatedField As System.Nullable(Of Date)
        
        Private jobNotesField As String
        
        Private qualityClientFeedbackField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
        Public Property MoveManMobileJobID() As Integer
            Get
                Return Me.moveManMobileJobIDField
            End Get
            Set
                Me.moveManMobileJobIDField = value
                Me.RaisePropertyChanged("MoveManMobileJobID")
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
        Public Property JobID() As Integer
            Get
                Return Me.jobIDField
            End Get
            Set
                Me.jobIDField = value
                Me.RaisePropertyChanged("JobID")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
        Public Property JobNotes() As String
            Get
                Return Me.jobNotesField
            End Get
            Set
                ' Notes and feedback are free text with no length limit here; any limit must be
                ' applied by whatever stores them.
                Me.jobNotesField = value
                Me.RaisePropertyChanged("JobNotes")
            End Set
        End Property
        
        '''<remarks/>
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
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")>  _
    Public Class vwMismatchedQuantity
        Inherits Object
        Implements System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Row of mismatched collection and delivery quantities, made up only of a nullable company
        ''' ID, three Strings and two nullable counts. It has no ID property of its own, so rows can
        ''' be told apart only by their values.
        ''' </summary>
        Private moverCompanyIDField As System.Nullable(Of Integer)
        
        Private jobRefIDField As String
        
        Private employeeNameField As String
        
        Private checkListItemField As String
        
        ''' <summary>
        ''' Both counts can be Nothing; in Visual Basic, comparing two Nullable(Of Integer) values
        ''' with = or &lt;&gt; yields Nothing when either side is Nothing. For example, collection 5
        ''' against delivery Nothing does not evaluate to True, so a check for a mismatch must test
        ''' HasValue first.
        ''' </summary>
        Private collectionQuantityField As System.Nullable(Of Integer)
        
        Private deliveryQuantityField As System.Nullable(Of Integer)
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
        Public Property MoverCompanyID() As System.Nullable(Of Integer)
            Get
                Return Me.moverCompanyIDField
            End Get
            Set
                Me.moverCompanyIDField = value
                Me.RaisePropertyChanged("MoverCompanyID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
        Public Property JobRefID() As String
            Get
                ' JobRefID is a String, unlike the Integer JobID in the other classes, so joining
                ' these rows to job rows needs an explicit conversion or a text match.
                Return Me.jobRefIDField
            End Get
            Set
                Me.jobRefIDField = value
                Me.RaisePropertyChanged("JobRefID")
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
        Public Property EmployeeName() As String
            Get
                Return Me.employeeNameField
            End Get
            Set
                Me.employeeNameField = value
                Me.RaisePropertyChanged("EmployeeName")
            End Set
        End Property
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        
        '''<remarks/>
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
        ''' Raised after each assignment to any of the six properties.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Builds a new PropertyChangedEventArgs on each call and passes this row as the sender, so
        ''' one handler can serve many rows and tell them apart by the sender.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
End Namespace
