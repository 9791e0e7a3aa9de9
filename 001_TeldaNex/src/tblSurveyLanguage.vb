''' <summary>
''' Maps rows of dbo.tblSurveyLanguage, each a language id with its name, for LINQ to SQL, and fills
''' the fields through Storage when rows are read. Nothing carries IsPrimaryKey, so the context
''' treats these rows as read-only and SubmitChanges will not write them. The setters only skip
''' assigning an equal value and raise no change event.
''' </summary>
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyLanguage")> _
Public Class tblSurveyLanguage
    Private _SurveyLanguageID As Integer

    Private _SurveyLanguage As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' The identity is left out of inserts and read back once the insert completes, so the server's
    ''' number replaces any value assigned in code.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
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

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguage", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property SurveyLanguage() As String
        Get
            Return Me._SurveyLanguage
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals is ordinal and case-sensitive and accepts Nothing on either
            ' side. A change in letter case alone therefore still assigns.
            If (String.Equals(Me._SurveyLanguage, value) = False) Then
                Me._SurveyLanguage = value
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
    ''' This column is not marked IsDbGenerated, so the guid is never read back from the server
    ''' after a write.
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
