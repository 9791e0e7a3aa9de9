''' <summary>
''' Maps rows of dbo.tblSurveyPackTypeTranslation for LINQ to SQL: one translated pack type name per
''' language id and pack type id. Its layout matches tblSurveyModeTranslation, but no member is
''' marked IsPrimaryKey. The context can therefore only read these rows, and SubmitChanges will not
''' insert, update or delete them. The fields are filled through Storage on reads, and the setters
''' serve code that builds or edits objects.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyPackTypeTranslation")>
Public Class tblSurveyPackTypeTranslation
    Private _SurveyPackTypeTranslationID As Integer

    Private _SurveyLanguageID As Integer

    Private _SurveyPackTypeID As Integer

    Private _PackTypeTranslation As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Identity with AutoSync.Always: the server's number is copied back after any write the
    ''' context makes, and until then a new object holds 0.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackTypeTranslationID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyPackTypeTranslationID() As Integer
        Get
            Return Me._SurveyPackTypeTranslationID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyPackTypeTranslationID = value) _
                        = False) Then
                Me._SurveyPackTypeTranslationID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column is Int NOT NULL, matching the non-nullable Integer, so NULL never appears here.
    ''' No association is declared, so the id has to be joined by hand in queries.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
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
    ''' Same handling as the language id: a plain integer with no mapped relationship.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackTypeID", DbType:="Int NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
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

    ''' <summary>
    ''' The column is a nullable NVarChar(50), so Nothing maps to NULL. Text over 50 characters is
    ''' refused by the database, not by this setter.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PackTypeTranslation", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property PackTypeTranslation() As String
        Get
            Return Me._PackTypeTranslation
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._PackTypeTranslation, value) = False) Then
                Me._PackTypeTranslation = value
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
    ''' The guid is stored as given, and the mapping never asks the server for this value.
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
