' Maps each row of the dbo.tblClient table to one object for LINQ to SQL, with one private field
' and one public property per column. Each property's ColumnAttribute names its backing field
' through Storage, so rows loaded from the database are written straight into the fields without
' raising events, while code that assigns through a property goes through its setter. Every setter
' compares the new value with the stored one and, only when they differ, calls
' SendPropertyChanging, stores the value, then calls SendPropertyChanged with the property name. A
' DataContext tracking the instance relies on that order to capture original values before the
' first edit, and conflict detection on update rests on the upsize_ts version column, since all
' other columns are marked UpdateCheck.Never.
Imports System.ComponentModel
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports System.Linq.Expressions


''' <summary>
''' LINQ to SQL reads this attribute to bind the class to the dbo.tblClient table; a Table(Of
''' tblClient) taken from a DataContext queries and writes that table, and only properties carrying
''' ColumnAttribute take part in the mapping, so a new public property without one is neither loaded
''' nor saved.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblClient")>  _
Public Class tblClient
    Inherits Object
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged
    
    ''' <summary>
    ''' Shared and created once, so every PropertyChanging raised by any instance passes this same
    ''' object with an empty property name; listeners learn that something on the sender is about to
    ''' change but not which member. LINQ to SQL's change tracker only needs that signal to snapshot
    ''' the entity before its first edit, and reusing one instance avoids an allocation on every
    ''' assignment.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)
    
    ''' <summary>
    ''' Starts at 0 on a new instance; after an insert the generated identity is written here
    ''' through the Storage mapping rather than through the ClientID setter, so no change events
    ''' accompany that write.
    ''' </summary>
    Private _ClientID As Integer
    
    ''' <summary>
    ''' Nullable(Of Integer) fields back Int columns that allow NULL; a field with no value is
    ''' written as NULL, which is a different stored value from 0.
    ''' </summary>
    Private _CompanyID As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' String fields start as Nothing, which LINQ to SQL sends as NULL; assigning a zero-length
    ''' string stores that instead, and the setters treat the two as different values.
    ''' </summary>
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
    
    Private _DirectionNotes As String
    
    Private _BuildingType As String
    
    Private _Access As String
    
    Private _Parking As String
    
    Private _EnquiryNotes As String
    
    Private _EntryDate As System.Nullable(Of Date)
    
    Private _TBEmployeeID As System.Nullable(Of Integer)
    
    Private _ClientCategoryID As System.Nullable(Of Integer)
    
    Private _ClientPropertyID As System.Nullable(Of Integer)
    
    Private _ClientSourceID As System.Nullable(Of Integer)
    
    Private _ClientReferralID As System.Nullable(Of Integer)
    
    Private _EmployeeID As System.Nullable(Of Integer)
    
    Private _AccountManagerID As System.Nullable(Of Integer)
    
    Private _AppDate As System.Nullable(Of Date)
    
    Private _AppTime As String
    
    Private _AppTimeFrom As System.Nullable(Of Date)
    
    Private _AppTimeTo As System.Nullable(Of Date)
    
    Private _RemovalPackDate As System.Nullable(Of Date)
    
    Private _RemovalDate As System.Nullable(Of Date)
    
    Private _RemovalDeliveryDate As System.Nullable(Of Date)
    
    Private _RemovalPeriod As String
    
    Private _DCompanyName As String
    
    Private _DTitle As String
    
    Private _DFirstname As String
    
    Private _DSurname As String
    
    Private _DPosition As String
    
    Private _DAddress1 As String
    
    Private _DAddress2 As String
    
    Private _DAddress3 As String
    
    Private _DAddress4 As String
    
    Private _DPostcode As String
    
    Private _DCountryID As System.Nullable(Of Integer)
    
    Private _DZone As String
    
    Private _DTelephone As String
    
    Private _DMobile As String
    
    Private _DFax As String
    
    Private _DEmail As String
    
    Private _DDirectionNotes As String
    
    Private _DBuildingType As String
    
    Private _DAccess As String
    
    Private _DParking As String
    
    Private _InvCompanyName As String
    
    Private _InvTitle As String
    
    Private _InvFirstname As String
    
    Private _InvSurname As String
    
    Private _InvPosition As String
    
    Private _InvAddress1 As String
    
    Private _InvAddress2 As String
    
    Private _InvAddress3 As String
    
    Private _InvAddress4 As String
    
    Private _InvPostcode As String
    
    Private _InvCountryID As System.Nullable(Of Integer)
    
    Private _InvZone As String
    
    Private _InvTelephone As String
    
    Private _InvMobile As String
    
    Private _InvFax As String
    
    Private _InvEmail As String
    
    Private _Selected As System.Nullable(Of Boolean)
    
    Private _UseAdd As System.Nullable(Of Boolean)
    
    Private _UseDAdd As System.Nullable(Of Boolean)
    
    Private _UseInvAdd As System.Nullable(Of Boolean)
    
    Private _RegularClient As System.Nullable(Of Boolean)
    
    Private _AccountRef As String
    
    Private _DepartmentID As System.Nullable(Of Integer)
    
    Private _ClientPassword As String
    
    Private _ConfidentialData As System.Nullable(Of Boolean)
    
    Private _WebAccess As System.Nullable(Of Boolean)
    
    Private _ClientFileStatus As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' Double backs the Float column, so the usual binary floating-point rounding applies, e.g. 0.1
    ''' plus 0.2 stored here is not exactly 0.3.
    ''' </summary>
    Private _CreditLimit As System.Nullable(Of Double)
    
    Private _TAXNumber As String
    
    Private _ParentClientID As System.Nullable(Of Integer)
    
    Private _ParentRefNumber As String
    
    ''' <summary>
    ''' Short backs a SmallInt column, so the range of -32768 to 32767 is enforced by the type
    ''' itself: converting a larger Integer to fill it overflows before the setter is reached.
    ''' </summary>
    Private _ExportUpdate As System.Nullable(Of Short)
    
    Private _OB10BuyerNumber As String
    
    Private _ClientSSN As String
    
    Private _ClientCurrencyID As System.Nullable(Of Integer)
    
    Private _ClientTAX_CODE As String
    
    Private _Salutation As String
    
    Private _AddedByAgentID As System.Nullable(Of Integer)
    
    Private _SendEmailInvoice As System.Nullable(Of Boolean)
    
    Private _RiskAssessment As System.Nullable(Of Boolean)
    
    Private _LastViewedDate As System.Nullable(Of Date)
    
    Private _LastViewedEmployeeID As System.Nullable(Of Integer)
    
    Private _LastEditDate As System.Nullable(Of Date)
    
    Private _LastEditEmployeeID As System.Nullable(Of Integer)
    
    Private _PassportRequired As System.Nullable(Of Boolean)
    
    Private _PhotoIDRequired As System.Nullable(Of Boolean)
    
    Private _ConfidentialNotes As String
    
    ''' <summary>
    ''' Holds the row version bytes; it stays Nothing on a new instance until an insert reads the
    ''' generated value back.
    ''' </summary>
    Private _upsize_ts As System.Data.Linq.Binary
    
    ''' <summary>
    ''' Non-nullable, unlike most fields, because its column is declared NOT NULL.
    ''' </summary>
    Private _rowguid As System.Guid
    
    Private _ClientOnHold As System.Nullable(Of Boolean)
    
    Private _DoNotMail As System.Nullable(Of Boolean)
    
    Private _ClientRatingID As System.Nullable(Of Integer)
    
    Private _DDSortCode As String
    
    Private _DDAccount As String
    
    ''' <summary>
    ''' Leaves every field at its type default; LINQ to SQL also needs this parameterless
    ''' constructor to create instances when it materializes query results.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' IsDbGenerated together with IDENTITY makes LINQ to SQL leave this column out of the INSERT
    ''' and, through AutoSync.OnInsert, read the generated number back into _ClientID afterwards, so
    ''' a new object reports 0 until SubmitChanges succeeds. As the primary key it is also the key
    ''' of the DataContext identity cache: two queries returning the same ClientID give back the
    ''' same instance, and LINQ to SQL refuses to submit a change to this member on a tracked
    ''' instance.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientID() As Integer
        Get
            Return Me._ClientID
        End Get
        Set
            ' A plain Integer compares with =, so assigning the current number, e.g. 42 over 42,
            ' raises no events and the tracker records no edit.
            If ((Me._ClientID = value)  _
                        = false) Then
                ' The changing notice must precede the store so a listener still sees the old
                ' value when it takes its snapshot; swapping these two lines would let the tracker
                ' record the new value as the original and miss the edit.
                Me.SendPropertyChanging
                Me._ClientID = value
                ' Raised only after the field holds the new value, so a handler that reads
                ' ClientID here gets the updated number.
                Me.SendPropertyChanged("ClientID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateCheck.Never keeps this column out of the WHERE clause LINQ to SQL builds for UPDATE
    ''' and DELETE, so a concurrent edit is not detected by comparing this column; detection falls
    ''' to upsize_ts alone.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CompanyID() As System.Nullable(Of Integer)
        Get
            Return Me._CompanyID
        End Get
        Set
            ' Nullable(Of Integer).Equals treats two empty values as equal and an empty value as
            ' unequal to any number: Nothing over Nothing raises nothing, while Nothing over 0, or
            ' 0 over Nothing, raises both events and marks the column for update.
            If (Me._CompanyID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CompanyID = value
                Me.SendPropertyChanged("CompanyID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(50) is only declared in the attribute; the setter accepts a string of any length,
    ''' so a 51-character value is stored in the field and fails only when the database receives it
    ''' on SubmitChanges.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyName", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set
            ' String.Equals is ordinal, case-sensitive and accepts Nothing on either side: "abc"
            ' replaced by "ABC" counts as a change, Nothing over Nothing does not, and Nothing
            ' over a zero-length string does.
            If (String.Equals(Me._CompanyName, value) = false) Then
                Me.SendPropertyChanging
                Me._CompanyName = value
                Me.SendPropertyChanged("CompanyName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(15) gives this column less room than the name columns beside it: a 16-character
    ''' title passes the setter and fails only at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Title", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set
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
        Set
            ' Trailing spaces take part in the comparison, so "ab " assigned over "ab" is a change
            ' that raises both events and causes an UPDATE.
            If (String.Equals(Me._Firstname, value) = false) Then
                Me.SendPropertyChanging
                Me._Firstname = value
                Me.SendPropertyChanged("Firstname")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Follows the same notification sequence as every other column; a handler that itself assigns
    ''' Surname inside PropertyChanged re-enters this setter, and the equality check ends that loop
    ''' as soon as the value stops changing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Surname() As String
        Get
            Return Me._Surname
        End Get
        Set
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
        Set
            If (String.Equals(Me._Position, value) = false) Then
                ' Only this path raises events; values loaded from the database bypass it through
                ' Storage, so the first notice a listener sees is the first edit after loading.
                Me.SendPropertyChanging
                Me._Position = value
                Me.SendPropertyChanged("Position")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The four address lines are independent NVarChar(50) columns; nothing here joins, trims or
    ''' orders them, so filling Address3 while Address2 is Nothing is stored exactly as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address1() As String
        Get
            Return Me._Address1
        End Get
        Set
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
        Set
            ' Each address line is compared and tracked on its own, so editing one line produces
            ' an UPDATE carrying only the columns that actually changed.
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
        Set
            If (String.Equals(Me._Address3, value) = false) Then
                Me.SendPropertyChanging
                Me._Address3 = value
                Me.SendPropertyChanged("Address3")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The last of the four lines follows the same 50-character limit, checked only by the database
    ''' at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address4", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address4() As String
        Get
            Return Me._Address4
        End Get
        Set
            If (String.Equals(Me._Address4, value) = false) Then
                Me.SendPropertyChanging
                Me._Address4 = value
                Me.SendPropertyChanged("Address4")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(8): a 9-character postcode, counting any inner space, is not shortened here and
    ''' fails only when submitted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Postcode", DbType:="NVarChar(8)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Postcode() As String
        Get
            Return Me._Postcode
        End Get
        Set
            If (String.Equals(Me._Postcode, value) = false) Then
                Me.SendPropertyChanging
                Me._Postcode = value
                Me.SendPropertyChanged("Postcode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Holds a bare Int; no association attribute in this class links it to another table, so no
    ''' related object is loaded or checked when it changes.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CountryID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CountryID() As System.Nullable(Of Integer)
        Get
            Return Me._CountryID
        End Get
        Set
            If (Me._CountryID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CountryID = value
                Me.SendPropertyChanged("CountryID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A free-text NVarChar(50) column; no list of allowed values is checked in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zone", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Zone() As String
        Get
            Return Me._Zone
        End Get
        Set
            If (String.Equals(Me._Zone, value) = false) Then
                Me.SendPropertyChanging
                Me._Zone = value
                Me.SendPropertyChanged("Zone")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(30) stored as text, so leading zeros, spaces and punctuation are kept exactly as
    ''' assigned, e.g. "020 7946 0000" stays 13 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telephone", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Telephone() As String
        Get
            Return Me._Telephone
        End Get
        Set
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
        Set
            ' An empty mobile number and Nothing are different values here, so switching between
            ' them raises both events and writes the column.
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
        Set
            ' Like the other phone-style columns the 30-character limit is enforced only by the
            ' database, not by this setter.
            If (String.Equals(Me._Fax, value) = false) Then
                Me.SendPropertyChanging
                Me._Fax = value
                Me.SendPropertyChanged("Fax")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No format check happens in the setter; any string is accepted here, and only values over 50
    ''' characters are refused, by the database at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If (String.Equals(Me._Email, value) = false) Then
                Me.SendPropertyChanging
                Me._Email = value
                Me.SendPropertyChanged("Email")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NText has no declared length, so unlike the NVarChar columns there is no fixed size at which
    ''' a long note fails. UpdateCheck.Never matters here as well: SQL Server cannot compare NText
    ''' with the equality operator, so including this column in an update check would break the
    ''' generated WHERE clause.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DirectionNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DirectionNotes() As String
        Get
            Return Me._DirectionNotes
        End Get
        Set
            ' Ordinal comparison of two long notes of equal length walks them character by
            ' character, so each assignment of a large note costs time in proportion to its
            ' length.
            If (String.Equals(Me._DirectionNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._DirectionNotes = value
                Me.SendPropertyChanged("DirectionNotes")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Free text limited to 50 characters; nothing here restricts it to a list of types.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BuildingType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property BuildingType() As String
        Get
            Return Me._BuildingType
        End Get
        Set
            If (String.Equals(Me._BuildingType, value) = false) Then
                Me.SendPropertyChanging
                Me._BuildingType = value
                Me.SendPropertyChanged("BuildingType")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Access", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Access() As String
        Get
            Return Me._Access
        End Get
        Set
            ' Assigned and tracked like every other string column; a value identical to the
            ' current one is ignored without notice.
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
        Set
            ' Parking shares the 50-character limit of the neighbouring free-text columns.
            If (String.Equals(Me._Parking, value) = false) Then
                Me.SendPropertyChanging
                Me._Parking = value
                Me.SendPropertyChanged("Parking")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Another NText column, so it also has no declared length and stays out of update checks.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EnquiryNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EnquiryNotes() As String
        Get
            Return Me._EnquiryNotes
        End Get
        Set
            If (String.Equals(Me._EnquiryNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._EnquiryNotes = value
                Me.SendPropertyChanged("EnquiryNotes")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SQL DateTime holds dates from 1753 onward with about 3 ms precision: Date.MinValue passes
    ''' the setter but is rejected on submit, and a value ending in 1 ms is rounded by the database,
    ''' so a later reload may not equal what was assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EntryDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EntryDate() As System.Nullable(Of Date)
        Get
            Return Me._EntryDate
        End Get
        Set
            ' DateTime equality compares ticks only, so a value that differs only in Kind, local
            ' versus UTC with the same ticks, counts as unchanged and raises no events.
            If (Me._EntryDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EntryDate = value
                Me.SendPropertyChanged("EntryDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Any Integer, negative included, is accepted; whether it matches a row elsewhere is left to
    ''' the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TBEmployeeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TBEmployeeID() As System.Nullable(Of Integer)
        Get
            Return Me._TBEmployeeID
        End Get
        Set
            If (Me._TBEmployeeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._TBEmployeeID = value
                Me.SendPropertyChanged("TBEmployeeID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No association attribute ties this ID to another class here, so it is read and written as a
    ''' plain number.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientCategoryID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientCategoryID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientCategoryID
        End Get
        Set
            If (Me._ClientCategoryID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientCategoryID = value
                Me.SendPropertyChanged("ClientCategoryID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Setting this ID to the value it already holds is skipped by the equality check, so the
    ''' column is not written again.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientPropertyID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientPropertyID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientPropertyID
        End Get
        Set
            If (Me._ClientPropertyID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientPropertyID = value
                Me.SendPropertyChanged("ClientPropertyID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A nullable Int, so Nothing clears the stored ID and is written as NULL at the next submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientSourceID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientSourceID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientSourceID
        End Get
        Set
            If (Me._ClientSourceID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientSourceID = value
                Me.SendPropertyChanged("ClientSourceID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same pattern as the other ID columns: compare, notify, store, notify.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientReferralID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientReferralID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientReferralID
        End Get
        Set
            If (Me._ClientReferralID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientReferralID = value
                Me.SendPropertyChanged("ClientReferralID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Another plain Int column; this class does not check it against AccountManagerID or any other
    ''' employee-style ID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeID() As System.Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set
            If (Me._EmployeeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._EmployeeID = value
                Me.SendPropertyChanged("EmployeeID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored independently of EmployeeID; the two may hold the same number or different ones.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountManagerID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccountManagerID() As System.Nullable(Of Integer)
        Get
            Return Me._AccountManagerID
        End Get
        Set
            If (Me._AccountManagerID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AccountManagerID = value
                Me.SendPropertyChanged("AccountManagerID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Holds a full DateTime; whatever time part is assigned is kept, since nothing here truncates
    ''' it to midnight.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AppDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AppDate() As System.Nullable(Of Date)
        Get
            Return Me._AppDate
        End Get
        Set
            If (Me._AppDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AppDate = value
                Me.SendPropertyChanged("AppDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Kept as text, separate from the DateTime columns AppTimeFrom and AppTimeTo; nothing in this
    ''' class keeps the text and the two times consistent.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AppTime", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AppTime() As String
        Get
            Return Me._AppTime
        End Get
        Set
            If (String.Equals(Me._AppTime, value) = false) Then
                Me.SendPropertyChanging
                Me._AppTime = value
                Me.SendPropertyChanged("AppTime")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class keeps AppTimeFrom earlier than AppTimeTo; each setter stores its value
    ''' on its own, so a From later than To is accepted.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AppTimeFrom", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AppTimeFrom() As System.Nullable(Of Date)
        Get
            Return Me._AppTimeFrom
        End Get
        Set
            If (Me._AppTimeFrom.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AppTimeFrom = value
                Me.SendPropertyChanged("AppTimeFrom")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AppTimeTo", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AppTimeTo() As System.Nullable(Of Date)
        Get
            Return Me._AppTimeTo
        End Get
        Set
            ' Compared by ticks like the other dates, so reassigning the same moment raises no
            ' events.
            If (Me._AppTimeTo.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AppTimeTo = value
                Me.SendPropertyChanged("AppTimeTo")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The three removal dates are independent columns; no ordering among pack, removal and
    ''' delivery dates is enforced here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RemovalPackDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RemovalPackDate() As System.Nullable(Of Date)
        Get
            Return Me._RemovalPackDate
        End Get
        Set
            If (Me._RemovalPackDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RemovalPackDate = value
                Me.SendPropertyChanged("RemovalPackDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A nullable DateTime; Nothing clears the stored date.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RemovalDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RemovalDate() As System.Nullable(Of Date)
        Get
            Return Me._RemovalDate
        End Get
        Set
            If (Me._RemovalDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RemovalDate = value
                Me.SendPropertyChanged("RemovalDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Shares the DateTime range limit, so a year before 1753 is accepted here and rejected only on
    ''' submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RemovalDeliveryDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RemovalDeliveryDate() As System.Nullable(Of Date)
        Get
            Return Me._RemovalDeliveryDate
        End Get
        Set
            If (Me._RemovalDeliveryDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RemovalDeliveryDate = value
                Me.SendPropertyChanged("RemovalDeliveryDate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Free text up to 50 characters, unrelated in this class to the three removal dates above it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RemovalPeriod", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RemovalPeriod() As String
        Get
            Return Me._RemovalPeriod
        End Get
        Set
            If (String.Equals(Me._RemovalPeriod, value) = false) Then
                Me.SendPropertyChanging
                Me._RemovalPeriod = value
                Me.SendPropertyChanged("RemovalPeriod")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The D-prefixed columns repeat the contact and address layout of the unprefixed ones with the
    ''' same sizes; they are separate fields with no copying between the two sets, so editing
    ''' Address1 leaves DAddress1 untouched.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DCompanyName", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DCompanyName() As String
        Get
            Return Me._DCompanyName
        End Get
        Set
            If (String.Equals(Me._DCompanyName, value) = false) Then
                Me.SendPropertyChanging
                Me._DCompanyName = value
                Me.SendPropertyChanged("DCompanyName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same 15-character limit as Title.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTitle", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DTitle() As String
        Get
            Return Me._DTitle
        End Get
        Set
            If (String.Equals(Me._DTitle, value) = false) Then
                Me.SendPropertyChanging
                Me._DTitle = value
                Me.SendPropertyChanged("DTitle")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Compared ordinally and case-sensitively like Firstname, with which it shares no value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DFirstname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DFirstname() As String
        Get
            Return Me._DFirstname
        End Get
        Set
            If (String.Equals(Me._DFirstname, value) = false) Then
                Me.SendPropertyChanging
                Me._DFirstname = value
                Me.SendPropertyChanged("DFirstname")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Tracked independently, so an UPDATE after editing only DSurname carries only this column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DSurname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DSurname() As String
        Get
            Return Me._DSurname
        End Get
        Set
            If (String.Equals(Me._DSurname, value) = false) Then
                Me.SendPropertyChanging
                Me._DSurname = value
                Me.SendPropertyChanged("DSurname")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Limited to 50 characters by the column type alone.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DPosition", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DPosition() As String
        Get
            Return Me._DPosition
        End Get
        Set
            If (String.Equals(Me._DPosition, value) = false) Then
                Me.SendPropertyChanging
                Me._DPosition = value
                Me.SendPropertyChanged("DPosition")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The four D-prefixed address lines mirror Address1 to Address4 and are not joined or trimmed
    ''' here either.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DAddress1", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DAddress1() As String
        Get
            Return Me._DAddress1
        End Get
        Set
            If (String.Equals(Me._DAddress1, value) = false) Then
                Me.SendPropertyChanging
                Me._DAddress1 = value
                Me.SendPropertyChanged("DAddress1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DAddress2", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DAddress2() As String
        Get
            Return Me._DAddress2
        End Get
        Set
            ' Each line is stored as given, including Nothing between filled lines.
            If (String.Equals(Me._DAddress2, value) = false) Then
                Me.SendPropertyChanging
                Me._DAddress2 = value
                Me.SendPropertyChanged("DAddress2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DAddress3", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DAddress3() As String
        Get
            Return Me._DAddress3
        End Get
        Set
            ' Same 50-character limit as the other address lines.
            If (String.Equals(Me._DAddress3, value) = false) Then
                Me.SendPropertyChanging
                Me._DAddress3 = value
                Me.SendPropertyChanged("DAddress3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DAddress4", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DAddress4() As String
        Get
            Return Me._DAddress4
        End Get
        Set
            ' Last D-prefixed address line; its change raises the same pair of events as the
            ' others.
            If (String.Equals(Me._DAddress4, value) = false) Then
                Me.SendPropertyChanging
                Me._DAddress4 = value
                Me.SendPropertyChanged("DAddress4")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(8), matching Postcode: a 9-character value fails only at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DPostcode", DbType:="NVarChar(8)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DPostcode() As String
        Get
            Return Me._DPostcode
        End Get
        Set
            If (String.Equals(Me._DPostcode, value) = false) Then
                Me.SendPropertyChanging
                Me._DPostcode = value
                Me.SendPropertyChanged("DPostcode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A bare nullable Int with no association here, like CountryID.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DCountryID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DCountryID() As System.Nullable(Of Integer)
        Get
            Return Me._DCountryID
        End Get
        Set
            If (Me._DCountryID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DCountryID = value
                Me.SendPropertyChanged("DCountryID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Free text, checked against no list in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DZone", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DZone() As String
        Get
            Return Me._DZone
        End Get
        Set
            If (String.Equals(Me._DZone, value) = false) Then
                Me.SendPropertyChanging
                Me._DZone = value
                Me.SendPropertyChanged("DZone")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Text, so formatting and leading zeros are kept as assigned, up to 30 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DTelephone", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DTelephone() As String
        Get
            Return Me._DTelephone
        End Get
        Set
            If (String.Equals(Me._DTelephone, value) = false) Then
                Me.SendPropertyChanging
                Me._DTelephone = value
                Me.SendPropertyChanged("DTelephone")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Shares the 30-character limit of DTelephone.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DMobile", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DMobile() As String
        Get
            Return Me._DMobile
        End Get
        Set
            If (String.Equals(Me._DMobile, value) = false) Then
                Me.SendPropertyChanging
                Me._DMobile = value
                Me.SendPropertyChanged("DMobile")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Compared and stored like the other phone-style text columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DFax", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DFax() As String
        Get
            Return Me._DFax
        End Get
        Set
            If (String.Equals(Me._DFax, value) = false) Then
                Me.SendPropertyChanging
                Me._DFax = value
                Me.SendPropertyChanged("DFax")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No format check; only the 50-character database limit applies.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DEmail", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DEmail() As String
        Get
            Return Me._DEmail
        End Get
        Set
            If (String.Equals(Me._DEmail, value) = false) Then
                Me.SendPropertyChanging
                Me._DEmail = value
                Me.SendPropertyChanged("DEmail")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NText again, so no declared length and no place in update checks.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DDirectionNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DDirectionNotes() As String
        Get
            Return Me._DDirectionNotes
        End Get
        Set
            If (String.Equals(Me._DDirectionNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._DDirectionNotes = value
                Me.SendPropertyChanged("DDirectionNotes")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Mirrors BuildingType with the same 50-character limit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DBuildingType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DBuildingType() As String
        Get
            Return Me._DBuildingType
        End Get
        Set
            If (String.Equals(Me._DBuildingType, value) = false) Then
                Me.SendPropertyChanging
                Me._DBuildingType = value
                Me.SendPropertyChanged("DBuildingType")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Mirrors Access; the two are never copied into each other here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DAccess", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DAccess() As String
        Get
            Return Me._DAccess
        End Get
        Set
            If (String.Equals(Me._DAccess, value) = false) Then
                Me.SendPropertyChanging
                Me._DAccess = value
                Me.SendPropertyChanged("DAccess")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Mirrors Parking and is the last of the D-prefixed set.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DParking", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DParking() As String
        Get
            Return Me._DParking
        End Get
        Set
            If (String.Equals(Me._DParking, value) = false) Then
                Me.SendPropertyChanging
                Me._DParking = value
                Me.SendPropertyChanged("DParking")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Inv-prefixed columns form a third contact and address set with the same sizes as the
    ''' other two, again stored separately with no copying between sets.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvCompanyName", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvCompanyName() As String
        Get
            Return Me._InvCompanyName
        End Get
        Set
            If (String.Equals(Me._InvCompanyName, value) = false) Then
                Me.SendPropertyChanging
                Me._InvCompanyName = value
                Me.SendPropertyChanged("InvCompanyName")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same 15-character limit as Title and DTitle.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvTitle", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvTitle() As String
        Get
            Return Me._InvTitle
        End Get
        Set
            If (String.Equals(Me._InvTitle, value) = false) Then
                Me.SendPropertyChanging
                Me._InvTitle = value
                Me.SendPropertyChanged("InvTitle")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Compared ordinally; a change in case alone counts as an edit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvFirstname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvFirstname() As String
        Get
            Return Me._InvFirstname
        End Get
        Set
            If (String.Equals(Me._InvFirstname, value) = false) Then
                Me.SendPropertyChanging
                Me._InvFirstname = value
                Me.SendPropertyChanged("InvFirstname")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Tracked on its own like every column in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvSurname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvSurname() As String
        Get
            Return Me._InvSurname
        End Get
        Set
            If (String.Equals(Me._InvSurname, value) = false) Then
                Me.SendPropertyChanging
                Me._InvSurname = value
                Me.SendPropertyChanged("InvSurname")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Limited to 50 characters by the database only.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvPosition", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvPosition() As String
        Get
            Return Me._InvPosition
        End Get
        Set
            If (String.Equals(Me._InvPosition, value) = false) Then
                Me.SendPropertyChanging
                Me._InvPosition = value
                Me.SendPropertyChanged("InvPosition")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Inv-prefixed address lines are four more independent NVarChar(50) columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvAddress1", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvAddress1() As String
        Get
            Return Me._InvAddress1
        End Get
        Set
            If (String.Equals(Me._InvAddress1, value) = false) Then
                Me.SendPropertyChanging
                Me._InvAddress1 = value
                Me.SendPropertyChanged("InvAddress1")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvAddress2", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvAddress2() As String
        Get
            Return Me._InvAddress2
        End Get
        Set
            ' Stored exactly as given, with no trimming.
            If (String.Equals(Me._InvAddress2, value) = false) Then
                Me.SendPropertyChanging
                Me._InvAddress2 = value
                Me.SendPropertyChanged("InvAddress2")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvAddress3", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvAddress3() As String
        Get
            Return Me._InvAddress3
        End Get
        Set
            ' Like the other lines, Nothing here becomes NULL at submit.
            If (String.Equals(Me._InvAddress3, value) = false) Then
                Me.SendPropertyChanging
                Me._InvAddress3 = value
                Me.SendPropertyChanged("InvAddress3")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvAddress4", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvAddress4() As String
        Get
            Return Me._InvAddress4
        End Get
        Set
            ' Last Inv-prefixed address line.
            If (String.Equals(Me._InvAddress4, value) = false) Then
                Me.SendPropertyChanging
                Me._InvAddress4 = value
                Me.SendPropertyChanged("InvAddress4")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(8) like the other two postcode columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvPostcode", DbType:="NVarChar(8)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvPostcode() As String
        Get
            Return Me._InvPostcode
        End Get
        Set
            If (String.Equals(Me._InvPostcode, value) = false) Then
                Me.SendPropertyChanging
                Me._InvPostcode = value
                Me.SendPropertyChanged("InvPostcode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable Int with no association in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvCountryID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvCountryID() As System.Nullable(Of Integer)
        Get
            Return Me._InvCountryID
        End Get
        Set
            If (Me._InvCountryID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._InvCountryID = value
                Me.SendPropertyChanged("InvCountryID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Free text with the same 50-character limit as Zone.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvZone", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvZone() As String
        Get
            Return Me._InvZone
        End Get
        Set
            If (String.Equals(Me._InvZone, value) = false) Then
                Me.SendPropertyChanging
                Me._InvZone = value
                Me.SendPropertyChanged("InvZone")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as text up to 30 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvTelephone", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvTelephone() As String
        Get
            Return Me._InvTelephone
        End Get
        Set
            If (String.Equals(Me._InvTelephone, value) = false) Then
                Me.SendPropertyChanging
                Me._InvTelephone = value
                Me.SendPropertyChanged("InvTelephone")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same treatment as InvTelephone.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvMobile", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvMobile() As String
        Get
            Return Me._InvMobile
        End Get
        Set
            If (String.Equals(Me._InvMobile, value) = false) Then
                Me.SendPropertyChanging
                Me._InvMobile = value
                Me.SendPropertyChanged("InvMobile")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same treatment as the other phone-style columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvFax", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvFax() As String
        Get
            Return Me._InvFax
        End Get
        Set
            If (String.Equals(Me._InvFax, value) = false) Then
                Me.SendPropertyChanging
                Me._InvFax = value
                Me.SendPropertyChanged("InvFax")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' No format check here; longer than 50 characters fails only at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InvEmail", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InvEmail() As String
        Get
            Return Me._InvEmail
        End Get
        Set
            If (String.Equals(Me._InvEmail, value) = false) Then
                Me.SendPropertyChanging
                Me._InvEmail = value
                Me.SendPropertyChanged("InvEmail")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Bit maps to Nullable(Of Boolean), giving three states; VB treats an empty Boolean? used as
    ''' an If condition as False, so code testing this flag needs to decide how the empty case
    ''' should count.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Selected", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Selected() As System.Nullable(Of Boolean)
        Get
            Return Me._Selected
        End Get
        Set
            If (Me._Selected.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._Selected = value
                Me.SendPropertyChanged("Selected")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as a flag only; nothing in this class reads UseAdd, UseDAdd or UseInvAdd to choose
    ''' between the three address sets.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseAdd", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UseAdd() As System.Nullable(Of Boolean)
        Get
            Return Me._UseAdd
        End Get
        Set
            If (Me._UseAdd.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UseAdd = value
                Me.SendPropertyChanged("UseAdd")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseDAdd", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UseDAdd() As System.Nullable(Of Boolean)
        Get
            Return Me._UseDAdd
        End Get
        Set
            ' Nullable Boolean equality treats Nothing and False as different, so clearing a False
            ' flag to Nothing raises both events.
            If (Me._UseDAdd.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UseDAdd = value
                Me.SendPropertyChanged("UseDAdd")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UseInvAdd", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UseInvAdd() As System.Nullable(Of Boolean)
        Get
            Return Me._UseInvAdd
        End Get
        Set
            ' Independent of UseAdd and UseDAdd; all three may be True at once, as nothing here
            ' makes them exclusive.
            If (Me._UseInvAdd.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._UseInvAdd = value
                Me.SendPropertyChanged("UseInvAdd")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RegularClient", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RegularClient() As System.Nullable(Of Boolean)
        Get
            Return Me._RegularClient
        End Get
        Set
            ' Three-state like the other Bit flags.
            If (Me._RegularClient.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RegularClient = value
                Me.SendPropertyChanged("RegularClient")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(15); nothing here checks it for uniqueness among clients.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccountRef", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccountRef() As String
        Get
            Return Me._AccountRef
        End Get
        Set
            If (String.Equals(Me._AccountRef, value) = false) Then
                Me.SendPropertyChanging
                Me._AccountRef = value
                Me.SendPropertyChanged("AccountRef")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable Int, unchecked against any other table in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DepartmentID() As System.Nullable(Of Integer)
        Get
            Return Me._DepartmentID
        End Get
        Set
            If (Me._DepartmentID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Limited to 20 characters by the column type; a longer value fails only at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientPassword", DbType:="NVarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientPassword() As String
        Get
            Return Me._ClientPassword
        End Get
        Set
            If (String.Equals(Me._ClientPassword, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientPassword = value
                Me.SendPropertyChanged("ClientPassword")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A three-state flag whose value this class stores but never acts on.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ConfidentialData", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ConfidentialData() As System.Nullable(Of Boolean)
        Get
            Return Me._ConfidentialData
        End Get
        Set
            If (Me._ConfidentialData.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ConfidentialData = value
                Me.SendPropertyChanged("ConfidentialData")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Another three-state flag; Nothing, False and True are three distinct stored values.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WebAccess", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property WebAccess() As System.Nullable(Of Boolean)
        Get
            Return Me._WebAccess
        End Get
        Set
            If (Me._WebAccess.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._WebAccess = value
                Me.SendPropertyChanged("WebAccess")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored as a plain Int; this class defines no named values for it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientFileStatus", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientFileStatus() As System.Nullable(Of Integer)
        Get
            Return Me._ClientFileStatus
        End Get
        Set
            If (Me._ClientFileStatus.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientFileStatus = value
                Me.SendPropertyChanged("ClientFileStatus")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Float maps to Double. Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0, so
    ''' assigning either over its twin raises no events; NaN passes the setter, but the database's
    ''' Float type cannot hold it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CreditLimit", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CreditLimit() As System.Nullable(Of Double)
        Get
            Return Me._CreditLimit
        End Get
        Set
            If (Me._CreditLimit.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._CreditLimit = value
                Me.SendPropertyChanged("CreditLimit")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Text up to 50 characters, so leading zeros and letters are kept.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TAXNumber", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TAXNumber() As String
        Get
            Return Me._TAXNumber
        End Get
        Set
            If (String.Equals(Me._TAXNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._TAXNumber = value
                Me.SendPropertyChanged("TAXNumber")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A plain nullable Int with no association back to tblClient here, so nothing prevents it from
    ''' holding the instance's own ClientID or a number matching no row.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ParentClientID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ParentClientID() As System.Nullable(Of Integer)
        Get
            Return Me._ParentClientID
        End Get
        Set
            If (Me._ParentClientID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ParentClientID = value
                Me.SendPropertyChanged("ParentClientID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Stored independently of ParentClientID; the two are not kept consistent here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ParentRefNumber", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ParentRefNumber() As String
        Get
            Return Me._ParentRefNumber
        End Get
        Set
            If (String.Equals(Me._ParentRefNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._ParentRefNumber = value
                Me.SendPropertyChanged("ParentRefNumber")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nullable, so Nothing is a fourth possibility beside the numeric range of the Short.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ExportUpdate", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ExportUpdate() As System.Nullable(Of Short)
        Get
            Return Me._ExportUpdate
        End Get
        Set
            If (Me._ExportUpdate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ExportUpdate = value
                Me.SendPropertyChanged("ExportUpdate")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(15) text; this class does not validate its content.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OB10BuyerNumber", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property OB10BuyerNumber() As String
        Get
            Return Me._OB10BuyerNumber
        End Get
        Set
            If (String.Equals(Me._OB10BuyerNumber, value) = false) Then
                Me.SendPropertyChanging
                Me._OB10BuyerNumber = value
                Me.SendPropertyChanged("OB10BuyerNumber")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Limited to 20 characters by the column type; stored as text, so any separators are kept as
    ''' assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientSSN", DbType:="NVarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientSSN() As String
        Get
            Return Me._ClientSSN
        End Get
        Set
            If (String.Equals(Me._ClientSSN, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientSSN = value
                Me.SendPropertyChanged("ClientSSN")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable Int with no association in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientCurrencyID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientCurrencyID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientCurrencyID
        End Get
        Set
            If (Me._ClientCurrencyID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientCurrencyID = value
                Me.SendPropertyChanged("ClientCurrencyID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' At most three characters: a four-character code passes the setter and fails only at submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientTAX_CODE", DbType:="NVarChar(3)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientTAX_CODE() As String
        Get
            Return Me._ClientTAX_CODE
        End Get
        Set
            If (String.Equals(Me._ClientTAX_CODE, value) = false) Then
                Me.SendPropertyChanging
                Me._ClientTAX_CODE = value
                Me.SendPropertyChanged("ClientTAX_CODE")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Free text up to 50 characters, unrelated here to Title or Firstname.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Salutation", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Salutation() As String
        Get
            Return Me._Salutation
        End Get
        Set
            If (String.Equals(Me._Salutation, value) = false) Then
                Me.SendPropertyChanging
                Me._Salutation = value
                Me.SendPropertyChanged("Salutation")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable Int; nothing in this class fills it when a row is created.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddedByAgentID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AddedByAgentID() As System.Nullable(Of Integer)
        Get
            Return Me._AddedByAgentID
        End Get
        Set
            If (Me._AddedByAgentID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._AddedByAgentID = value
                Me.SendPropertyChanged("AddedByAgentID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Three-state flag; whether Nothing behaves like False is decided by the code that reads it.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SendEmailInvoice", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SendEmailInvoice() As System.Nullable(Of Boolean)
        Get
            Return Me._SendEmailInvoice
        End Get
        Set
            If (Me._SendEmailInvoice.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._SendEmailInvoice = value
                Me.SendPropertyChanged("SendEmailInvoice")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Three-state flag stored without any accompanying date or employee column in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_RiskAssessment", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property RiskAssessment() As System.Nullable(Of Boolean)
        Get
            Return Me._RiskAssessment
        End Get
        Set
            If (Me._RiskAssessment.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._RiskAssessment = value
                Me.SendPropertyChanged("RiskAssessment")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Assigning these view fields raises the same events as any edit, so a tracked instance
    ''' becomes pending for update just by recording a view, and SubmitChanges then writes an
    ''' UPDATE.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastViewedDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LastViewedDate() As System.Nullable(Of Date)
        Get
            Return Me._LastViewedDate
        End Get
        Set
            If (Me._LastViewedDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastViewedDate = value
                Me.SendPropertyChanged("LastViewedDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastViewedEmployeeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LastViewedEmployeeID() As System.Nullable(Of Integer)
        Get
            Return Me._LastViewedEmployeeID
        End Get
        Set
            ' Compared like any nullable Int, so recording the same employee again skips the
            ' events while a new LastViewedDate still triggers them.
            If (Me._LastViewedEmployeeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastViewedEmployeeID = value
                Me.SendPropertyChanged("LastViewedEmployeeID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing in this class sets the edit stamp automatically; callers must assign it with each
    ''' edit or it keeps its earlier value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastEditDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LastEditDate() As System.Nullable(Of Date)
        Get
            Return Me._LastEditDate
        End Get
        Set
            If (Me._LastEditDate.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastEditDate = value
                Me.SendPropertyChanged("LastEditDate")
            End If
        End Set
    End Property
    
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_LastEditEmployeeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property LastEditEmployeeID() As System.Nullable(Of Integer)
        Get
            Return Me._LastEditEmployeeID
        End Get
        Set
            ' Written only when assigned, independently of LastEditDate.
            If (Me._LastEditEmployeeID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._LastEditEmployeeID = value
                Me.SendPropertyChanged("LastEditEmployeeID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Three-state flag, independent of PhotoIDRequired.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PassportRequired", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PassportRequired() As System.Nullable(Of Boolean)
        Get
            Return Me._PassportRequired
        End Get
        Set
            If (Me._PassportRequired.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PassportRequired = value
                Me.SendPropertyChanged("PassportRequired")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing here makes this flag depend on PassportRequired or the reverse.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PhotoIDRequired", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PhotoIDRequired() As System.Nullable(Of Boolean)
        Get
            Return Me._PhotoIDRequired
        End Get
        Set
            If (Me._PhotoIDRequired.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._PhotoIDRequired = value
                Me.SendPropertyChanged("PhotoIDRequired")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NText, so no declared length and excluded from update checks like the other note columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ConfidentialNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ConfidentialNotes() As String
        Get
            Return Me._ConfidentialNotes
        End Get
        Set
            If (String.Equals(Me._ConfidentialNotes, value) = false) Then
                Me.SendPropertyChanging
                Me._ConfidentialNotes = value
                Me.SendPropertyChanged("ConfidentialNotes")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' rowversion with IsVersion makes this the concurrency token: LINQ to SQL puts the loaded
    ''' value in the WHERE clause of each UPDATE and DELETE, and if no row matches because another
    ''' writer changed the row, SubmitChanges raises ChangeConflictException. IsDbGenerated keeps it
    ''' out of the INSERT and the SET list, and AutoSync.Always reads the new value back after both
    ''' inserts and updates, so the instance is current for its next submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set
            ' Object.Equals handles Nothing on either side before calling Binary's own Equals, so
            ' two Nothing values count as equal and one Nothing against a value does not.
            If (Object.Equals(Me._upsize_ts, value) = false) Then
                Me.SendPropertyChanging
                Me._upsize_ts = value
                Me.SendPropertyChanged("upsize_ts")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Not marked IsDbGenerated, so LINQ to SQL always sends the field's value in the INSERT; any
    ''' default the database might define for the column is not used, because a value is always
    ''' supplied.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set
            ' Guid equality compares all 16 bytes, so only an identical Guid skips the events.
            If ((Me._rowguid = value)  _
                        = false) Then
                Me.SendPropertyChanging
                Me._rowguid = value
                Me.SendPropertyChanged("rowguid")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Three-state flag that this class stores but does not consult in any setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientOnHold", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientOnHold() As System.Nullable(Of Boolean)
        Get
            Return Me._ClientOnHold
        End Get
        Set
            If (Me._ClientOnHold.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientOnHold = value
                Me.SendPropertyChanged("ClientOnHold")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Three-state flag; nothing here stops it from being Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DoNotMail", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DoNotMail() As System.Nullable(Of Boolean)
        Get
            Return Me._DoNotMail
        End Get
        Set
            If (Me._DoNotMail.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._DoNotMail = value
                Me.SendPropertyChanged("DoNotMail")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Plain nullable Int with no association attribute.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientRatingID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ClientRatingID() As System.Nullable(Of Integer)
        Get
            Return Me._ClientRatingID
        End Get
        Set
            If (Me._ClientRatingID.Equals(value) = false) Then
                Me.SendPropertyChanging
                Me._ClientRatingID = value
                Me.SendPropertyChanged("ClientRatingID")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(6) kept as text, so leading zeros survive, e.g. "012345" stays six characters
    ''' instead of becoming the number 12345.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DDSortCode", DbType:="NVarChar(6)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DDSortCode() As String
        Get
            Return Me._DDSortCode
        End Get
        Set
            If (String.Equals(Me._DDSortCode, value) = false) Then
                Me.SendPropertyChanging
                Me._DDSortCode = value
                Me.SendPropertyChanged("DDSortCode")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Text up to 20 characters, so leading zeros are kept, e.g. "00123456" keeps both zeros.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DDAccount", DbType:="NVarChar(20)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DDAccount() As String
        Get
            Return Me._DDAccount
        End Get
        Set
            If (String.Equals(Me._DDAccount, value) = false) Then
                Me.SendPropertyChanging
                Me._DDAccount = value
                Me.SendPropertyChanged("DDAccount")
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A DataContext that tracks this instance attaches a handler here, and data bindings can too;
    ''' every handler receives the shared empty-name arguments.
    ''' </summary>
    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging
    
    ''' <summary>
    ''' Raised with the real property name after each stored change, so listeners can react to the
    ''' one property that changed.
    ''' </summary>
    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    
    ''' <summary>
    ''' Overridable so a subclass can add work around the notice; an override that skips the
    ''' RaiseEvent leaves the change tracker without its pre-edit signal, so edits to that instance
    ''' may go undetected at submit.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' RaiseEvent does nothing when no handler is attached, so an untracked, unbound instance
        ' pays only for the comparison in each setter.
        RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
    End Sub
    
    ''' <summary>
    ''' Unlike the changing path, a new arguments object is built per call because the name differs
    ''' for each property.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As String)
        ' The name passed in must match the property exactly; a misspelled name still raises the
        ' event, but listeners keyed on the name would not match it.
        RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
    End Sub
End Class
