''' <summary>
''' Maps rows of dbo.tblSurveyConditionTranslation for LINQ to SQL. Each row holds a translated
''' condition text plus the language id and item-condition id it belongs to, and both ids are
''' nullable. Each column names a private field as Storage, so the data context fills the fields
''' directly when it reads rows, and the setters run only when application code assigns a value. No
''' member is marked IsPrimaryKey, so the context can query these rows but will not insert, update
''' or delete them through SubmitChanges.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyConditionTranslation")> _
Public Class tblSurveyConditionTranslation
    Private _SurveyConditionTranslationID As Integer

    Private _SurveyLanguageID As System.Nullable(Of Integer)

    Private _ItemConditionID As System.Nullable(Of Integer)

    Private _ConditionTranslation As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Identity column: IsDbGenerated keeps it out of the INSERT, and AutoSync.OnInsert copies the
    ''' server's number into the field afterwards.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyConditionTranslationID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyConditionTranslationID() As Integer
        Get
            Return Me._SurveyConditionTranslationID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyConditionTranslationID = value) _
                        = False) Then
                Me._SurveyConditionTranslationID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyLanguageID() As System.Nullable(Of Integer)
        Get
            Return Me._SurveyLanguageID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nullable Equals treats two Nothing values as equal and treats Nothing against any
            ' number as different, so clearing an id that was set still assigns.
            If (Me._SurveyLanguageID.Equals(value) = False) Then
                Me._SurveyLanguageID = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ItemConditionID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property ItemConditionID() As System.Nullable(Of Integer)
        Get
            Return Me._ItemConditionID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._ItemConditionID.Equals(value) = False) Then
                Me._ItemConditionID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column holds at most 50 characters. The setter checks no length, so only the database
    ''' rejects a text that is too long.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ConditionTranslation", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property ConditionTranslation() As String
        Get
            Return Me._ConditionTranslation
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ConditionTranslation, value) = False) Then
                Me._ConditionTranslation = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion makes this rowversion the concurrency token. AutoSync.Always copies the server's
    ''' new value back after every write the context makes.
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
    ''' This column is not database-generated in the mapping, so the value stored is whatever the
    ''' object carries.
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
