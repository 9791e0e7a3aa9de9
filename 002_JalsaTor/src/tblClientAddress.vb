' Maps one row of dbo.tblClientAddress to an object for LINQ to SQL, with one property per column.
' Each setter compares the new value with its private field and, only when they differ, calls
' SendPropertyChanging, writes the field, then calls SendPropertyChanged with the property name. A
' DataContext subscribed to those events learns which entities to include in SubmitChanges. When
' LINQ to SQL loads rows it writes the fields named by each Storage argument directly, so loading
' raises no events. Every column has UpdateCheck.Never, so on update and delete only the
' rowversion column upsize_ts is checked for conflicts.
Imports system.data.linq.mapping
Imports System.ComponentModel

''' <summary>
''' LINQ to SQL builds its SELECT, INSERT, UPDATE and DELETE statements against this
''' schema-qualified name, so it must match the table in the database.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblClientAddress")>  _
Public Class tblClientAddress
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared instance serves every entity and every property. The changing event carries no
    ''' property name, so nothing in the arguments differs between calls and no new object is needed
    ''' per set.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    ''' <summary>
    ''' Holds the identity value. It is 0 on a new object until an insert reads the generated key
    ''' back into this field.
    ''' </summary>
    Private _ClientAddressID As Integer

    ''' <summary>
    ''' A Nullable field of Nothing is written to the database as SQL NULL, and a NULL column loads
    ''' back as Nothing.
    ''' </summary>
    Private _ClientID As System.Nullable(Of Integer)

    Private _QuoteID As System.Nullable(Of Integer)

    Private _AddressType As String

    Private _CompanyName As String

    Private _Title As String

    Private _Firstname As String

    Private _Surname As String

    Private _Position As String

    Private _Address1 As String

    Private _Address2 As String

    Private _Address3 As String

    Private _Address4 As String

    Private _Postcode As String

    Private _CountryID As System.Nullable(Of Integer)

    Private _Zone As String

    Private _Telephone As String

    Private _Mobile As String

    Private _Fax As String

    Private _Email As String

    Private _Directions As String

    Private _BuildingType As String

    Private _Access As String

    Private _Parking As String

    Private _Notes As String

    Private _SelectAddress As System.Nullable(Of Boolean)

    Private _UseJobAddress As System.Nullable(Of Boolean)

    ''' <summary>
    ''' This field is written by LINQ to SQL itself after inserts and updates. Code that only reads
    ''' or saves an address has no reason to set it.
    ''' </summary>
    Private _upsize_ts As System.Data.Linq.Binary

    ''' <summary>
    ''' Nothing in this class assigns this field. The mapping does not mark it as generated by the
    ''' database, so whatever it holds when SubmitChanges runs is sent in the INSERT.
    ''' </summary>
    Private _rowguid As System.Guid

    Private _AllowWebAccess As System.Nullable(Of Boolean)

    Private _WebPassword As String

    Private _Subscribe As System.Nullable(Of Boolean)

    Private _SubDate As System.Nullable(Of Date)

    Private _SendWebStorageEmail As System.Nullable(Of Boolean)

    Private _CantOrderWebStorageItems As System.Nullable(Of Boolean)

    Private _WebUsername As String

    Private _CCInvoices As System.Nullable(Of Boolean)

    ''' <summary>
    ''' The constructor sets no defaults. Strings and Nullable fields start as Nothing, which is
    ''' stored as NULL unless a setter runs before the insert.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' This is the primary key. IsDbGenerated keeps it out of the INSERT column list, and
    ''' AutoSync.OnInsert copies the new identity back into _ClientAddressID after the insert.
    ''' Because that copy goes through the Storage field, no change events fire for it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientAddressID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientAddressID() As Integer
        Get
            Return Me._ClientAddressID
        End Get
        Set(value As Integer)
            ' Plain Integer comparison. Setting 42 when the field already holds 42 is skipped
            ' entirely, so no events fire and the entity is not marked as changed by this
            ' property.
            If ((Me._ClientAddressID = value)  _
                        = false) Then
                ' Changing must come before the assignment so a tracking DataContext can capture
                ' the original values first. Changed comes after so that listeners read the new
                ' value.
                Me.SendPropertyChanging
                Me._ClientAddressID = value
                Me.SendPropertyChanged("ClientAddressID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' ClientID has no foreign-key association in this class, so setting it changes only the stored
    ''' number.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientID
        End Get
        Set(value As System.Nullable(Of Integer))
            ' Nullable.Equals treats two Nothing values as equal and compares the values when both
            ' are set. Going from Nothing to 0 counts as a change and raises both events, while 7
            ' to 7 raises none.
            If (Me._ClientID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientID = value
                Me.SendPropertyChanged("ClientID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_QuoteID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property QuoteID() As System.Nullable(Of Integer)
        Get
            Return Me._QuoteID
        End Get
        Set(value As System.Nullable(Of Integer))
            If (Me._QuoteID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._QuoteID = value
                Me.SendPropertyChanged("QuoteID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter does not check length. The 50-character limit is enforced only by the column when
    ''' the row is saved.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AddressType() As String
        Get
            Return Me._AddressType
        End Get
        Set(value As String)
            ' The shared String.Equals accepts Nothing on either side and compares ordinally with
            ' case sensitivity. "Smith" over "smith" is a change, and so is "" over Nothing,
            ' because an empty string is not equal to Nothing here.
            If (String.Equals(Me._AddressType, value) = false) Then
                Me.SendPropertyChanging
                Me._AddressType = value
                Me.SendPropertyChanged("AddressType")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyName", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set(value As String)
            If (String.Equals(Me._CompanyName, value) = false) Then
                Me.SendPropertyChanging
                Me._CompanyName = value
                Me.SendPropertyChanged("CompanyName")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This column allows only 15 characters, fewer than the 50 of the name fields around it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Title", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(value As String)
            If (String.Equals(Me._Title, value) = false) Then
                Me.SendPropertyChanging
                Me._Title = value
                Me.SendPropertyChanged("Title")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Firstname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Firstname() As String
        Get
            Return Me._Firstname
        End Get
        Set(value As String)
            If (String.Equals(Me._Firstname, value) = false) Then
                Me.SendPropertyChanging
                Me._Firstname = value
                Me.SendPropertyChanged("Firstname")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Surname() As String
        Get
            Return Me._Surname
        End Get
        Set(value As String)
            If (String.Equals(Me._Surname, value) = false) Then
                Me.SendPropertyChanging
                Me._Surname = value
                Me.SendPropertyChanged("Surname")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Position", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Position() As String
        Get
            Return Me._Position
        End Get
        Set(value As String)
            If (String.Equals(Me._Position, value) = false) Then
                Me.SendPropertyChanging
                Me._Position = value
                Me.SendPropertyChanged("Position")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address1() As String
        Get
            Return Me._Address1
        End Get
        Set(value As String)
            If (String.Equals(Me._Address1, value) = false) Then
                Me.SendPropertyChanging
                Me._Address1 = value
                Me.SendPropertyChanged("Address1")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address2", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address2() As String
        Get
            Return Me._Address2
        End Get
        Set(value As String)
            If (String.Equals(Me._Address2, value) = false) Then
                Me.SendPropertyChanging
                Me._Address2 = value
                Me.SendPropertyChanged("Address2")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address3", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address3() As String
        Get
            Return Me._Address3
        End Get
        Set(value As String)
            If (String.Equals(Me._Address3, value) = false) Then
                Me.SendPropertyChanging
                Me._Address3 = value
                Me.SendPropertyChanged("Address3")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address4", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address4() As String
        Get
            Return Me._Address4
        End Get
        Set(value As String)
            If (String.Equals(Me._Address4, value) = false) Then
                Me.SendPropertyChanging
                Me._Address4 = value
                Me.SendPropertyChanged("Address4")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This column holds at most 8 characters, counting any space inside the value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Postcode", DbType:="NVarChar(8)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Postcode() As String
        Get
            Return Me._Postcode
        End Get
        Set(value As String)
            If (String.Equals(Me._Postcode, value) = false) Then
                Me.SendPropertyChanging
                Me._Postcode = value
                Me.SendPropertyChanged("Postcode")
            End If
        End Set
    End Property

    ''' <summary>
    ''' CountryID is a bare number with no association in this class. Any check that it refers to an
    ''' existing country happens in the database, if at all.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CountryID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CountryID() As System.Nullable(Of Integer)
        Get
            Return Me._CountryID
        End Get
        Set(value As System.Nullable(Of Integer))
            If (Me._CountryID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CountryID = value
                Me.SendPropertyChanged("CountryID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Zone is free text up to 50 characters and has no link to any other table in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zone", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Zone() As String
        Get
            Return Me._Zone
        End Get
        Set(value As String)
            If (String.Equals(Me._Zone, value) = false) Then
                Me.SendPropertyChanging
                Me._Zone = value
                Me.SendPropertyChanged("Zone")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telephone", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Telephone() As String
        Get
            Return Me._Telephone
        End Get
        Set(value As String)
            If (String.Equals(Me._Telephone, value) = false) Then
                Me.SendPropertyChanging
                Me._Telephone = value
                Me.SendPropertyChanged("Telephone")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mobile", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Mobile() As String
        Get
            Return Me._Mobile
        End Get
        Set(value As String)
            If (String.Equals(Me._Mobile, value) = false) Then
                Me.SendPropertyChanging
                Me._Mobile = value
                Me.SendPropertyChanged("Mobile")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set(value As String)
            If (String.Equals(Me._Fax, value) = false) Then
                Me.SendPropertyChanging
                Me._Fax = value
                Me.SendPropertyChanged("Fax")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set(value As String)
            If (String.Equals(Me._Email, value) = false) Then
                Me.SendPropertyChanging
                Me._Email = value
                Me.SendPropertyChanged("Email")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NText has no length limit at this layer, unlike the NVarChar columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Directions", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Directions() As String
        Get
            Return Me._Directions
        End Get
        Set(value As String)
            If (String.Equals(Me._Directions, value) = false) Then
                Me.SendPropertyChanging
                Me._Directions = value
                Me.SendPropertyChanged("Directions")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BuildingType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BuildingType() As String
        Get
            Return Me._BuildingType
        End Get
        Set(value As String)
            If (String.Equals(Me._BuildingType, value) = false) Then
                Me.SendPropertyChanging
                Me._BuildingType = value
                Me.SendPropertyChanged("BuildingType")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Access and Parking are independent free-text columns of up to 50 characters each, with the
    ''' same change test as every other string.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Access", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Access() As String
        Get
            Return Me._Access
        End Get
        Set(value As String)
            If (String.Equals(Me._Access, value) = false) Then
                Me.SendPropertyChanging
                Me._Access = value
                Me.SendPropertyChanged("Access")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Parking", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Parking() As String
        Get
            Return Me._Parking
        End Get
        Set(value As String)
            If (String.Equals(Me._Parking, value) = false) Then
                Me.SendPropertyChanging
                Me._Parking = value
                Me.SendPropertyChanged("Parking")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Notes is NText like Directions, so its length is not limited here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Notes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Notes() As String
        Get
            Return Me._Notes
        End Get
        Set(value As String)
            If (String.Equals(Me._Notes, value) = false) Then
                Me.SendPropertyChanging
                Me._Notes = value
                Me.SendPropertyChanged("Notes")
            End If
        End Set
    End Property

    ''' <summary>
    ''' A nullable Bit gives three states: True, False and Nothing. Code reading the property has to
    ''' decide how to treat Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SelectAddress", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SelectAddress() As System.Nullable(Of Boolean)
        Get
            Return Me._SelectAddress
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._SelectAddress.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SelectAddress = value
                Me.SendPropertyChanged("SelectAddress")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseJobAddress", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UseJobAddress() As System.Nullable(Of Boolean)
        Get
            Return Me._UseJobAddress
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._UseJobAddress.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UseJobAddress = value
                Me.SendPropertyChanged("UseJobAddress")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This is a rowversion column. IsVersion makes LINQ to SQL include it in the WHERE clause of
    ''' each UPDATE and DELETE, and AutoSync.Always reads the new value back after every insert and
    ''' update. If another process has changed the row since it was loaded, the version no longer
    ''' matches and SubmitChanges reports a change conflict.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(value As System.Data.Linq.Binary)
            ' Object.Equals deals with Nothing on either side before handing the comparison to
            ' Binary's own Equals.
            If (Object.Equals(Me._upsize_ts, value) = false) Then
                Me.SendPropertyChanging
                Me._upsize_ts = value
                Me.SendPropertyChanged("upsize_ts")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The NOT NULL column and the non-nullable Guid mean a value is always sent on insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set(value As System.Guid)
            ' Guid equality compares the full value, so any differing part counts as a change.
            If ((Me._rowguid = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._rowguid = value
                Me.SendPropertyChanged("rowguid")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AllowWebAccess", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AllowWebAccess() As System.Nullable(Of Boolean)
        Get
            Return Me._AllowWebAccess
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._AllowWebAccess.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AllowWebAccess = value
                Me.SendPropertyChanged("AllowWebAccess")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The setter stores the value exactly as it is passed. The column limits it to 25 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WebPassword", DbType:="NVarChar(25)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property WebPassword() As String
        Get
            Return Me._WebPassword
        End Get
        Set(value As String)
            If (String.Equals(Me._WebPassword, value) = false) Then
                Me.SendPropertyChanging
                Me._WebPassword = value
                Me.SendPropertyChanged("WebPassword")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Subscribe and SubDate are stored separately, and nothing in this class keeps them consistent
    ''' with each other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Subscribe", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Subscribe() As System.Nullable(Of Boolean)
        Get
            Return Me._Subscribe
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._Subscribe.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Subscribe = value
                Me.SendPropertyChanged("Subscribe")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Nullable.Equals compares the two Date values when both are set. Setting Nothing over a date,
    ''' or a date over Nothing, raises both events.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SubDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SubDate() As System.Nullable(Of Date)
        Get
            Return Me._SubDate
        End Get
        Set(value As System.Nullable(Of Date))
            If (Me._SubDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SubDate = value
                Me.SendPropertyChanged("SubDate")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The remaining Bit columns follow the same three-state Nothing, True or False pattern as
    ''' SelectAddress.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SendWebStorageEmail", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SendWebStorageEmail() As System.Nullable(Of Boolean)
        Get
            Return Me._SendWebStorageEmail
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._SendWebStorageEmail.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SendWebStorageEmail = value
                Me.SendPropertyChanged("SendWebStorageEmail")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CantOrderWebStorageItems", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CantOrderWebStorageItems() As System.Nullable(Of Boolean)
        Get
            Return Me._CantOrderWebStorageItems
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._CantOrderWebStorageItems.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CantOrderWebStorageItems = value
                Me.SendPropertyChanged("CantOrderWebStorageItems")
            End If
        End Set
    End Property

    ''' <summary>
    ''' WebUsername allows 255 characters, far more than the 25 allowed for WebPassword.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WebUsername", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property WebUsername() As String
        Get
            Return Me._WebUsername
        End Get
        Set(value As String)
            If (String.Equals(Me._WebUsername, value) = false) Then
                Me.SendPropertyChanging
                Me._WebUsername = value
                Me.SendPropertyChanged("WebUsername")
            End If
        End Set
    End Property

    ''' <summary>
    ''' CCInvoices is the last mapped column and uses the same Nullable change test as the other Bit
    ''' properties.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CCInvoices", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CCInvoices() As System.Nullable(Of Boolean)
        Get
            Return Me._CCInvoices
        End Get
        Set(value As System.Nullable(Of Boolean))
            If (Me._CCInvoices.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CCInvoices = value
                Me.SendPropertyChanged("CCInvoices")
            End If
        End Set
    End Property

    ''' <summary>
    ''' For each declared event VB creates a hidden delegate field with Event appended to the name.
    ''' The Send methods below test those fields.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    ''' <summary>
    ''' Called by every setter before it writes a field. It is Overridable, so a derived class can
    ''' act before any column changes.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' The check reads the hidden PropertyChangingEvent field, so the event fires only when at
        ' least one handler is attached.
        If (Not (Me.PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If

    End Sub

    ''' <summary>
    ''' Called by every setter after it writes a field, passing the property name as a literal that
    ''' must match the property for binding listeners to react.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(propertyName As [String])
        If (Not (Me.PropertyChangedEvent) Is Nothing) Then
            ' Unlike the changing event, a new argument object is made per call because each call
            ' carries its own property name.
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If

    End Sub

End Class
