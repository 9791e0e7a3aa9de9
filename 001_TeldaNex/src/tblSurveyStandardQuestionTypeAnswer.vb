' Maps dbo.tblSurveyStandardQuestionTypeAnswer rows for LINQ to SQL; each row holds one answer
' text under a question type ID, so a type's answer list is all rows sharing that ID. The ID is a
' nullable Int with no association. Rows with NULL belong to no type, and removing a type through
' this mapping leaves its answers in place. The identity key and upsize_ts are kept in step with
' the database after saves.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardQuestionTypeAnswer")> _
Partial Public Class tblSurveyStandardQuestionTypeAnswer
	
	Private _SurveyStandardQuestionTypeAnswerID As Integer
	
	Private _SurveyStandardQuestionTypeID As System.Nullable(Of Integer)
	
	Private _SurveyStandardQuestionTypeAnswer As String
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Generated by the database; valid on a new object only after SubmitChanges.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionTypeAnswerID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionTypeAnswerID() As Integer
		Get
			Return Me._SurveyStandardQuestionTypeAnswerID
		End Get
		Set
			If ((Me._SurveyStandardQuestionTypeAnswerID = value)  _
						= false) Then
				Me._SurveyStandardQuestionTypeAnswerID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Selecting a type's answers means filtering on this value. Without an OrderBy, SQL returns
	''' the matching rows in no guaranteed order.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyStandardQuestionTypeID
		End Get
		Set
			If (Me._SurveyStandardQuestionTypeID.Equals(value) = false) Then
				Me._SurveyStandardQuestionTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardQuestionTypeAnswer", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardQuestionTypeAnswer() As String
		Get
			Return Me._SurveyStandardQuestionTypeAnswer
		End Get
		Set
			' Ordinal comparison: an answer differing only in letter case is stored as a change.
			If (String.Equals(Me._SurveyStandardQuestionTypeAnswer, value) = false) Then
				Me._SurveyStandardQuestionTypeAnswer = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			' Object.Equals handles Nothing on either side before using Binary's own equality.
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
