' Maps one row of the dbo.tblMaterial table to an object for LINQ to SQL, following the same
' pattern as the other table classes. Each column property is backed by the private field named in
' its Storage setting, and the DataContext fills that field directly when it loads rows. Setters
' store a value only when it differs from the current one. Conflict detection uses the upsize_ts
' rowversion, since every other column is marked UpdateCheck.Never.
Imports System
Imports System.Data.Linq
Imports System.Data.Linq.Mapping

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblMaterial")> _
Public Class tblMaterial
	
	Private _MaterialID As Integer
	
	Private _Description As String
	
	Private _CostEach As System.Nullable(Of Double)
	
	Private _SaleEach As System.Nullable(Of Double)
	
	''' <summary>
	''' NoReUse and StockBalance are SmallInt columns held as Nullable(Of Short), so a value outside
	''' -32768 to 32767 makes the conversion to Short throw before the setter is reached.
	''' </summary>
	Private _NoReUse As System.Nullable(Of Short)
	
	Private _Photo As System.Data.Linq.Binary
	
	Private _StockBalance As System.Nullable(Of Short)
	
	Private _ReOrderLevel As System.Nullable(Of Integer)
	
	Private _Discontinued As System.Nullable(Of Boolean)
	
	Private _upsize_ts As System.Data.Linq.Binary
	
	Private _rowguid As System.Guid
	
	Public Sub New()
		MyBase.New
	End Sub
	
	''' <summary>
	''' MaterialID comes from an IDENTITY column and is read back into the field after insert,
	''' rather than being chosen by the caller.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MaterialID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
	Public Property MaterialID() As Integer
		Get
			Return Me._MaterialID
		End Get
		Set
			If ((Me._MaterialID = value)  _
						= false) Then
				Me._MaterialID = value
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
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CostEach", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property CostEach() As System.Nullable(Of Double)
		Get
			Return Me._CostEach
		End Get
		Set
			If (Me._CostEach.Equals(value) = false) Then
				Me._CostEach = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SaleEach", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property SaleEach() As System.Nullable(Of Double)
		Get
			Return Me._SaleEach
		End Get
		Set
			If (Me._SaleEach.Equals(value) = false) Then
				Me._SaleEach = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NoReUse", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property NoReUse() As System.Nullable(Of Short)
		Get
			Return Me._NoReUse
		End Get
		Set
			If (Me._NoReUse.Equals(value) = false) Then
				Me._NoReUse = value
			End If
		End Set
	End Property
	
	''' <summary>
	''' Photo holds the Image column as a Binary. When both sides are present, Object.Equals
	''' compares the contents of the two Binary values, so assigning an equal image skips the write.
	''' </summary>
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Photo", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property Photo() As System.Data.Linq.Binary
		Get
			Return Me._Photo
		End Get
		Set
			If (Object.Equals(Me._Photo, value) = false) Then
				Me._Photo = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StockBalance", DbType:="SmallInt", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property StockBalance() As System.Nullable(Of Short)
		Get
			Return Me._StockBalance
		End Get
		Set
			' Nullable(Of Short).Equals makes an empty StockBalance different from 0, so setting 0
			' on a field that holds Nothing stores 0.
			If (Me._StockBalance.Equals(value) = false) Then
				Me._StockBalance = value
			End If
		End Set
	End Property
	
	<Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ReOrderLevel", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
	Public Property ReOrderLevel() As System.Nullable(Of Integer)
		Get
			Return Me._ReOrderLevel
		End Get
		Set
			If (Me._ReOrderLevel.Equals(value) = false) Then
				Me._ReOrderLevel = value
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
	''' SQL Server regenerates the rowversion on every write, and it is reloaded into _upsize_ts
	''' after each insert and update. The context compares this value to reject an update or delete
	''' of a row that has changed since it was read.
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
