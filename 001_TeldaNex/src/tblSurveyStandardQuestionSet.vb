' Maps dbo.tblSurveyStandardQuestionSet, a table of named question sets, for LINQ to SQL.
' tblSurveyStandardQuestion rows refer to it through the same-named ID, but no association
' connects the two classes. The ID is database-generated and read back on insert, and upsize_ts is
' the only concurrency check.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardQuestionSet")> _
Partial Public Class tblSurveyStandardQuestionSet
	
	Private _SurveyStandardQuestionSetID As Integer
	
	Private _SurveyStandardQuestionSet As String
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Not part of the INSERT. A new set has no usable ID until SubmitChanges returns, so questions
	''' that should point to it can only be given its ID afterwards.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionSetID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionSetID() As Integer
		Get
			Return Me._SurveyStandardQuestionSetID
		End Get
		Set
			If ((Me._SurveyStandardQuestionSetID = value)  _
						= false) Then
				Me._SurveyStandardQuestionSetID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionSet", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionSet() As String
		Get
			Return Me._SurveyStandardQuestionSet
		End Get
		Set
			' String.Equals is ordinal, so renaming a set by changing only letter case still
			' counts as a new value.
			If (String.Equals(Me._SurveyStandardQuestionSet, value) = false) Then
				Me._SurveyStandardQuestionSet = value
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
