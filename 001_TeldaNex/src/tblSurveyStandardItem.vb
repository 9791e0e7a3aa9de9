' Maps each row of the dbo.tblSurveyStandardItem table to an object for LINQ to SQL. Every private
' field is paired with a public property whose Column attribute names that field as Storage, so
' the DataContext reads and writes the fields directly when loading or saving rows, while
' application code goes through the properties. The key is an identity column filled in by the
' database on insert. Because every other column opts out of update checks, only the rowversion
' column is used to detect conflicting updates. Setters assign only when the new value differs and
' raise no change events, so LINQ to SQL finds edits by comparing against its own snapshot of the
' loaded row.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Table(Name := "dbo.tblSurveyStandardItem")> _
Partial Public Class tblSurveyStandardItem
	
	''' <summary>
	''' Holds the Integer default on a new object until SubmitChanges inserts the row and
	''' AutoSync.OnInsert copies the database-assigned identity back into this field.
	''' </summary>
	Private _SurveyStandardItemID As Integer
	
	Private _Description As String
	
	''' <summary>
	''' VolumeFt and VolumeM, like the weight and dimension pairs below, are independent columns.
	''' Setting one never updates its partner, so a caller that changes one unit must also set the
	''' other, or the two will disagree.
	''' </summary>
	Private _VolumeFt As System.Nullable(Of Single)
	
	Private _VolumeM As System.Nullable(Of Single)
	
	Private _InsuranceValue As System.Nullable(Of Single)
	
	Private _WeightKG As System.Nullable(Of Single)
	
	Private _WeightLBS As System.Nullable(Of Single)
	
	''' <summary>
	''' Dimensions are whole numbers (Int columns), while volumes, weights and insurance value are
	''' 4-byte Real values mapped to Single.
	''' </summary>
	Private _ItemHeightCM As System.Nullable(Of Integer)
	
	Private _ItemHeightINS As System.Nullable(Of Integer)
	
	Private _ItemWidthCM As System.Nullable(Of Integer)
	
	Private _ItemWidthINS As System.Nullable(Of Integer)
	
	Private _ItemDepthCM As System.Nullable(Of Integer)
	
	Private _ItemDepthINS As System.Nullable(Of Integer)
	
	Private _DefaultSurveyPackTypeID As System.Nullable(Of Integer)
	
	Private _DefaultConditionID As System.Nullable(Of Integer)
	
	Private _Discontinued As System.Nullable(Of Boolean)
	
	''' <summary>
	''' SQL Server rewrites this on every insert and update. AutoSync.Always makes LINQ to SQL
	''' re-read it after each save, so the next update compares against the current version.
	''' </summary>
	Private _upsize_ts As System.Data.Linq.Binary
	
	''' <summary>
	''' The mapping does not generate this value, so whatever the field holds when the row is
	''' inserted is what gets stored.
	''' </summary>
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' IsDbGenerated keeps this column out of INSERT statements. UpdateCheck.Never keeps it out of
	''' the WHERE clause used for conflict detection, which relies on upsize_ts instead.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyStandardItemID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SurveyStandardItemID() As Integer
		Get
			Return Me._SurveyStandardItemID
		End Get
		Set
			' Skipping an equal value only avoids a redundant write. The class raises no change
			' notification, so the DataContext finds edits by comparing against its original copy
			' of the row.
			If ((Me._SurveyStandardItemID = value)  _
						= false) Then
				Me._SurveyStandardItemID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The property does not enforce the NVarChar(50) limit; a longer string is accepted here and
	''' is checked only by the database when changes are submitted.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			' String.Equals is ordinal and case-sensitive and treats two Nothing values as equal.
			' Changing "Chair" to "chair" is stored as a change, while Nothing to Nothing is not.
			If (String.Equals(Me._Description, value) = false) Then
				Me._Description = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VolumeFt", DbType:="Real", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property VolumeFt() As System.Nullable(Of Single)
		Get
			Return Me._VolumeFt
		End Get
		Set
			' Nullable Equals counts two empty values as equal and compares present values with
			' Single.Equals. Nothing to Nothing is skipped, while Nothing to 0 is assigned.
			If (Me._VolumeFt.Equals(value) = false) Then
				Me._VolumeFt = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VolumeM", DbType:="Real", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property VolumeM() As System.Nullable(Of Single)
		Get
			Return Me._VolumeM
		End Get
		Set
			If (Me._VolumeM.Equals(value) = false) Then
				Me._VolumeM = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Stored as a 4-byte Real, so only about seven significant digits survive; for example,
	''' 1234567.89 comes back as 1234568.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InsuranceValue", DbType:="Real", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property InsuranceValue() As System.Nullable(Of Single)
		Get
			Return Me._InsuranceValue
		End Get
		Set
			If (Me._InsuranceValue.Equals(value) = false) Then
				Me._InsuranceValue = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Setting WeightKG to 10 leaves WeightLBS at whatever it held before, since nothing converts
	''' between the two.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WeightKG", DbType:="Real", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property WeightKG() As System.Nullable(Of Single)
		Get
			Return Me._WeightKG
		End Get
		Set
			If (Me._WeightKG.Equals(value) = false) Then
				Me._WeightKG = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_WeightLBS", DbType:="Real", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property WeightLBS() As System.Nullable(Of Single)
		Get
			Return Me._WeightLBS
		End Get
		Set
			If (Me._WeightLBS.Equals(value) = false) Then
				Me._WeightLBS = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemHeightCM", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ItemHeightCM() As System.Nullable(Of Integer)
		Get
			Return Me._ItemHeightCM
		End Get
		Set
			If (Me._ItemHeightCM.Equals(value) = false) Then
				Me._ItemHeightCM = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemHeightINS", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ItemHeightINS() As System.Nullable(Of Integer)
		Get
			Return Me._ItemHeightINS
		End Get
		Set
			If (Me._ItemHeightINS.Equals(value) = false) Then
				Me._ItemHeightINS = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemWidthCM", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ItemWidthCM() As System.Nullable(Of Integer)
		Get
			Return Me._ItemWidthCM
		End Get
		Set
			If (Me._ItemWidthCM.Equals(value) = false) Then
				Me._ItemWidthCM = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemWidthINS", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ItemWidthINS() As System.Nullable(Of Integer)
		Get
			Return Me._ItemWidthINS
		End Get
		Set
			If (Me._ItemWidthINS.Equals(value) = false) Then
				Me._ItemWidthINS = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemDepthCM", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ItemDepthCM() As System.Nullable(Of Integer)
		Get
			Return Me._ItemDepthCM
		End Get
		Set
			If (Me._ItemDepthCM.Equals(value) = false) Then
				Me._ItemDepthCM = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemDepthINS", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ItemDepthINS() As System.Nullable(Of Integer)
		Get
			Return Me._ItemDepthINS
		End Get
		Set
			If (Me._ItemDepthINS.Equals(value) = false) Then
				Me._ItemDepthINS = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' A plain nullable Int with no Association attribute, so no related object is loaded through
	''' it and the mapping enforces no link; queries must join on the ID explicitly.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DefaultSurveyPackTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DefaultSurveyPackTypeID() As System.Nullable(Of Integer)
		Get
			Return Me._DefaultSurveyPackTypeID
		End Get
		Set
			If (Me._DefaultSurveyPackTypeID.Equals(value) = false) Then
				Me._DefaultSurveyPackTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DefaultConditionID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property DefaultConditionID() As System.Nullable(Of Integer)
		Get
			Return Me._DefaultConditionID
		End Get
		Set
			If (Me._DefaultConditionID.Equals(value) = false) Then
				Me._DefaultConditionID = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' A nullable Bit can hold True, False or NULL. A query comparing Discontinued to False
	''' therefore does not return rows where it is NULL.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Discontinued() As System.Nullable(Of Boolean)
		Get
			Return Me._Discontinued
		End Get
		Set
			If (Me._Discontinued.Equals(value) = false) Then
				Me._Discontinued = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' IsVersion makes this the optimistic-concurrency token: updates and deletes include its
	''' loaded value in the WHERE clause. If another save changed the row in between, SubmitChanges
	''' throws ChangeConflictException instead of overwriting it.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			' Object.Equals handles Nothing on either side before deferring to Binary's own
			' equality.
			If (Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' The Guid field is non-nullable, so a value is always sent for this NOT NULL column; nothing
	''' in the mapping generates it.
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
