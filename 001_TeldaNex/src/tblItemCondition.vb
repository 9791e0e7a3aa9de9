' Maps dbo.tblItemCondition rows for LINQ to SQL, giving an identity ConditionID, a short code, a
' text description, a rowversion and a rowguid. Each property reads its private field, and each
' setter writes only when the value differs.
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.tblItemCondition")> _
Public Class tblItemCondition
	Private _ConditionID As Integer

	Private _ConditionCode As String

	Private _Condition As String

	Private _upsize_ts As System.Data.Linq.Binary

	Private _rowguid As System.Guid

	Public Sub New()
		MyBase.New
	End Sub

	''' <summary>
	''' The database generates the value on insert, and AutoSync.OnInsert copies it back into
	''' _ConditionID afterwards.
	''' </summary>
	<Column(Storage:="_ConditionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)> _
	Public Property ConditionID() As Integer
		Get
			Return Me._ConditionID
		End Get
		Set
			If ((Me._ConditionID = value) _
						= false) Then
				Me._ConditionID = value
			End If
		End Set
	End Property

	''' <summary>
	''' The code column holds at most 4 characters, and the setter does not enforce this limit.
	''' </summary>
	<Column(Storage:="_ConditionCode", DbType:="NVarChar(4)", UpdateCheck:=UpdateCheck.Never)> _
	Public Property ConditionCode() As String
		Get
			Return Me._ConditionCode
		End Get
		Set
			If (String.Equals(Me._ConditionCode, value) = false) Then
				Me._ConditionCode = value
			End If
		End Set
	End Property

	<Column(Storage:="_Condition", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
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

	''' <summary>
	''' Rowversion set by the database and refreshed after every submit because of AutoSync.Always.
	''' </summary>
	<Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)> _
	Public Property upsize_ts() As Global.System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			If (Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property

	<Column(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
	Public Property rowguid() As System.Guid
		Get
			Return Me._rowguid
		End Get
		Set
			' Value equality on Guid, so reassigning the same Guid does not write the field.
			If ((Me._rowguid = value) _
						= false) Then
				Me._rowguid = value
			End If
		End Set
	End Property
End Class
