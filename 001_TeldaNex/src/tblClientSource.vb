' Maps each row of dbo.tblClientSource to an object that LINQ to SQL loads and submits. Each
' ColumnAttribute names a private field as Storage, so the library writes loaded values straight
' into those fields and skips the setters. Setters called from other code assign only when the new
' value differs and raise no change events. The identity ID and the upsize_ts rowversion are
' generated by the database and copied back by AutoSync, while rowguid is sent as the field holds
' it.
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblClientSource")> _
Partial Public Class tblClientSource

    Private _ClientSourceID As Integer

    Private _ClientSource As String

    Private _CompanyID As System.Nullable(Of Integer)

    Private _Discontinued As System.Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IsDbGenerated keeps this column out of the INSERT, and AutoSync.OnInsert reads the identity
    ''' value back into the field once the insert has run, so the value means something only after a
    ''' submit.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientSourceID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property ClientSourceID() As Integer
        Get
            Return Me._ClientSourceID
        End Get
        Set(ByVal value As Integer)
            If ((Me._ClientSourceID = value) _
                        = False) Then
                Me._ClientSourceID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ClientSource", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property ClientSource() As String
        Get
            Return Me._ClientSource
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals accepts Nothing on either side without throwing, but
            ' Nothing and an empty string are unequal, so setting "" over Nothing assigns.
            If (String.Equals(Me._ClientSource, value) = False) Then
                Me._ClientSource = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyID() As System.Nullable(Of Integer)
        Get
            Return Me._CompanyID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nullable Equals treats two Nothing values as equal and otherwise compares the
            ' numbers: with the field at 4, setting 4 skips the assignment and setting Nothing
            ' performs it.
            If (Me._CompanyID.Equals(value) = False) Then
                Me._CompanyID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Discontinued() As System.Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._Discontinued.Equals(value) = False) Then
                Me._Discontinued = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' AutoSync.Always refreshes this rowversion from the database after both inserts and updates,
    ''' and IsDbGenerated means a value set in code is never written to the column.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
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
