' Maps five SQL Server tables onto plain LINQ to SQL entity classes through Table and Column
' attributes. When a DataContext loads a row, it writes each column straight into the private
' field named in Storage. It reads those same fields when it builds INSERT and UPDATE statements,
' so the property setters run only for code that assigns values. Each class has a database-filled
' identity key and a rowversion column. Every column is marked UpdateCheck.Never, so the
' rowversion alone decides update conflicts. No associations link the classes, and the ids that
' refer to other rows are plain integers.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.tblSurveyPreferences")>  _
Partial Public Class tblSurveyPreference
	
	''' <summary>
	''' Backing store for the identity key. Storage names this field, so LINQ to SQL writes the
	''' generated number here after an insert without calling the setter.
	''' </summary>
	Private _SurveyPreferencesID As Integer
	
	''' <summary>
	''' Nullable, so a row can have no language; Nothing maps to SQL NULL in the plain Int column,
	''' which is not declared NOT NULL.
	''' </summary>
	Private _SurveyLanguageID As System.Nullable(Of Integer)
	
	''' <summary>
	''' The ten ReportNNTitle fields map to NVarChar(50) columns. Nothing here shortens longer text,
	''' so SQL Server rejects a title over 50 characters when changes are submitted.
	''' </summary>
	Private _Report01Title As String
	
	Private _Report02Title As String
	
	Private _Report03Title As String
	
	Private _Report04Title As String
	
	Private _Report05Title As String
	
	Private _Report06Title As String
	
	Private _Report07Title As String
	
	Private _Report08Title As String
	
	Private _Report09Title As String
	
	Private _Report10Title As String
	
	''' <summary>
	''' The ten ReportNNExtra fields map to NText columns, which have no 50-character cap, unlike
	''' the matching title columns.
	''' </summary>
	Private _Report01Extra As String
	
	Private _Report02Extra As String
	
	Private _Report03Extra As String
	
	Private _Report04Extra As String
	
	Private _Report05Extra As String
	
	Private _Report06Extra As String
	
	Private _Report07Extra As String
	
	Private _Report08Extra As String
	
	Private _Report09Extra As String
	
	Private _Report10Extra As String
	
	''' <summary>
	''' The two declaration fields are NText like the report extras. Every label field from
	''' _AddressFrom through _SurveyorSignature is NVarChar(50).
	''' </summary>
	Private _ClientDeclaration As String
	
	Private _SurveyorDeclaration As String
	
	Private _AddressFrom As String
	
	Private _AddressTo As String
	
	Private _SurveyDate As String
	
	Private _Surveyor As String
	
	Private _PreparedFor As String
	
	Private _Building As String
	
	Private _Access As String
	
	Private _Parking As String
	
	Private _Item As String
	
	Private _NumberOf As String
	
	Private _Volume As String
	
	Private _Weight As String
	
	Private _Value As String
	
	Private _Condition As String
	
	Private _Mode As String
	
	Private _Service As String
	
	Private _SurveyTotal As String
	
	Private _SurveyNotes As String
	
	Private _EndOfSurvey As String
	
	Private _ClientSignature As String
	
	Private _SurveyorSignature As String
	
	''' <summary>
	''' Holds the server's rowversion bytes. It stays Nothing on a new object until an insert syncs
	''' the value back.
	''' </summary>
	Private _upsize_ts As System.Data.Linq.Binary
	
	''' <summary>
	''' Maps to a NOT NULL uniqueidentifier that is not marked database-generated, so whatever this
	''' field holds is the value an insert writes.
	''' </summary>
	Private _rowguid As System.Guid
	
	''' <summary>
	''' Sets no fields, so a new row starts with Nothing in every string and nullable, zero in the
	''' key, and a rowguid the caller must assign before inserting.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' IsDbGenerated keeps this column out of INSERT statements. AutoSync.OnInsert then reads the
	''' new identity value back into the field after SubmitChanges inserts the row; the value is not
	''' re-read after updates.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPreferencesID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyPreferencesID() As Integer
		Get
			Return Me._SurveyPreferencesID
		End Get
		Set
			' Assigns only when the value differs. The class raises no change events, so LINQ to
			' SQL finds edits by comparing fields against the copy it kept when the row was
			' loaded; an equal write would not alter that comparison.
			If ((Me._SurveyPreferencesID = value)  _
						= false) Then
				Me._SurveyPreferencesID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The column allows NULL, so the property is Nullable(Of Integer) rather than Integer.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyLanguageID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyLanguageID
		End Get
		Set
			' Nullable Equals counts two Nothing values as equal and Nothing against a number as
			' unequal. With the field at Nothing, setting 3 stores 3, and setting Nothing again
			' leaves the field untouched.
			If (Me._SurveyLanguageID.Equals(value) = false) Then
				Me._SurveyLanguageID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Because every column in this class uses UpdateCheck.Never, no old column value goes into the
	''' WHERE clause of an UPDATE. Concurrent edits are caught only through upsize_ts.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report01Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report01Title() As String
		Get
			Return Me._Report01Title
		End Get
		Set
			' The shared String.Equals is ordinal, case-sensitive and accepts Nothing on either
			' side. Changing "Room" to "room" stores the new text, and Nothing versus "" counts as
			' a change, so "" is then saved instead of NULL.
			If (String.Equals(Me._Report01Title, value) = false) Then
				Me._Report01Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report02Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report02Title() As String
		Get
			Return Me._Report02Title
		End Get
		Set
			If (String.Equals(Me._Report02Title, value) = false) Then
				Me._Report02Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report03Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report03Title() As String
		Get
			Return Me._Report03Title
		End Get
		Set
			If (String.Equals(Me._Report03Title, value) = false) Then
				Me._Report03Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report04Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report04Title() As String
		Get
			Return Me._Report04Title
		End Get
		Set
			If (String.Equals(Me._Report04Title, value) = false) Then
				Me._Report04Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report05Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report05Title() As String
		Get
			Return Me._Report05Title
		End Get
		Set
			If (String.Equals(Me._Report05Title, value) = false) Then
				Me._Report05Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report06Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report06Title() As String
		Get
			Return Me._Report06Title
		End Get
		Set
			If (String.Equals(Me._Report06Title, value) = false) Then
				Me._Report06Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report07Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report07Title() As String
		Get
			Return Me._Report07Title
		End Get
		Set
			If (String.Equals(Me._Report07Title, value) = false) Then
				Me._Report07Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report08Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report08Title() As String
		Get
			Return Me._Report08Title
		End Get
		Set
			If (String.Equals(Me._Report08Title, value) = false) Then
				Me._Report08Title = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report09Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report09Title() As String
		Get
			Return Me._Report09Title
		End Get
		Set
			If (String.Equals(Me._Report09Title, value) = false) Then
				Me._Report09Title = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Ten is the fixed number of title slots. The mapping is per member, so another report needs
	''' its own field, property and database column.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report10Title", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report10Title() As String
		Get
			Return Me._Report10Title
		End Get
		Set
			If (String.Equals(Me._Report10Title, value) = false) Then
				Me._Report10Title = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' SQL Server cannot compare NText values with =, so this column could not appear in a
	''' concurrency WHERE clause; UpdateCheck.Never keeps it out of one.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report01Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report01Extra() As String
		Get
			Return Me._Report01Extra
		End Get
		Set
			If (String.Equals(Me._Report01Extra, value) = false) Then
				Me._Report01Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report02Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report02Extra() As String
		Get
			Return Me._Report02Extra
		End Get
		Set
			If (String.Equals(Me._Report02Extra, value) = false) Then
				Me._Report02Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report03Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report03Extra() As String
		Get
			Return Me._Report03Extra
		End Get
		Set
			If (String.Equals(Me._Report03Extra, value) = false) Then
				Me._Report03Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report04Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report04Extra() As String
		Get
			Return Me._Report04Extra
		End Get
		Set
			If (String.Equals(Me._Report04Extra, value) = false) Then
				Me._Report04Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report05Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report05Extra() As String
		Get
			Return Me._Report05Extra
		End Get
		Set
			If (String.Equals(Me._Report05Extra, value) = false) Then
				Me._Report05Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report06Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report06Extra() As String
		Get
			Return Me._Report06Extra
		End Get
		Set
			If (String.Equals(Me._Report06Extra, value) = false) Then
				Me._Report06Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report07Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report07Extra() As String
		Get
			Return Me._Report07Extra
		End Get
		Set
			If (String.Equals(Me._Report07Extra, value) = false) Then
				Me._Report07Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report08Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report08Extra() As String
		Get
			Return Me._Report08Extra
		End Get
		Set
			If (String.Equals(Me._Report08Extra, value) = false) Then
				Me._Report08Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report09Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report09Extra() As String
		Get
			Return Me._Report09Extra
		End Get
		Set
			If (String.Equals(Me._Report09Extra, value) = false) Then
				Me._Report09Extra = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Report10Extra", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Report10Extra() As String
		Get
			Return Me._Report10Extra
		End Get
		Set
			If (String.Equals(Me._Report10Extra, value) = false) Then
				Me._Report10Extra = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Declarations are NText, so text longer than the 50-character label columns fits here.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientDeclaration", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ClientDeclaration() As String
		Get
			Return Me._ClientDeclaration
		End Get
		Set
			If (String.Equals(Me._ClientDeclaration, value) = false) Then
				Me._ClientDeclaration = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyorDeclaration", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyorDeclaration() As String
		Get
			Return Me._SurveyorDeclaration
		End Get
		Set
			If (String.Equals(Me._SurveyorDeclaration, value) = false) Then
				Me._SurveyorDeclaration = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressFrom", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AddressFrom() As String
		Get
			Return Me._AddressFrom
		End Get
		Set
			If (String.Equals(Me._AddressFrom, value) = false) Then
				Me._AddressFrom = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AddressTo", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property AddressTo() As String
		Get
			Return Me._AddressTo
		End Get
		Set
			If (String.Equals(Me._AddressTo, value) = false) Then
				Me._AddressTo = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Held as text, so nothing here parses or checks a date; any string up to 50 characters is
	''' stored as given.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyDate", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyDate() As String
		Get
			Return Me._SurveyDate
		End Get
		Set
			If (String.Equals(Me._SurveyDate, value) = false) Then
				Me._SurveyDate = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surveyor", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Surveyor() As String
		Get
			Return Me._Surveyor
		End Get
		Set
			If (String.Equals(Me._Surveyor, value) = false) Then
				Me._Surveyor = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreparedFor", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property PreparedFor() As String
		Get
			Return Me._PreparedFor
		End Get
		Set
			If (String.Equals(Me._PreparedFor, value) = false) Then
				Me._PreparedFor = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Building", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Building() As String
		Get
			Return Me._Building
		End Get
		Set
			If (String.Equals(Me._Building, value) = false) Then
				Me._Building = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Access", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Parking", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Item", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Item() As String
		Get
			Return Me._Item
		End Get
		Set
			If (String.Equals(Me._Item, value) = false) Then
				Me._Item = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' NumberOf, Volume, Weight and Value are all strings. Totals need parsing by the caller, and
	''' sorting them in a query orders them as text, so "10" comes before "9".
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumberOf", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property NumberOf() As String
		Get
			Return Me._NumberOf
		End Get
		Set
			If (String.Equals(Me._NumberOf, value) = false) Then
				Me._NumberOf = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Volume", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Volume() As String
		Get
			Return Me._Volume
		End Get
		Set
			If (String.Equals(Me._Volume, value) = false) Then
				Me._Volume = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Weight", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Weight() As String
		Get
			Return Me._Weight
		End Get
		Set
			If (String.Equals(Me._Weight, value) = false) Then
				Me._Weight = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Value", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Value() As String
		Get
			Return Me._Value
		End Get
		Set
			' Inside this Set block, value is the implicit setter parameter, which shadows the
			' property of the same name. The line therefore compares the field with the incoming
			' value, not with the property.
			If (String.Equals(Me._Value, value) = false) Then
				Me._Value = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Condition", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Condition() As String
		Get
			Return Me._Condition
		End Get
		Set
			If (String.Equals(Me._Condition, value) = false) Then
				Me._Condition = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mode", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Mode() As String
		Get
			Return Me._Mode
		End Get
		Set
			If (String.Equals(Me._Mode, value) = false) Then
				Me._Mode = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Service", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Service() As String
		Get
			Return Me._Service
		End Get
		Set
			If (String.Equals(Me._Service, value) = false) Then
				Me._Service = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Stored as text like the counts above; nothing in this class computes it from the other
	''' fields.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyTotal", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyTotal() As String
		Get
			Return Me._SurveyTotal
		End Get
		Set
			If (String.Equals(Me._SurveyTotal, value) = false) Then
				Me._SurveyTotal = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Notes are capped at NVarChar(50), unlike the NText declaration and report extra columns.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyNotes", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyNotes() As String
		Get
			Return Me._SurveyNotes
		End Get
		Set
			If (String.Equals(Me._SurveyNotes, value) = false) Then
				Me._SurveyNotes = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EndOfSurvey", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property EndOfSurvey() As String
		Get
			Return Me._EndOfSurvey
		End Get
		Set
			If (String.Equals(Me._EndOfSurvey, value) = false) Then
				Me._EndOfSurvey = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientSignature", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ClientSignature() As String
		Get
			Return Me._ClientSignature
		End Get
		Set
			If (String.Equals(Me._ClientSignature, value) = false) Then
				Me._ClientSignature = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyorSignature", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyorSignature() As String
		Get
			Return Me._SurveyorSignature
		End Get
		Set
			If (String.Equals(Me._SurveyorSignature, value) = false) Then
				Me._SurveyorSignature = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' IsVersion makes LINQ to SQL put this column's original value into the WHERE clause of UPDATE
	''' and DELETE. If another writer changed the row, no row matches and SubmitChanges raises
	''' ChangeConflictException. AutoSync.Always reloads the new rowversion after every insert and
	''' update, so the next submit compares against the current version.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			' Shared Object.Equals returns True for two Nothing values; otherwise it calls
			' Binary's Equals, which compares the bytes.
			If (System.Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Not marked database-generated and given no AutoSync, so an INSERT always sends this field's
	''' value and nothing is read back; set a fresh Guid before inserting.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			' Guid equality compares all 128 bits, so any different Guid is stored.
			If ((Me._rowguid = value)  _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
End Class

<Table(Name:="dbo.tblSurveyRoomStandardItem")>  _
Partial Public Class tblSurveyRoomStandardItem
	
	Private _SurveyRoomStandardItemID As Integer
	
	''' <summary>
	''' Both link ids are nullable plain integers, and no Association attribute ties them to
	''' tblSurveyRoomType or any other class. Joining needs matching ids in a query, and nothing
	''' here checks that the referenced row exists.
	''' </summary>
	Private _SurveyRoomTypeID As System.Nullable(Of Integer)
	
	Private _SurveyStandardItemID As System.Nullable(Of Integer)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	''' <summary>
	''' Initializes nothing, so both link ids start as Nothing and are inserted as NULL unless
	''' assigned.
	''' </summary>
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Identity key handled like the other IDENTITY columns in this file: skipped on insert and
	''' read back once afterwards through AutoSync.OnInsert.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomStandardItemID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomStandardItemID() As Integer
		Get
			Return Me._SurveyRoomStandardItemID
		End Get
		Set
			If ((Me._SurveyRoomStandardItemID = value)  _
						= false) Then
				Me._SurveyRoomStandardItemID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyRoomTypeID
		End Get
		Set
			' Setting Nothing stores NULL, which leaves the row linked to no room type; Nothing
			' over Nothing is skipped.
			If (Me._SurveyRoomTypeID.Equals(value) = false) Then
				Me._SurveyRoomTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardItemID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardItemID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyStandardItemID
		End Get
		Set
			If (Me._SurveyStandardItemID.Equals(value) = false) Then
				Me._SurveyStandardItemID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Each of the five classes carries its own rowversion, so a conflict on one table says nothing
	''' about rows in another.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			If (System.Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			If ((Me._rowguid = value)  _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
End Class

<Table(Name:="dbo.tblSurveyRoomType")>  _
Partial Public Class tblSurveyRoomType
	
	Private _SurveyRoomTypeID As Integer
	
	Private _Description As String
	
	''' <summary>
	''' Three states map to the Bit column: True, False, and Nothing for NULL. A test for False
	''' alone misses rows whose Bit is NULL.
	''' </summary>
	Private _Discontinued As System.Nullable(Of Boolean)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypeID() As Integer
		Get
			Return Me._SurveyRoomTypeID
		End Get
		Set
			If ((Me._SurveyRoomTypeID = value)  _
						= false) Then
				Me._SurveyRoomTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			If (String.Equals(Me._Description, value) = false) Then
				Me._Description = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Discontinued() As System.Nullable(Of Boolean)
		Get
			Return Me._Discontinued
		End Get
		Set
			' Nullable(Of Boolean).Equals treats Nothing and False as different, so setting False
			' on a new object stores False.
			If (Me._Discontinued.Equals(value) = false) Then
				Me._Discontinued = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			If (System.Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			If ((Me._rowguid = value)  _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
End Class

<Table(Name:="dbo.tblSurveyRoomTypeProperty")>  _
Partial Public Class tblSurveyRoomTypeProperty
	
	''' <summary>
	''' Identity key for a row that pairs a client property id with a room type id.
	''' </summary>
	Private _SurveyRoomTypePropertyID As Integer
	
	''' <summary>
	''' No class in this file maps this id; it is an ordinary nullable integer, and NULL is allowed.
	''' </summary>
	Private _ClientPropertyID As System.Nullable(Of Integer)
	
	Private _SurveyRoomTypeID As System.Nullable(Of Integer)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypePropertyID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypePropertyID() As Integer
		Get
			Return Me._SurveyRoomTypePropertyID
		End Get
		Set
			If ((Me._SurveyRoomTypePropertyID = value)  _
						= false) Then
				Me._SurveyRoomTypePropertyID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientPropertyID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ClientPropertyID() As System.Nullable(Of Integer)
		Get
			Return Me._ClientPropertyID
		End Get
		Set
			If (Me._ClientPropertyID.Equals(value) = false) Then
				Me._ClientPropertyID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyRoomTypeID
		End Get
		Set
			If (Me._SurveyRoomTypeID.Equals(value) = false) Then
				Me._SurveyRoomTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			If (System.Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			If ((Me._rowguid = value)  _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
End Class

<Table(Name:="dbo.tblSurveyRoomTypeTranslation")>  _
Partial Public Class tblSurveyRoomTypeTranslation
	
	Private _SurveyRoomTypeTranslationID As Integer
	
	''' <summary>
	''' Unlike the ids in the link tables, both ids here are NOT NULL Integers. A new object holds 0
	''' in each until assigned, and 0 is what an insert would send.
	''' </summary>
	Private _SurveyLanguageID As Integer
	
	Private _SurveyRoomTypeID As Integer
	
	Private _SurveyRoomTypeTranslation As String
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Unlike the other identity keys here, this one uses AutoSync.Always, so LINQ to SQL reads it
	''' back after updates as well as inserts. An identity never changes, so the re-read returns the
	''' same number.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypeTranslationID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypeTranslationID() As Integer
		Get
			Return Me._SurveyRoomTypeTranslationID
		End Get
		Set
			If ((Me._SurveyRoomTypeTranslationID = value)  _
						= false) Then
				Me._SurveyRoomTypeTranslationID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyLanguageID() As Integer
		Get
			Return Me._SurveyLanguageID
		End Get
		Set
			' Integer equality decides the write. Setting 0 on a new object is skipped because the
			' field already holds 0.
			If ((Me._SurveyLanguageID = value)  _
						= false) Then
				Me._SurveyLanguageID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypeID() As Integer
		Get
			Return Me._SurveyRoomTypeID
		End Get
		Set
			If ((Me._SurveyRoomTypeID = value)  _
						= false) Then
				Me._SurveyRoomTypeID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' A translated name over 50 characters is refused by SQL Server at submit time; this class
	''' does not shorten it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyRoomTypeTranslation", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyRoomTypeTranslation() As String
		Get
			Return Me._SurveyRoomTypeTranslation
		End Get
		Set
			If (String.Equals(Me._SurveyRoomTypeTranslation, value) = false) Then
				Me._SurveyRoomTypeTranslation = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Rowversion as in the other classes: the only concurrency check for this table and refreshed
	''' after each insert and update.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			If (System.Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Like the other rowguid columns, it is sent on insert exactly as set, so assign it before
	''' adding the object to the context.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			If ((Me._rowguid = value)  _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
End Class
