' Maps dbo.tblSurveyStandardQuestionType, a table of question type names, for LINQ to SQL.
' Questions and answers refer to it through SurveyStandardQuestionTypeID, but with no
' associations, those links exist only in queries that join on the ID. The key is an identity read
' back on insert, and upsize_ts alone detects conflicting updates.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardQuestionType")> _
Partial Public Class tblSurveyStandardQuestionType
	
	Private _SurveyStandardQuestionTypeID As Integer
	
	Private _SurveyStandardQuestionType As String
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Stays at the Integer default on a new object until the insert completes and
	''' AutoSync.OnInsert copies the generated value back.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionTypeID() As Integer
		Get
			Return Me._SurveyStandardQuestionTypeID
		End Get
		Set
			If ((Me._SurveyStandardQuestionTypeID = value)  _
						= false) Then
				Me._SurveyStandardQuestionTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionType() As String
		Get
			Return Me._SurveyStandardQuestionType
		End Get
		Set
			' The comparison is ordinal and case-sensitive, so changing only letter case still
			' assigns the new value.
			If (String.Equals(Me._SurveyStandardQuestionType, value) = false) Then
				Me._SurveyStandardQuestionType = value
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
