' Maps dbo.tblSurveyStandardRoom rows for LINQ to SQL; each row pairs a client property ID with a
' survey room type ID. Neither ID has an association or a NOT NULL constraint, so a row can exist
' with either left empty, and finding the room type or property needs an explicit join. The
' identity key is read back on insert, and the rowversion is refreshed after every save.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardRoom")> _
Partial Public Class tblSurveyStandardRoom
	
	Private _SurveyStandardRoomID As Integer
	
	Private _ClientPropertyID As System.Nullable(Of Integer)
	
	Private _SurveyRoomTypeID As System.Nullable(Of Integer)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Excluded from INSERT statements and from the WHERE clause of updates; conflict detection
	''' relies on upsize_ts.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardRoomID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardRoomID() As Integer
		Get
			Return Me._SurveyStandardRoomID
		End Get
		Set
			If ((Me._SurveyStandardRoomID = value)  _
						= false) Then
				Me._SurveyStandardRoomID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable, so a room need not be tied to a property; any query filtering on a specific
	''' property ID misses such rows.
	''' </summary>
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
	
	''' <summary>
	''' The concurrency token: a save made from a stale copy raises a change conflict instead of
	''' overwriting the newer row.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			If (Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Non-nullable Guid, so a value is always sent for this NOT NULL column; the mapping does not
	''' generate it.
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
