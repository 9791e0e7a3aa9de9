' Maps dbo.tblSurveyPackType for LINQ to SQL with a database-generated identity key, one
' NVarChar(50) text column, a rowversion and a row GUID. Setters assign only when the value really
' differs and raise no notifications.
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.tblSurveyPackType")> _
Public Class tblSurveyPackType


    Private _SurveyPackTypeID As Integer

    Private _SurveyPackType As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    <Column(Storage:="_SurveyPackTypeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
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

    <Column(Storage:="_SurveyPackType", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SurveyPackType() As String
        Get
            Return Me._SurveyPackType
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SurveyPackType, value) = False) Then
                Me._SurveyPackType = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion makes this rowversion the column LINQ to SQL compares in its UPDATE and DELETE
    ''' WHERE clauses. AutoSync.Always reloads it after every insert and update, so the next write
    ''' compares against the current value, and a mismatch surfaces as a ChangeConflictException.
    ''' </summary>
    <Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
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

    ''' <summary>
    ''' The GUID is not marked as database-generated, so the value the field holds at insert time is
    ''' the one written.
    ''' </summary>
    <Column(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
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
