' Maps rows of dbo.tblSurveyPackTypeTranslation, each holding a translated text with a language ID
' and a pack type ID, to LINQ to SQL entities that announce their own edits. Each setter that sees
' a real change calls SendPropertyChanging, stores the value, then calls SendPropertyChanged with
' the property's name. A DataContext that listens for PropertyChanging can copy an entity's
' original values when the first change arrives instead of copying every loaded row in advance.
' The two ID columns are plain integers with no association mapping here, so related rows must be
' looked up by value.
Imports System.Data.Linq.Mapping
Imports System.ComponentModel

<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblSurveyPackTypeTranslation")> _
Public Class tblSurveyPackTypeTranslation
    Implements System.ComponentModel.INotifyPropertyChanging, System.ComponentModel.INotifyPropertyChanged

    ''' <summary>
    ''' One shared args object with an empty property name is reused for every PropertyChanging
    ''' event, so listeners learn only that this entity is about to change, not which property, and
    ''' no allocation happens per call.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs([String].Empty)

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
    ''' Unlike the keys of the other two tables, this key uses AutoSync.Always, so the identity
    ''' value is read back after updates as well as after the insert.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackTypeTranslationID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property SurveyPackTypeTranslationID() As Integer
        Get
            Return Me._SurveyPackTypeTranslationID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyPackTypeTranslationID = value) = False) Then
                ' PropertyChanging has to fire before the field is written so a tracker can still
                ' capture the old value. If it fired afterwards, the new value would be recorded
                ' as the original, and the edit would not be seen as a change.
                Me.SendPropertyChanging()
                Me._SurveyPackTypeTranslationID = value
                Me.SendPropertyChanged("SurveyPackTypeTranslationID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyLanguageID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property SurveyLanguageID() As Integer
        Get
            Return Me._SurveyLanguageID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyLanguageID = value) = False) Then
                Me.SendPropertyChanging()
                Me._SurveyLanguageID = value
                Me.SendPropertyChanged("SurveyLanguageID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SurveyPackTypeID", DbType:="Int NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property SurveyPackTypeID() As Integer
        Get
            Return Me._SurveyPackTypeID
        End Get
        Set(ByVal value As Integer)
            If ((Me._SurveyPackTypeID = value) = False) Then
                Me.SendPropertyChanging()
                Me._SurveyPackTypeID = value
                Me.SendPropertyChanged("SurveyPackTypeID")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PackTypeTranslation", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>
    Public Property PackTypeTranslation() As String
        Get
            Return Me._PackTypeTranslation
        End Get
        Set(ByVal value As String)
            ' The comparison is case-sensitive, so changing only the letter case of the
            ' translation still raises both events.
            If (String.Equals(Me._PackTypeTranslation, value) = False) Then
                Me.SendPropertyChanging()
                Me._PackTypeTranslation = value
                Me.SendPropertyChanged("PackTypeTranslation")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)>
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            If (Object.Equals(Me._upsize_ts, value) = False) Then
                Me.SendPropertyChanging()
                Me._upsize_ts = value
                Me.SendPropertyChanged("upsize_ts")
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set(ByVal value As System.Guid)
            If ((Me._rowguid = value) = False) Then
                Me.SendPropertyChanging()
                Me._rowguid = value
                Me.SendPropertyChanged("rowguid")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements System.ComponentModel.INotifyPropertyChanging.PropertyChanging

    Public Event PropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' The test reads the hidden delegate field that Visual Basic declares for the PropertyChanging
    ''' event, so nothing is raised when no handler is attached. Overridable lets a derived class
    ''' intercept or add to the notification.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        If Not (Me.PropertyChangingEvent Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the changing notice, each call builds fresh args that carry the property name, so a
    ''' bound listener can refresh just that field. For example, setting SurveyLanguageID from 1 to
    ''' 2 raises PropertyChanged with "SurveyLanguageID".
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If Not (Me.PropertyChangedEvent Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub
End Class
