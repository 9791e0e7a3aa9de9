' Maps each row of dbo.tblDepartment to an object for LINQ to SQL, pairing a department code and
' name with a company number and two nullable flags. LINQ to SQL writes loaded values straight
' into the private fields named as Storage, so setters run only when other code assigns, and then
' change a field only when its value differs. DepartmentID and the upsize_ts rowversion are
' generated by the database and copied back by AutoSync, while rowguid is sent as the field holds
' it.
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblDepartment")> _
Partial Public Class tblDepartment

    Private _DepartmentID As Integer

    ''' <summary>
    ''' Only the number is mapped, nothing in this class checks it against tblCompany rows, and
    ''' Nothing is allowed.
    ''' </summary>
    Private _CompanyID As System.Nullable(Of Integer)

    Private _DepartmentCode As String

    Private _DepartmentName As String

    Private _Discontinued As System.Nullable(Of Boolean)

    ''' <summary>
    ''' Kept apart from Discontinued, and each can be True, False or Nothing on its own, so code
    ''' reading them must decide how a NULL bit counts.
    ''' </summary>
    Private _BlockedAccess As System.Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' An identity like tblCompany.CompanyID but with no IsPrimaryKey flag here, and
    ''' AutoSync.OnInsert still copies the generated value into the field after an insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property DepartmentID() As Integer
        Get
            Return Me._DepartmentID
        End Get
        Set(ByVal value As Integer)
            If ((Me._DepartmentID = value) _
                        = False) Then
                Me._DepartmentID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyID() As System.Nullable(Of Integer)
        Get
            Return Me._CompanyID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._CompanyID.Equals(value) = False) Then
                Me._CompanyID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared NVarChar(15), yet a 16-character code passes the setter untouched, leaving any
    ''' length check to the database.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentCode", DbType:="NVarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property DepartmentCode() As String
        Get
            Return Me._DepartmentCode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DepartmentCode, value) = False) Then
                Me._DepartmentCode = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentName", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property DepartmentName() As String
        Get
            Return Me._DepartmentName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DepartmentName, value) = False) Then
                Me._DepartmentName = value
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BlockedAccess", DbType:="Bit", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BlockedAccess() As System.Nullable(Of Boolean)
        Get
            Return Me._BlockedAccess
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' With the field at True, setting True skips the assignment while setting Nothing
            ' replaces it, so the column becomes NULL on submit.
            If (Me._BlockedAccess.Equals(value) = False) Then
                Me._BlockedAccess = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion marks this rowversion as the row's version column. AutoSync.Always reloads it
    ''' after each insert and update, and IsDbGenerated keeps a value set in code from being
    ''' written.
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
            ' Guid equality compares the whole value, so reassigning an equal Guid does nothing.
            If ((Me._rowguid = value) _
                        = False) Then
                Me._rowguid = value
            End If
        End Set
    End Property
End Class
