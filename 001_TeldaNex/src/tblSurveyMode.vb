''' <summary>
''' Maps rows of dbo.tblSurveyMode for LINQ to SQL: a mode name and a nullable NotIncluded flag
''' under an identity key. SurveyModeID is marked IsPrimaryKey, so the context can track, update and
''' delete these rows. Every other column uses UpdateCheck.Never, so the rowversion is the only
''' value checked for conflicts.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyMode")> _
Public Class tblSurveyMode
    Private _SurveyModeID As Integer

    Private _SurveyMode As String

    Private _NotIncluded As System.Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' This is both the primary key and the identity. It is left out of the INSERT and copied back
    ''' by AutoSync.OnInsert, so a new object holds its real id only after SubmitChanges.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyModeID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyModeID() As Integer
        Get
            Return Me._SurveyModeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyModeID = value) _
                        = False) Then
                Me._SurveyModeID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyMode", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyMode() As String
        Get
            Return Me._SurveyMode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SurveyMode, value) = False) Then
                Me._SurveyMode = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The flag has three states: True, False, and Nothing for a NULL bit. Nullable Equals treats
    ''' Nothing and False as different, so setting False on a NULL row assigns, and the context sees
    ''' a change.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NotIncluded", DbType:="Bit", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property NotIncluded() As System.Nullable(Of Boolean)
        Get
            Return Me._NotIncluded
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._NotIncluded.Equals(value) = False) Then
                Me._NotIncluded = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' On an update or delete, the context matches the row by this rowversion. If another writer
    ''' changed the row, no row matches and SubmitChanges throws ChangeConflictException.
    ''' AutoSync.Always then reloads the new value.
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

    ''' <summary>
    ''' The guid sent on insert is the one the object holds, and the server's value is never read
    ''' back.
    ''' </summary>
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
