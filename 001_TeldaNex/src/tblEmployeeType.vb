' Maps one row of the dbo.tblEmployeeType SQL Server table to an object for LINQ to SQL, with one
' property per column. A DataContext loads rows by writing straight into the private fields named
' in each Storage setting, so the property setters run only when application code assigns values.
' Each setter writes its field only if the new value differs from the current one. Conflict
' detection rests on the upsize_ts rowversion column, since every data column is marked
' UpdateCheck.Never.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblEmployeeType")> _
Public Class tblEmployeeType
	
	Private _EmployeeTypeID As Integer
	
	Private _Description As String
	
	Private _NormalRate As System.Nullable(Of Double)
	
	Private _OT1Rate As System.Nullable(Of Double)
	
	Private _OT2Rate As System.Nullable(Of Double)
	
	Private _Overnight As System.Nullable(Of Double)
	
	Private _Discontinue As System.Nullable(Of Boolean)
	
	Private _ACCOUNT_REF As String
	
	Private _GroupOther As System.Nullable(Of Boolean)
	
	Private _OrderNo As System.Nullable(Of Integer)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' The identity value is generated by SQL Server, and AutoSync.OnInsert makes the context copy
	''' it into _EmployeeTypeID after the INSERT. A new object therefore reads 0 until SubmitChanges
	''' succeeds.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property EmployeeTypeID() As Integer
		Get
			Return Me._EmployeeTypeID
		End Get
		Set
			If ((Me._EmployeeTypeID = value)  _
						= false) Then
				Me._EmployeeTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			' String.Equals accepts Nothing on either side. Nothing against Nothing counts as
			' equal and skips the write, while Nothing against an empty string counts as different
			' and stores the empty string. The setter does not check the 50-character limit of the
			' column.
			If (String.Equals(Me._Description, value) = false) Then
				Me._Description = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NormalRate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property NormalRate() As System.Nullable(Of Double)
		Get
			Return Me._NormalRate
		End Get
		Set
			' Nullable(Of Double).Equals treats two empty values as equal and an empty value
			' against a present one as different. Changing NormalRate from Nothing to 12.5 stores
			' 12.5, and setting Nothing on a field that is already empty does nothing.
			If (Me._NormalRate.Equals(value) = false) Then
				Me._NormalRate = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OT1Rate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property OT1Rate() As System.Nullable(Of Double)
		Get
			Return Me._OT1Rate
		End Get
		Set
			If (Me._OT1Rate.Equals(value) = false) Then
				Me._OT1Rate = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OT2Rate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property OT2Rate() As System.Nullable(Of Double)
		Get
			Return Me._OT2Rate
		End Get
		Set
			If (Me._OT2Rate.Equals(value) = false) Then
				Me._OT2Rate = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Overnight", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Overnight() As System.Nullable(Of Double)
		Get
			Return Me._Overnight
		End Get
		Set
			If (Me._Overnight.Equals(value) = false) Then
				Me._Overnight = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinue", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Discontinue() As System.Nullable(Of Boolean)
		Get
			Return Me._Discontinue
		End Get
		Set
			If (Me._Discontinue.Equals(value) = false) Then
				Me._Discontinue = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ACCOUNT_REF", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ACCOUNT_REF() As String
		Get
			Return Me._ACCOUNT_REF
		End Get
		Set
			If (String.Equals(Me._ACCOUNT_REF, value) = false) Then
				Me._ACCOUNT_REF = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_GroupOther", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property GroupOther() As System.Nullable(Of Boolean)
		Get
			Return Me._GroupOther
		End Get
		Set
			If (Me._GroupOther.Equals(value) = false) Then
				Me._GroupOther = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OrderNo", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property OrderNo() As System.Nullable(Of Integer)
		Get
			Return Me._OrderNo
		End Get
		Set
			If (Me._OrderNo.Equals(value) = false) Then
				Me._OrderNo = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' SQL Server changes this rowversion on every write. IsVersion makes the context compare it in
	''' UPDATE and DELETE statements to detect conflicting edits, and AutoSync.Always reloads it
	''' after each insert and update.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property upsize_ts() As System.Data.Linq.Binary
		Get
			Return Me._upsize_ts
		End Get
		Set
			' Object.Equals handles Nothing on either side before it compares the two Binary
			' values.
			If (Object.Equals(Me._upsize_ts, value) = false) Then
				Me._upsize_ts = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' rowguid is not marked as database-generated, so the value the property holds when the row is
	''' inserted is the one sent to the NOT NULL column.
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
