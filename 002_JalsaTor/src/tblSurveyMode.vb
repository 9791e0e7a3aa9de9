' Maps each row of dbo.tblSurveyMode to one object for LINQ to SQL, which reads and writes the
' private fields named by each Column attribute's Storage rather than calling the setters. The
' class raises no change events, so a DataContext tracking these objects must keep copies of their
' original values to find edits. Every column opts out of update checks, which leaves the
' rowversion column as the only concurrency test.
Imports System.Data.Linq.Mapping

<Table(Name:="dbo.tblSurveyMode")> _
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
    ''' The database generates the identity key, so LINQ to SQL leaves it out of the INSERT and
    ''' AutoSync.OnInsert copies the new value back into _SurveyModeID afterwards.
    ''' </summary>
    <Column(Storage:="_SurveyModeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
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

    <Column(Storage:="_SurveyMode", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SurveyMode() As String
        Get
            Return Me._SurveyMode
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals is ordinal and case-sensitive and accepts Nothing on either
            ' side, so "Web" to "web" counts as a change while Nothing to Nothing does not.
            If (String.Equals(Me._SurveyMode, value) = False) Then
                Me._SurveyMode = value
            End If
        End Set
    End Property

    <Column(Storage:="_NotIncluded", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property NotIncluded() As System.Nullable(Of Boolean)
        Get
            Return Me._NotIncluded
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' Nullable equality treats two empty values as equal and an empty value as unequal to
            ' False, so clearing an empty flag is skipped but going from False to Nothing assigns.
            If (Me._NotIncluded.Equals(value) = False) Then
                Me._NotIncluded = value
            End If
        End Set
    End Property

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
