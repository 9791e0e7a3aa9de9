' Maps five SQL Server tables onto LINQ to SQL entity classes. The Table attribute names each
' table, and each Column attribute ties a property to its private Storage field and database type.
' Because Storage is given, the DataContext fills those fields directly when it loads rows, so no
' setter runs and no event fires during a load. tblAppointmentDiary and tblTitle raise a changing
' event before each write and a changed event after it; the other three classes only assign. Every
' class has a rowversion column, upsize_ts, marked IsVersion, and every column is marked
' UpdateCheck.Never, so only that version column is checked for conflicts on update.
Imports System.ComponentModel
Imports System.Data.Linq.Mapping

#Region " tblAppointmentDiary "
''' <summary>
''' Each row is a diary entry holding times, a date, free text, display colours and optional integer
''' links to a client, department, employee and parent. Only ID and rowguid are non-nullable.
''' Implementing INotifyPropertyChanging lets the change tracker copy an object's original values
''' only when a setter announces a change, rather than keeping a copy of every loaded object.
''' </summary>
<Table(Name:="dbo.tblAppointmentDiary")> _
Public Class tblAppointmentDiary
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    ''' <summary>
    ''' A single shared instance with an empty property name is reused for every changing event, so
    ''' raising the event allocates nothing. An empty name tells listeners only that some property
    ''' is about to change, not which one.
    ''' </summary>
    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _ID As Integer

    Private _StartTime As Nullable(Of Date)

    Private _EndTime As Nullable(Of Date)

    ''' <summary>
    ''' Holds the value of the column named Date; the field and property are named apart from the VB
    ''' Date keyword, which is why the property is written in brackets.
    ''' </summary>
    Private _Date As Nullable(Of Date)

    Private _Text As String

    Private _BackColor As String

    Private _ForeColor As String

    Private _Title As Nullable(Of Boolean)

    Private _TitleBackColor As String

    Private _TitleForeColor As String

    Private _IconPath As String

    Private _ClientID As Nullable(Of Integer)

    Private _DepartmentID As Nullable(Of Integer)

    Private _EmployeeID As Nullable(Of Integer)

    Private _ParentID As Nullable(Of Integer)

    Private _Postcode As String

    Private _ExactTime As Nullable(Of Boolean)

    ''' <summary>
    ''' Holds the rowversion bytes the database produces on every insert and update; code reads them
    ''' back but does not compute them.
    ''' </summary>
    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    ''' <summary>
    ''' The identity key is generated by the database. AutoSync.OnInsert copies the new value into
    ''' _ID after SubmitChanges inserts the row, so a new object shows its real ID only after it has
    ''' been submitted.
    ''' </summary>
    <Column(Storage:="_ID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property ID() As Integer
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Integer)
            ' The setter does nothing when the value is unchanged. As a result, assigning the
            ' current value raises no events and does not mark the object as modified.
            If (Me._ID <> value) Then
                ' The changing event must fire before the field is overwritten, so the change
                ' tracker can still read the old values when it takes its snapshot. Swapping these
                ' two lines would record the new value as the original.
                Me.SendPropertyChanging()
                Me._ID = value
                Me.SendPropertyChanged("ID")
            End If
        End Set
    End Property

    <Column(Storage:="_StartTime", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)> _
    Public Property StartTime() As Nullable(Of Date)
        Get
            Return Me._StartTime
        End Get
        Set(ByVal value As Nullable(Of Date))
            ' Nullable Equals treats two empty values as equal and an empty value as unequal to
            ' any real date. For example, if StartTime is Nothing, setting it to Nothing raises
            ' nothing, while setting it to a date raises both events.
            If (Me._StartTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._StartTime = value
                Me.SendPropertyChanged("StartTime")
            End If
        End Set
    End Property

    <Column(Storage:="_EndTime", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EndTime() As Nullable(Of Date)
        Get
            Return Me._EndTime
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._EndTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._EndTime = value
                Me.SendPropertyChanged("EndTime")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Name:="Date" maps the bracketed property to the database column Date. The Storage field is
    ''' what is actually read and written.
    ''' </summary>
    <Column(Name:="Date", Storage:="_Date", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)> _
    Public Property [Date]() As Nullable(Of Date)
        Get
            Return Me._Date
        End Get
        Set(ByVal value As Nullable(Of Date))
            If (Me._Date.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Date = value
                ' Listeners receive the property name exactly as this string is written, brackets
                ' included.
                Me.SendPropertyChanged("[Date]")
            End If
        End Set
    End Property

    <Column(Storage:="_Text", DbType:="NText", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Text() As String
        Get
            Return Me._Text
        End Get
        Set(ByVal value As String)
            ' Shared String.Equals is null-safe and compares exactly. Nothing and an empty string
            ' count as different, so setting "" over Nothing raises both events and marks the row
            ' changed, although VB's = operator would call them equal.
            If (String.Equals(Me._Text, value) = False) Then
                Me.SendPropertyChanging()
                Me._Text = value
                Me.SendPropertyChanged("Text")
            End If
        End Set
    End Property

    ''' <summary>
    ''' NVarChar(15) only describes the column. The setter does not check length, so the limit is
    ''' enforced only by the database column.
    ''' </summary>
    <Column(Storage:="_BackColor", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property BackColor() As String
        Get
            Return Me._BackColor
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BackColor, value) = False) Then
                Me.SendPropertyChanging()
                Me._BackColor = value
                Me.SendPropertyChanged("BackColor")
            End If
        End Set
    End Property

    <Column(Storage:="_ForeColor", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ForeColor() As String
        Get
            Return Me._ForeColor
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ForeColor, value) = False) Then
                Me.SendPropertyChanging()
                Me._ForeColor = value
                Me.SendPropertyChanged("ForeColor")
            End If
        End Set
    End Property

    <Column(Storage:="_Title", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Title() As Nullable(Of Boolean)
        Get
            Return Me._Title
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Title.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._Title = value
                Me.SendPropertyChanged("Title")
            End If
        End Set
    End Property

    <Column(Storage:="_TitleBackColor", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TitleBackColor() As String
        Get
            Return Me._TitleBackColor
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TitleBackColor, value) = False) Then
                Me.SendPropertyChanging()
                Me._TitleBackColor = value
                Me.SendPropertyChanged("TitleBackColor")
            End If
        End Set
    End Property

    <Column(Storage:="_TitleForeColor", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TitleForeColor() As String
        Get
            Return Me._TitleForeColor
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TitleForeColor, value) = False) Then
                Me.SendPropertyChanging()
                Me._TitleForeColor = value
                Me.SendPropertyChanged("TitleForeColor")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The column holds at most five characters; as with the colour columns, the setter passes
    ''' longer strings through unchecked.
    ''' </summary>
    <Column(Storage:="_IconPath", DbType:="NVarChar(5)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property IconPath() As String
        Get
            Return Me._IconPath
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IconPath, value) = False) Then
                Me.SendPropertyChanging()
                Me._IconPath = value
                Me.SendPropertyChanged("IconPath")
            End If
        End Set
    End Property

    <Column(Storage:="_ClientID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientID() As Nullable(Of Integer)
        Get
            Return Me._ClientID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._ClientID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ClientID = value
                Me.SendPropertyChanged("ClientID")
            End If
        End Set
    End Property

    <Column(Storage:="_DepartmentID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property DepartmentID() As Nullable(Of Integer)
        Get
            Return Me._DepartmentID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._DepartmentID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._DepartmentID = value
                Me.SendPropertyChanged("DepartmentID")
            End If
        End Set
    End Property

    <Column(Storage:="_EmployeeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EmployeeID() As Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._EmployeeID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._EmployeeID = value
                Me.SendPropertyChanged("EmployeeID")
            End If
        End Set
    End Property

    <Column(Storage:="_ParentID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ParentID() As Nullable(Of Integer)
        Get
            Return Me._ParentID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' ParentID is a plain nullable integer. No Association attribute is declared for it,
            ' so LINQ to SQL gives no navigation to another row through it.
            If (Me._ParentID.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ParentID = value
                Me.SendPropertyChanged("ParentID")
            End If
        End Set
    End Property

    <Column(Storage:="_Postcode", DbType:="NVarChar(10)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Postcode() As String
        Get
            Return Me._Postcode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Postcode, value) = False) Then
                Me.SendPropertyChanging()
                Me._Postcode = value
                Me.SendPropertyChanged("Postcode")
            End If
        End Set
    End Property

    <Column(Storage:="_ExactTime", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ExactTime() As Nullable(Of Boolean)
        Get
            Return Me._ExactTime
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._ExactTime.Equals(value) = False) Then
                Me.SendPropertyChanging()
                Me._ExactTime = value
                Me.SendPropertyChanged("ExactTime")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Marked IsVersion and IsDbGenerated, so LINQ to SQL never writes this column. It uses the
    ''' value as the concurrency check when it updates or deletes, and AutoSync.Always reads the new
    ''' value back after each insert and update.
    ''' </summary>
    <Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Object.Equals handles Nothing on either side before it calls the instance Equals, so
            ' a missing version value can be compared without a null check.
            If (Object.Equals(Me._upsize_ts, value) = False) Then
                Me.SendPropertyChanging()
                Me._upsize_ts = value
                Me.SendPropertyChanged("upsize_ts")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not marked IsDbGenerated, so on insert LINQ to SQL sends whatever Guid the object holds.
    ''' Code that creates rows therefore has to set it.
    ''' </summary>
    <Column(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set(ByVal value As System.Guid)
            ' Guid is a value type and cannot be Nothing, so the plain = comparison is enough
            ' here. The surrounding If keeps the no-change case silent, as in the other setters.
            If ((Me._rowguid = value) _
                            = False) Then
                Me.SendPropertyChanging()
                Me._rowguid = value
                Me.SendPropertyChanged("rowguid")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    ''' <summary>
    ''' Every setter calls this before it writes. Overridable lets a derived class add to or replace
    ''' the notification, but an override that skips raising the event stops the change tracker from
    ''' learning of edits.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanging()
        ' PropertyChangingEvent is the hidden delegate field VB creates for the PropertyChanging
        ' event. It is Nothing while there are no subscribers, and in that case nothing is raised.
        If (Not (PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Called after the field is written, with the name the setter passes in. Unlike the changing
    ''' event, it builds fresh event arguments each time so listeners know which property changed.
    ''' </summary>
    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        ' Checking the backing delegate first avoids allocating PropertyChangedEventArgs when
        ' nothing is subscribed.
        If (Not (PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
#End Region

#Region " tblTitle "
''' <summary>
''' Has the same notification plumbing as tblAppointmentDiary, but maps only a numeric id, a title
''' string, the rowversion and a row GUID.
''' </summary>
<Table(Name:="dbo.tblTitle")> _
Public Class tblTitle
    Implements INotifyPropertyChanging, INotifyPropertyChanged

    Private Shared emptyChangingEventArgs As PropertyChangingEventArgs = New PropertyChangingEventArgs(String.Empty)

    Private _TitleID As Integer

    Private _Title As String

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    ''' <summary>
    ''' TitleID is database-generated but is not the key. AutoSync.Always reads it back after every
    ''' insert and update, so the object reflects whatever the database holds after each submit.
    ''' </summary>
    <Column(Storage:="_TitleID", AutoSync:=AutoSync.Always, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property TitleID() As Integer
        Get
            Return Me._TitleID
        End Get
        Set(ByVal value As Integer)
            If (Me._TitleID <> value) Then
                Me.SendPropertyChanging()
                Me._TitleID = value
                Me.SendPropertyChanged("TitleID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Title string is the primary key, so the DataContext identifies tblTitle objects by this
    ''' text. CanBeNull:=False together with NOT NULL means every saved row needs a title, and the
    ''' value fits in fifteen characters.
    ''' </summary>
    <Column(Storage:="_Title", DbType:="NVarChar(15) NOT NULL", IsPrimaryKey:=True, CanBeNull:=False, UpdateCheck:=UpdateCheck.Never)> _
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Title, value) = False) Then
                Me.SendPropertyChanging()
                Me._Title = value
                Me.SendPropertyChanged("Title")
            End If
        End Set
    End Property

    <Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' This follows the same null-safe comparison as the diary's version setter, so the
            ' events fire only when the version bytes object actually differs.
            If (Object.Equals(Me._upsize_ts, value) = False) Then
                Me.SendPropertyChanging()
                Me._upsize_ts = value
                Me.SendPropertyChanged("upsize_ts")
            End If
        End Set
    End Property

    <Column(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)> _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set(ByVal value As System.Guid)
            ' This is the same value-type comparison as the diary's rowguid setter.
            If ((Me._rowguid = value) _
                            = False) Then
                Me.SendPropertyChanging()
                Me._rowguid = value
                Me.SendPropertyChanged("rowguid")
            End If
        End Set
    End Property

    Public Event PropertyChanging As PropertyChangingEventHandler Implements INotifyPropertyChanging.PropertyChanging
    Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

    Protected Overridable Sub SendPropertyChanging()
        If (Not (PropertyChangingEvent) Is Nothing) Then
            RaiseEvent PropertyChanging(Me, emptyChangingEventArgs)
        End If
    End Sub

    Protected Overridable Sub SendPropertyChanged(ByVal propertyName As [String])
        If (Not (PropertyChangedEvent) Is Nothing) Then
            RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs(propertyName))
        End If
    End Sub

End Class
#End Region

#Region " tblClientCategory "
''' <summary>
''' Implements neither change interface, and its setters only assign. The change tracker therefore
''' has to compare each loaded object against a stored copy of its original values to find edits.
''' </summary>
<Table(Name:="dbo.tblClientCategory")> _
Public Class tblClientCategory

    Private _ClientCategoryID As Integer

    Private _ClientCategory As String

    Private _EmployeeID As Nullable(Of Integer)

    Private _TemplateFolder As String

    Private _QuoteDefaultID As Nullable(Of Integer)

    Private _ClientReport As String

    Private _SurveyReport As String

    Private _Discontinued As Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    ''' <summary>
    ''' No column in this class is marked IsPrimaryKey, so the DataContext has no key to identify
    ''' rows of this type by. The identity value is still read back on insert through
    ''' AutoSync.OnInsert.
    ''' </summary>
    <Column(Storage:="_ClientCategoryID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientCategoryID() As Integer
        Get
            Return Me._ClientCategoryID
        End Get
        Set(ByVal value As Integer)
            ' The comparison only avoids a redundant store. Nothing is raised either way, so edits
            ' here are found only when the tracker compares against its original copy.
            If (Me._ClientCategoryID <> value) Then
                Me._ClientCategoryID = value
            End If
        End Set
    End Property

    <Column(Storage:="_ClientCategory", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientCategory() As String
        Get
            Return Me._ClientCategory
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ClientCategory, value) = False) Then
                Me._ClientCategory = value
            End If
        End Set
    End Property

    <Column(Storage:="_EmployeeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EmployeeID() As Nullable(Of Integer)
        Get
            Return Me._EmployeeID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            ' Nullable Equals again treats two empty values as equal. For example, setting an
            ' empty EmployeeID to Nothing changes nothing.
            If (Me._EmployeeID.Equals(value) = False) Then
                Me._EmployeeID = value
            End If
        End Set
    End Property

    <Column(Storage:="_TemplateFolder", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TemplateFolder() As String
        Get
            Return Me._TemplateFolder
        End Get
        Set(ByVal value As String)
            ' Shared String.Equals keeps the same null-safe, exact comparison as the notifying
            ' classes. Here it just decides whether to store the value.
            If (String.Equals(Me._TemplateFolder, value) = False) Then
                Me._TemplateFolder = value
            End If
        End Set
    End Property

    <Column(Storage:="_QuoteDefaultID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property QuoteDefaultID() As Nullable(Of Integer)
        Get
            Return Me._QuoteDefaultID
        End Get
        Set(ByVal value As Nullable(Of Integer))
            If (Me._QuoteDefaultID.Equals(value) = False) Then
                Me._QuoteDefaultID = value
            End If
        End Set
    End Property

    <Column(Storage:="_ClientReport", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientReport() As String
        Get
            Return Me._ClientReport
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ClientReport, value) = False) Then
                Me._ClientReport = value
            End If
        End Set
    End Property

    <Column(Storage:="_SurveyReport", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property SurveyReport() As String
        Get
            Return Me._SurveyReport
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._SurveyReport, value) = False) Then
                Me._SurveyReport = value
            End If
        End Set
    End Property

    <Column(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Discontinued() As Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Discontinued.Equals(value) = False) Then
                Me._Discontinued = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The version column is mapped exactly as in the diary class. The database generates it, it is
    ''' read back after every insert and update, and it is the only column checked for conflicts.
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
#End Region

#Region " tblClientProperty "
''' <summary>
''' Has the same shape as tblClientCategory: a generated integer, a 50-character name, a nullable
''' Discontinued flag, the rowversion and a row GUID. It has no change notification and no
''' IsPrimaryKey.
''' </summary>
<Table(Name:="dbo.tblClientProperty")> _
Public Class tblClientProperty


    Private _ClientPropertyID As Integer

    Private _ClientProperty As String

    Private _Discontinued As Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    ''' <summary>
    ''' The identity value comes from the database and is copied into the field only after an
    ''' insert.
    ''' </summary>
    <Column(Storage:="_ClientPropertyID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientPropertyID() As Integer
        Get
            Return Me._ClientPropertyID
        End Get
        Set(ByVal value As Integer)
            If (Me._ClientPropertyID <> value) Then
                Me._ClientPropertyID = value
            End If
        End Set
    End Property

    <Column(Storage:="_ClientProperty", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientProperty() As String
        Get
            Return Me._ClientProperty
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._ClientProperty, value) = False) Then
                Me._ClientProperty = value
            End If
        End Set
    End Property

    <Column(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Discontinued() As Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            ' Discontinued is a nullable Bit, so it can be true, false or Nothing. Nothing and
            ' False count as different values here.
            If (Me._Discontinued.Equals(value) = False) Then
                Me._Discontinued = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The rowversion is generated and read back by LINQ to SQL. Values set by code are not written
    ''' to the database.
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
#End Region

#Region " tblClientReferral "
''' <summary>
''' Mirrors tblClientProperty column for column, with the name column called ClientReferral. It
''' likewise has no notification interfaces and no IsPrimaryKey.
''' </summary>
<Table(Name:="dbo.tblClientReferral")> _
Public Class tblClientReferral


    Private _ClientReferralID As Integer

    Private _ClientReferral As String

    Private _Discontinued As Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    ''' <summary>
    ''' The database assigns this identity value. AutoSync.OnInsert fills it after insert.
    ''' </summary>
    <Column(Storage:="_ClientReferralID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientReferralID() As Integer
        Get
            Return Me._ClientReferralID
        End Get
        Set(ByVal value As Integer)
            If (Me._ClientReferralID <> value) Then
                Me._ClientReferralID = value
            End If
        End Set
    End Property

    <Column(Storage:="_ClientReferral", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property ClientReferral() As String
        Get
            Return Me._ClientReferral
        End Get
        Set(ByVal value As String)
            ' An empty string and Nothing stay distinct here, as in every string setter in these
            ' classes.
            If (String.Equals(Me._ClientReferral, value) = False) Then
                Me._ClientReferral = value
            End If
        End Set
    End Property

    <Column(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Discontinued() As Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As Nullable(Of Boolean))
            If (Me._Discontinued.Equals(value) = False) Then
                Me._Discontinued = value
            End If
        End Set
    End Property

    <Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' This is the same null-safe comparison of version bytes as in the other classes.
            ' Since the column is database-generated, LINQ to SQL does not write an assigned value
            ' back to the database.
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
            ' The row GUID is compared by value and stored only when it differs. Like the other
            ' tables, the column is NOT NULL and is not generated by the database.
            If ((Me._rowguid = value) _
                            = False) Then
                Me._rowguid = value
            End If
        End Set
    End Property

End Class
#End Region
