' Maps dbo.tblSurveyStandardItemTranslation rows for LINQ to SQL; each row pairs a language ID and
' a standard item ID with translated text for that item. No association or uniqueness is declared,
' so nothing here prevents two rows for the same item and language. A lookup must filter on both
' IDs and decide which of several matches to use. The identity key and upsize_ts are refreshed
' from the database after saves, and the other columns never take part in conflict checks.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardItemTranslation")> _
Partial Public Class tblSurveyStandardItemTranslation
	
	Private _SurveyStandardItemTranslationID As Integer
	
	Private _SurveyLanguageID As System.Nullable(Of Integer)
	
	Private _SurveyStandardItemID As System.Nullable(Of Integer)
	
	Private _SurveyStandardItemTranslation As String
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' Left out of the INSERT and read back through AutoSync.OnInsert, so the value is valid only
	''' after SubmitChanges.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardItemTranslationID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardItemTranslationID() As Integer
		Get
			Return Me._SurveyStandardItemTranslationID
		End Get
		Set
			If ((Me._SurveyStandardItemTranslationID = value)  _
						= false) Then
				Me._SurveyStandardItemTranslationID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyLanguageID() As System.Nullable(Of Integer)
		Get
			Return Me._SurveyLanguageID
		End Get
		Set
			If (Me._SurveyLanguageID.Equals(value) = false) Then
				Me._SurveyLanguageID = value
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
	''' Only the database enforces the NVarChar(50) limit; the setter accepts any length.
	''' String.Equals is ordinal, so a change in letter case alone is stored as a change.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardItemTranslation", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardItemTranslation() As String
		Get
			Return Me._SurveyStandardItemTranslation
		End Get
		Set
			If (String.Equals(Me._SurveyStandardItemTranslation, value) = false) Then
				Me._SurveyStandardItemTranslation = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' AutoSync.Always refreshes this after every insert and update, which the next update needs in
	''' order to pass the version check.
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
