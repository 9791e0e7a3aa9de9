' Maps dbo.tblSurveyStandardQuestion rows for LINQ to SQL: the question text plus two nullable Int
' IDs whose names match the keys of tblSurveyStandardQuestionSet and
' tblSurveyStandardQuestionType. There are no Association attributes, so grouping questions into
' sets or finding a question's type means joining on those IDs in a query. Answers for a type are
' held in tblSurveyStandardQuestionTypeAnswer under the same type ID name. Keys come from the
' database on insert, and upsize_ts is the only concurrency check.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardQuestion")> _
Partial Public Class tblSurveyStandardQuestion
	
	Private _SurveyStandardQuestionID As Integer
	
	Private _SurveyStandardQuestionSetID As System.Nullable(Of Integer)
	
	Private _SurveyStandardQuestion As String
	
	Private _SurveyStandardQuestionTypeID As System.Nullable(Of Integer)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Excluded from INSERT statements and from conflict checks; after SubmitChanges it holds the
	''' identity the database assigned.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionID() As Integer
		Get
			Return Me._SurveyStandardQuestionID
		End Get
		Set
			If ((Me._SurveyStandardQuestionID = value)  _
						= false) Then
				Me._SurveyStandardQuestionID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Nullable, so a question may belong to no set; any query that filters on a specific set ID
	''' will not return it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionSetID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionSetID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyStandardQuestionSetID
		End Get
		Set
			If (Me._SurveyStandardQuestionSetID.Equals(value) = false) Then
				Me._SurveyStandardQuestionSetID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Allows 255 characters, wider than the 50 of the other text columns; the database alone
	''' enforces the limit.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestion", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestion() As String
		Get
			Return Me._SurveyStandardQuestion
		End Get
		Set
			If (String.Equals(Me._SurveyStandardQuestion, value) = false) Then
				Me._SurveyStandardQuestion = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyStandardQuestionTypeID
		End Get
		Set
			' Nullable Equals treats Nothing and any number as different, so clearing the type is
			' recorded as a change.
			If (Me._SurveyStandardQuestionTypeID.Equals(value) = false) Then
				Me._SurveyStandardQuestionTypeID = value
			End If
		End Set
	End Property
	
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
