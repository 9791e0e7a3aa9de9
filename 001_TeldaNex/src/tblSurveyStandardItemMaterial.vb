' Maps rows of dbo.tblSurveyStandardItemMaterial for LINQ to SQL, linking a standard item, a pack
' type and a material with a NumberOf quantity. The link columns are plain nullable Ints with no
' Association attributes, so the classes never navigate to each other; callers join on matching
' IDs, such as SurveyStandardItemID in tblSurveyStandardItem. The identity key is assigned by the
' database on insert, and upsize_ts alone guards against overlapping updates.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardItemMaterial")> _
Partial Public Class tblSurveyStandardItemMaterial
	
	''' <summary>
	''' Meaningless on a new object until SubmitChanges inserts the row; AutoSync.OnInsert then
	''' writes the database identity into this field.
	''' </summary>
	Private _SurveyMaterialID As Integer
	
	''' <summary>
	''' Nullable with no constraint in the mapping, so a material row can exist without any item;
	''' queries filtering on an item ID skip such rows.
	''' </summary>
	Private _SurveyStandardItemID As System.Nullable(Of Integer)
	
	Private _SurveyPackTypeID As System.Nullable(Of Integer)
	
	Private _MaterialID As System.Nullable(Of Integer)
	
	''' <summary>
	''' Float maps to Double, so fractional quantities such as 2.5 are kept exactly as entered,
	''' unlike the Int ID columns. Nothing means NULL in the column, not zero.
	''' </summary>
	Private _NumberOf As System.Nullable(Of Double)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyMaterialID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyMaterialID() As Integer
		Get
			Return Me._SurveyMaterialID
		End Get
		Set
			If ((Me._SurveyMaterialID = value)  _
						= false) Then
				Me._SurveyMaterialID = value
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyPackTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyPackTypeID
		End Get
		Set
			If (Me._SurveyPackTypeID.Equals(value) = false) Then
				Me._SurveyPackTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MaterialID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property MaterialID() As System.Nullable(Of Integer)
		Get
			Return Me._MaterialID
		End Get
		Set
			If (Me._MaterialID.Equals(value) = false) Then
				Me._MaterialID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NumberOf", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property NumberOf() As System.Nullable(Of Double)
		Get
			Return Me._NumberOf
		End Get
		Set
			' Nullable Equals treats Nothing and 0 as different, so clearing a quantity to Nothing
			' is recorded even when it was 0.
			If (Me._NumberOf.Equals(value) = false) Then
				Me._NumberOf = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The rowversion token is checked on update and delete. A stale value makes SubmitChanges
	''' raise a change conflict rather than overwrite another save.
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
