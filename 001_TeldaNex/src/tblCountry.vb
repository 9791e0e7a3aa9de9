' Maps one row of dbo.tblCountry for LINQ to SQL. Each column has a private field that LINQ to SQL
' fills through the Storage setting, plus a public property whose setter writes only when the
' value changes. The identity CountryID is the primary key, and the upsize_ts rowversion column
' gives the version used for update conflict checks, since every other column is
' UpdateCheck.Never. Nullable(Of T) types mark which columns may be NULL, and binary columns use
' System.Data.Linq.Binary.
Imports System.Data.Linq.Mapping

''' <summary>
''' GetTable(Of tblCountry) on a DataContext returns rows of this table, and each row is built with
''' the parameterless constructor before its fields are filled.
''' </summary>
<Table(Name:="dbo.tblCountry")> _
Public Class tblCountry
    ''' <summary>
    ''' Filled from the identity column on load and after insert, never through the setter.
    ''' </summary>
    Private _CountryID As Integer

    Private _CountrySymbol As String

    Private _CountryName As String

    Private _TelephoneCode As String

    Private _TimeZone As System.Nullable(Of Double)

    Private _TimeZoneText As String

    Private _Currency As System.Nullable(Of Integer)

    Private _RatesInformation As System.Data.Linq.Binary

    Private _CountryContinentID As System.Nullable(Of Integer)

    Private _Discountinued As System.Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    Private _rowguid As System.Guid

    Private _EmailAttachmentInfo As String

    Private _EmailAttachmentCustomsInfo As String

    Private _EmailAttachmentCustomsForm As String

    Private _TransitDays As System.Nullable(Of Integer)

    Private _CountryTradeLaneID As System.Nullable(Of Integer)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IsPrimaryKey lets LINQ to SQL identify and cache each row. IsDbGenerated with
    ''' AutoSync.OnInsert means the database chooses the value and the new key is copied back into
    ''' _CountryID once SubmitChanges inserts the row.
    ''' </summary>
    <Column(Storage:="_CountryID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property CountryID() As Integer
        Get
            Return Me._CountryID
        End Get
        Set(ByVal value As Integer)
            ' A repeated assignment of the same integer is ignored, for example setting 7 over 7.
            ' Only a different value replaces the field.
            If ((Me._CountryID = value) _
                        = False) Then
                Me._CountryID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only 5 characters fit in the column. The setter does not check length, so longer symbols
    ''' fail only when written to the database.
    ''' </summary>
    <Column(Storage:="_CountrySymbol", DbType:="NVarChar(5)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CountrySymbol() As String
        Get
            Return Me._CountrySymbol
        End Get
        Set(ByVal value As String)
            ' Ordinal, case-sensitive comparison that accepts Nothing on either side. Changing
            ' "uk" to "UK" is stored as a change.
            If (String.Equals(Me._CountrySymbol, value) = False) Then
                Me._CountrySymbol = value
            End If
        End Set
    End Property

    <Column(Storage:="_CountryName", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CountryName() As String
        Get
            Return Me._CountryName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CountryName, value) = False) Then
                Me._CountryName = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A 3-character column, so a telephone code longer than three characters cannot be saved.
    ''' </summary>
    <Column(Storage:="_TelephoneCode", DbType:="NVarChar(3)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TelephoneCode() As String
        Get
            Return Me._TelephoneCode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TelephoneCode, value) = False) Then
                Me._TelephoneCode = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Float in SQL Server maps to Double here. Nothing stands for a NULL column, not for an offset
    ''' of zero.
    ''' </summary>
    <Column(Storage:="_TimeZone", DbType:="Float", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TimeZone() As System.Nullable(Of Double)
        Get
            Return Me._TimeZone
        End Get
        Set(ByVal value As System.Nullable(Of Double))
            ' Nullable(Of Double).Equals compares the held values. Setting 1.5 over 1.5 writes
            ' nothing, while setting Nothing over 1.5 clears the field.
            If (Me._TimeZone.Equals(value) = False) Then
                Me._TimeZone = value
            End If
        End Set
    End Property

    <Column(Storage:="_TimeZoneText", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TimeZoneText() As String
        Get
            Return Me._TimeZoneText
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._TimeZoneText, value) = False) Then
                Me._TimeZoneText = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as a nullable integer. The shown code gives no meaning to the number beyond the Int
    ''' column type.
    ''' </summary>
    <Column(Storage:="_Currency", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Currency() As System.Nullable(Of Integer)
        Get
            Return Me._Currency
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._Currency.Equals(value) = False) Then
                Me._Currency = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Image is a binary column, exposed as System.Data.Linq.Binary. The whole value is loaded and
    ''' replaced as one object.
    ''' </summary>
    <Column(Storage:="_RatesInformation", DbType:="Image", UpdateCheck:=UpdateCheck.Never)> _
    Public Property RatesInformation() As System.Data.Linq.Binary
        Get
            Return Me._RatesInformation
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' The shared Object.Equals avoids calling a method on a Nothing field and treats two
            ' Nothing values as equal, so clearing an already empty value does nothing.
            If (System.Object.Equals(Me._RatesInformation, value) = False) Then
                Me._RatesInformation = value
            End If
        End Set
    End Property

    <Column(Storage:="_CountryContinentID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CountryContinentID() As System.Nullable(Of Integer)
        Get
            Return Me._CountryContinentID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._CountryContinentID.Equals(value) = False) Then
                Me._CountryContinentID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The name is used exactly as the column is spelled. Renaming the property alone keeps working
    ''' because Column has no Name and Storage points at the field, but the column name comes from
    ''' the property name, so renaming would break the mapping.
    ''' </summary>
    <Column(Storage:="_Discountinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)> _
    Public Property Discountinued() As System.Nullable(Of Boolean)
        Get
            Return Me._Discountinued
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            If (Me._Discountinued.Equals(value) = False) Then
                Me._Discountinued = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Rowversion concurrency token. The database sets it, and AutoSync.Always reloads it after
    ''' every insert and update, so it must not be changed by hand before a submit.
    ''' </summary>
    <Column(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=UpdateCheck.Never)> _
    Public Property upsize_ts() As Global.System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As Global.System.Data.Linq.Binary)
            If (System.Object.Equals(Me._upsize_ts, value) = False) Then
                Me._upsize_ts = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not database-generated, so the value held in _rowguid is what gets inserted, and a new row
    ''' needs it set first.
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

    ''' <summary>
    ''' The three EmailAttachment columns each allow up to 255 characters and may be Nothing.
    ''' </summary>
    <Column(Storage:="_EmailAttachmentInfo", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EmailAttachmentInfo() As String
        Get
            Return Me._EmailAttachmentInfo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailAttachmentInfo, value) = False) Then
                Me._EmailAttachmentInfo = value
            End If
        End Set
    End Property

    <Column(Storage:="_EmailAttachmentCustomsInfo", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EmailAttachmentCustomsInfo() As String
        Get
            Return Me._EmailAttachmentCustomsInfo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailAttachmentCustomsInfo, value) = False) Then
                Me._EmailAttachmentCustomsInfo = value
            End If
        End Set
    End Property

    <Column(Storage:="_EmailAttachmentCustomsForm", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)> _
    Public Property EmailAttachmentCustomsForm() As String
        Get
            Return Me._EmailAttachmentCustomsForm
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailAttachmentCustomsForm, value) = False) Then
                Me._EmailAttachmentCustomsForm = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A whole number of days, or Nothing when no value is stored. No range check is made in the
    ''' setter.
    ''' </summary>
    <Column(Storage:="_TransitDays", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property TransitDays() As System.Nullable(Of Integer)
        Get
            Return Me._TransitDays
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._TransitDays.Equals(value) = False) Then
                Me._TransitDays = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last mapped column, a nullable integer like the other ID-style columns apart from the key.
    ''' </summary>
    <Column(Storage:="_CountryTradeLaneID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)> _
    Public Property CountryTradeLaneID() As System.Nullable(Of Integer)
        Get
            Return Me._CountryTradeLaneID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._CountryTradeLaneID.Equals(value) = False) Then
                Me._CountryTradeLaneID = value
            End If
        End Set
    End Property
End Class
