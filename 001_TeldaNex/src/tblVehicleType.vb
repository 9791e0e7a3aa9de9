' Maps one row of the dbo.tblVehicleType table to an object for LINQ to SQL. Its properties are
' backed by the fields named in each Storage setting, and its setters write only when the value
' changes. VehicleTypeID is declared as the primary key, which the DataContext uses to identify
' the row when it tracks, updates and deletes it.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblVehicleType")> _
Public Class tblVehicleType
	
	Private _VehicleTypeID As Integer
	
	Private _Description As String
	
	Private _EmployeeTypes As String
	
	Private _OrderNo As System.Nullable(Of Integer)
	
	Private _Discontinued As System.Nullable(Of Boolean)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' With IsPrimaryKey and IsDbGenerated together, SQL Server assigns the key on insert and
	''' AutoSync.OnInsert copies it back. The context keeps one tracked object per key value.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VehicleTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=true, IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property VehicleTypeID() As Integer
		Get
			Return Me._VehicleTypeID
		End Get
		Set
			If ((Me._VehicleTypeID = value)  _
						= false) Then
				Me._VehicleTypeID = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Description", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Description() As String
		Get
			Return Me._Description
		End Get
		Set
			If (String.Equals(Me._Description, value) = false) Then
				Me._Description = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' EmployeeTypes is a free-text NVarChar(255) column, and the setter stores whatever string it
	''' receives without parsing it or checking its length.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeTypes", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property EmployeeTypes() As String
		Get
			Return Me._EmployeeTypes
		End Get
		Set
			If (String.Equals(Me._EmployeeTypes, value) = false) Then
				Me._EmployeeTypes = value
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
	''' Only this rowversion column takes part in conflict checks, because every other column is
	''' marked UpdateCheck.Never.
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
