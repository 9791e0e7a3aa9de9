''' <summary>
''' Maps rows of dbo.tblSurveyModeTranslation for LINQ to SQL: one translated mode name per pair of
''' language id and mode id. The id is the primary key, so rows can be inserted, updated and
''' deleted, and only the rowversion guards against conflicting writes. Both foreign ids are plain
''' non-nullable integers with no association declared. Any link to another table therefore exists
''' only as a join written in a query.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyModeTranslation")> _
Public Class tblSurveyModeTranslation
    Private _SurveyModeTranslationID As Integer

    Private _SurveyLanguageID As Integer

    Private _SurveyModeID As Integer

    Private _ModeTranslation As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' AutoSync.Always re-reads the identity after updates as well as inserts, although an identity
    ''' keeps its value once assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyModeTranslationID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyModeTranslationID() As Integer
        Get
            Return Me._SurveyModeTranslationID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyModeTranslationID = value) _
                        = False) Then
                Me._SurveyModeTranslationID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' This id is NOT NULL and non-nullable, so a new object starts at 0 and is inserted with 0
    ''' unless code sets an id. The mapping does not check that the id exists anywhere.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int NOT NULL",
        UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)>
    Public Property SurveyLanguageID() As Integer
        Get
            Return Me._SurveyLanguageID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyLanguageID = value) _
                        = False) Then
                Me._SurveyLanguageID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rules as the language id: it defaults to 0 and is written exactly as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyModeID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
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

    ''' <summary>
    ''' The column is a nullable NVarChar(50), so Nothing is stored as NULL, and the column holds at
    ''' most 50 characters.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ModeTranslation", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property ModeTranslation() As String
        Get
            Return Me._ModeTranslation
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ModeTranslation, value) = False) Then
                Me._ModeTranslation = value
            End If
        End Set
    End Property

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
    ''' The guid is stored as given, and the server never supplies it back to the object.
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
