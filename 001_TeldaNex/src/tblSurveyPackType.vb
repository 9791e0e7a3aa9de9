''' <summary>
''' Maps rows of dbo.tblSurveyPackType, a pack type name under an identity primary key, for LINQ to
''' SQL. Because the class has a key, the context tracks its rows and can write them back. The
''' setters raise no events, so the context detects changes by comparing against its snapshot.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyPackType")> _
Public Class tblSurveyPackType
    Private _SurveyPackTypeID As Integer

    Private _SurveyPackType As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' A new object holds 0 here until SubmitChanges inserts it. AutoSync.OnInsert then writes the
    ''' server's identity into the field.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackTypeID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyPackTypeID() As Integer
        Get
            Return Me._SurveyPackTypeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyPackTypeID = value) _
                        = False) Then
                Me._SurveyPackTypeID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackType", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyPackType() As String
        Get
            Return Me._SurveyPackType
        End Get
        Set(ByVal value As String)
            ' The comparison is ordinal and case-sensitive, and Nothing equals only Nothing.
            If (String.Equals(Me._SurveyPackType, value) = False) Then
                Me._SurveyPackType = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This rowversion is the concurrency token. An update or delete fails with
    ''' ChangeConflictException when the stored value no longer matches this one.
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
