' Maps each row of dbo.tblPropertySpec, made up of a numbered type, a short description and a
' Discontinued flag, to an object LINQ to SQL loads and submits. LINQ to SQL fills the private
' fields named as Storage directly, and setters used by other code assign only when the value
' changes. PropertySpecID and the upsize_ts rowversion are generated by the database and copied
' back by AutoSync.
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblPropertySpec")> _
Partial Public Class tblPropertySpec

    Private _PropertySpecID As Integer

    ''' <summary>
    ''' PropertySpecType is a bare nullable number, and nothing here limits it to a set of values or
    ''' says what each value means.
    ''' </summary>
    Private _PropertySpecType As System.Nullable(Of Integer)

    Private _PropertySpecDesc As String

    Private _Discontinued As System.Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' An identity with no IsPrimaryKey flag in this mapping. IsDbGenerated leaves it out of the
    ''' INSERT, and AutoSync.OnInsert copies the new value into the field.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PropertySpecID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property PropertySpecID() As Integer
        Get
            Return Me._PropertySpecID
        End Get
        Set(ByVal value As Integer)
            If ((Me._PropertySpecID = value) _
                        = False) Then
                Me._PropertySpecID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PropertySpecType", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property PropertySpecType() As System.Nullable(Of Integer)
        Get
            Return Me._PropertySpecType
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._PropertySpecType.Equals(value) = False) Then
                Me._PropertySpecType = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PropertySpecDesc", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property PropertySpecDesc() As String
        Get
            Return Me._PropertySpecDesc
        End Get
        Set(ByVal value As String)
            ' The NVarChar(50) length is not checked here, so a 51-character description is stored
            ' in the field as given.
            If (String.Equals(Me._PropertySpecDesc, value) = False) Then
                Me._PropertySpecDesc = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Discontinued() As System.Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' Nothing over False assigns, since Nullable Equals treats a missing value as
            ' different from any Boolean.
            If (Me._Discontinued.Equals(value) = False) Then
                Me._Discontinued = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Object.Equals handles a Nothing rowversion on either side before comparing bytes,
            ' and because the column is database generated, a value set here is never written
            ' back.
            If (Object.Equals(Me._upsize_ts, value) = False) Then
                Me._upsize_ts = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._rowguid = value) _
                        = False) Then
                Me._rowguid = value
            End If
        End Set
    End Property
End Class
