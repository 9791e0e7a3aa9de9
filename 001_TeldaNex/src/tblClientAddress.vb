' Maps one row of dbo.tblClientAddress to an object for LINQ to SQL. Each private field holds one
' column value. Each public property exposes that field and carries a Column attribute giving the
' SQL type and the field LINQ to SQL fills directly. Nullable(Of T) fields mirror columns that
' allow NULL, while the identity key and rowguid are plain value types because their columns are
' NOT NULL. Every setter stores the new value only when it differs from the current one. Every
' column is marked UpdateCheck.Never, so the rowversion column upsize_ts is what LINQ to SQL can
' use to detect conflicting updates.
Imports System.Data.Linq.Mapping

''' <summary>
''' The Table name binds this class to the dbo schema table of that name. A DataContext queries it
''' through GetTable(Of tblClientAddress).
''' </summary>
<Table(Name:="dbo.tblClientAddress")> _
Public Class tblClientAddress
	''' <summary>
	''' LINQ to SQL writes this field directly when materialising a row, because the Storage setting
	''' on ClientAddressID names it, so loading never goes through the property setter.
	''' </summary>
	Private _ClientAddressID As Integer
	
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
	
	Private _upsize_ts As System.Data.Linq.Binary
	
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
	''' A new instance has every nullable column set to Nothing and every string set to Nothing. The
	''' only exceptions are the ID and rowguid, which start at their type defaults until set or
	''' loaded.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Identity primary key. IsDbGenerated means the database assigns it on insert, and
	''' AutoSync.OnInsert makes LINQ to SQL read the new value back into _ClientAddressID after
	''' SubmitChanges.
	''' </summary>
	<Column(Storage:="_ClientAddressID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)> _
	Public Property ClientAddressID() As Integer
		Get
			Return Me._ClientAddressID
		End Get
		Set
			' Integer equality test. Setting 42 when 42 is already held leaves the field
			' untouched, while setting 43 overwrites it.
			If ((Me._ClientAddressID = value)  _
						= false) Then
				Me._ClientAddressID = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_ClientID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
	Public Property ClientID() As System.Nullable(Of Integer)
		Get
			Return Me._ClientID
		End Get
		Set
			' Nullable Equals treats two Nothing values as equal. For example, if _ClientID holds
			' Nothing and value is 5, HasValue is False and the argument is not Nothing, so Equals
			' returns False and 5 is stored.
			If (Me._ClientID.Equals(value) = false) Then
				Me._ClientID = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_QuoteID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
	Public Property QuoteID() As System.Nullable(Of Integer)
		Get
			Return Me._QuoteID
		End Get
		Set
			If (Me._QuoteID.Equals(value) = false) Then
				Me._QuoteID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The column holds at most 50 characters. The setter does no length check, so a longer string
	''' is only caught when it reaches the database.
	''' </summary>
	<Column(Storage:="_AddressType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property AddressType() As String
		Get
			Return Me._AddressType
		End Get
		Set
			' The shared String.Equals accepts Nothing on either side without throwing. It
			' compares ordinally and is case-sensitive, so changing "Home" to "home" counts as a
			' change and is stored.
			If (String.Equals(Me._AddressType, value) = false) Then
				Me._AddressType = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_CompanyName", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property CompanyName() As String
		Get
			Return Me._CompanyName
		End Get
		Set
			If (String.Equals(Me._CompanyName, value) = false) Then
				Me._CompanyName = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Title", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Title() As String
		Get
			Return Me._Title
		End Get
		Set
			If (String.Equals(Me._Title, value) = false) Then
				Me._Title = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Firstname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Firstname() As String
		Get
			Return Me._Firstname
		End Get
		Set
			If (String.Equals(Me._Firstname, value) = false) Then
				Me._Firstname = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Surname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Surname() As String
		Get
			Return Me._Surname
		End Get
		Set
			If (String.Equals(Me._Surname, value) = false) Then
				Me._Surname = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Position", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Position() As String
		Get
			Return Me._Position
		End Get
		Set
			If (String.Equals(Me._Position, value) = false) Then
				Me._Position = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Address1", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Address1() As String
		Get
			Return Me._Address1
		End Get
		Set
			If (String.Equals(Me._Address1, value) = false) Then
				Me._Address1 = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Address2", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Address2() As String
		Get
			Return Me._Address2
		End Get
		Set
			If (String.Equals(Me._Address2, value) = false) Then
				Me._Address2 = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Address3", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Address3() As String
		Get
			Return Me._Address3
		End Get
		Set
			If (String.Equals(Me._Address3, value) = false) Then
				Me._Address3 = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Address4", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Address4() As String
		Get
			Return Me._Address4
		End Get
		Set
			If (String.Equals(Me._Address4, value) = false) Then
				Me._Address4 = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Postcode is limited to 8 characters in the column, which is the tightest limit among the
	''' address fields here.
	''' </summary>
	<Column(Storage:="_Postcode", DbType:="NVarChar(8)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Postcode() As String
		Get
			Return Me._Postcode
		End Get
		Set
			If (String.Equals(Me._Postcode, value) = false) Then
				Me._Postcode = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_CountryID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
	Public Property CountryID() As System.Nullable(Of Integer)
		Get
			Return Me._CountryID
		End Get
		Set
			If (Me._CountryID.Equals(value) = false) Then
				Me._CountryID = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Zone", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Zone() As String
		Get
			Return Me._Zone
		End Get
		Set
			If (String.Equals(Me._Zone, value) = false) Then
				Me._Zone = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Telephone", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Telephone() As String
		Get
			Return Me._Telephone
		End Get
		Set
			If (String.Equals(Me._Telephone, value) = false) Then
				Me._Telephone = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Mobile", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Mobile() As String
		Get
			Return Me._Mobile
		End Get
		Set
			If (String.Equals(Me._Mobile, value) = false) Then
				Me._Mobile = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Fax", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Fax() As String
		Get
			Return Me._Fax
		End Get
		Set
			If (String.Equals(Me._Fax, value) = false) Then
				Me._Fax = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Email", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Email() As String
		Get
			Return Me._Email
		End Get
		Set
			If (String.Equals(Me._Email, value) = false) Then
				Me._Email = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' NText has no length limit like the NVarChar columns, so free-text directions of any size can
	''' be stored.
	''' </summary>
	<Column(Storage:="_Directions", DbType:="NText", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Directions() As String
		Get
			Return Me._Directions
		End Get
		Set
			If (String.Equals(Me._Directions, value) = false) Then
				Me._Directions = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_BuildingType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property BuildingType() As String
		Get
			Return Me._BuildingType
		End Get
		Set
			If (String.Equals(Me._BuildingType, value) = false) Then
				Me._BuildingType = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Access", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Access() As String
		Get
			Return Me._Access
		End Get
		Set
			If (String.Equals(Me._Access, value) = false) Then
				Me._Access = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Parking", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Parking() As String
		Get
			Return Me._Parking
		End Get
		Set
			If (String.Equals(Me._Parking, value) = false) Then
				Me._Parking = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Notes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Notes() As String
		Get
			Return Me._Notes
		End Get
		Set
			If (String.Equals(Me._Notes, value) = false) Then
				Me._Notes = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' A Bit column that allows NULL gives three states: True, False, and Nothing for no value
	''' recorded. Callers must not treat Nothing as False without deciding to.
	''' </summary>
	<Column(Storage:="_SelectAddress", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property SelectAddress() As System.Nullable(Of Boolean)
		Get
			Return Me._SelectAddress
		End Get
		Set
			If (Me._SelectAddress.Equals(value) = false) Then
				Me._SelectAddress = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_UseJobAddress", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property UseJobAddress() As System.Nullable(Of Boolean)
		Get
			Return Me._UseJobAddress
		End Get
		Set
			If (Me._UseJobAddress.Equals(value) = false) Then
				Me._UseJobAddress = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Rowversion column that the database changes on every insert and update. IsVersion makes it
	''' the concurrency token. AutoSync.Always refreshes the field after each submit, so the next
	''' update compares against the current database value.
	''' </summary>
	<Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
	Public Property upsize_ts() As Global.System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			' The shared Object.Equals returns True when both are Nothing and does not throw when
			' only one side is Nothing.
			If (Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Unlike the identity key, this column is not marked IsDbGenerated. LINQ to SQL therefore
	''' sends whatever _rowguid holds on insert, so the caller must assign a Guid before submitting
	''' a new row.
	''' </summary>
	<Column(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			' Guid supports value equality, so an identical Guid assigned again causes no write.
			If ((Me._rowguid = value)  _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_AllowWebAccess", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property AllowWebAccess() As System.Nullable(Of Boolean)
		Get
			Return Me._AllowWebAccess
		End Get
		Set
			If (Me._AllowWebAccess.Equals(value) = false) Then
				Me._AllowWebAccess = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Stored in a 25-character NVarChar column. The setter applies no transformation to the string
	''' before it is stored.
	''' </summary>
	<Column(Storage:="_WebPassword", DbType:="NVarChar(25)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property WebPassword() As String
		Get
			Return Me._WebPassword
		End Get
		Set
			If (String.Equals(Me._WebPassword, value) = false) Then
				Me._WebPassword = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_Subscribe", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property Subscribe() As System.Nullable(Of Boolean)
		Get
			Return Me._Subscribe
		End Get
		Set
			If (Me._Subscribe.Equals(value) = false) Then
				Me._Subscribe = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nothing means no date. The DateTime column type limits the range the database accepts, and a
	''' Date outside that range fails only at submit time.
	''' </summary>
	<Column(Storage:="_SubDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)> _
	Public Property SubDate() As System.Nullable(Of Date)
		Get
			Return Me._SubDate
		End Get
		Set
			If (Me._SubDate.Equals(value) = false) Then
				Me._SubDate = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_SendWebStorageEmail", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property SendWebStorageEmail() As System.Nullable(Of Boolean)
		Get
			Return Me._SendWebStorageEmail
		End Get
		Set
			If (Me._SendWebStorageEmail.Equals(value) = false) Then
				Me._SendWebStorageEmail = value
			End If
		End Set
	End Property
	
	<Column(Storage:="_CantOrderWebStorageItems", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property CantOrderWebStorageItems() As System.Nullable(Of Boolean)
		Get
			Return Me._CantOrderWebStorageItems
		End Get
		Set
			If (Me._CantOrderWebStorageItems.Equals(value) = false) Then
				Me._CantOrderWebStorageItems = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Allows up to 255 characters, far longer than the 50-character Email column in the same row.
	''' </summary>
	<Column(Storage:="_WebUsername", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property WebUsername() As String
		Get
			Return Me._WebUsername
		End Get
		Set
			If (String.Equals(Me._WebUsername, value) = false) Then
				Me._WebUsername = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Last mapped column. Like the other Bit columns, it is three-state through Nullable(Of
	''' Boolean).
	''' </summary>
	<Column(Storage:="_CCInvoices", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
	Public Property CCInvoices() As System.Nullable(Of Boolean)
		Get
			Return Me._CCInvoices
		End Get
		Set
			If (Me._CCInvoices.Equals(value) = false) Then
				Me._CCInvoices = value
			End If
		End Set
	End Property
End Class
