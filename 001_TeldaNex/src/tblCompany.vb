' Maps each row of dbo.tblCompany to an object that LINQ to SQL loads and submits, carrying the
' company's name, address, contact, registration, email and bank columns. Each ColumnAttribute
' names a private field as Storage, so the library fills those fields directly when loading and
' skips the setters, while code that sets a property passes a guard that assigns only on a real
' change. CompanyID is the only member marked IsPrimaryKey, and it and the upsize_ts rowversion
' are generated by the database and copied back by AutoSync. Every column has UpdateCheck.Never,
' leaving the rowversion as the one value compared for concurrency.
<Global.System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblCompany")> _
Partial Public Class tblCompany

    ''' <summary>
    ''' Stays at its type default on a new object until an insert runs and AutoSync.OnInsert copies
    ''' the database identity into it.
    ''' </summary>
    Private _CompanyID As Integer

    Private _CompanyName As String

    Private _BranchName As String

    Private _Address1 As String

    Private _Address2 As String

    Private _Address3 As String

    Private _Address4 As String

    Private _PostCode As String

    ''' <summary>
    ''' Nullable so that a NULL Int column can be loaded, where Nothing means the column has no
    ''' value rather than any particular number.
    ''' </summary>
    Private _CountryID As System.Nullable(Of Integer)

    Private _Zone As String

    Private _Telephone As String

    Private _Fax As String

    Private _Email As String

    Private _Website As String

    Private _VATNo As String

    Private _CompanyNo As String

    Private _DepartmentNo As String

    Private _IATANumber As String

    Private _OB10SupplierNumber As String

    Private _CurrencyID As System.Nullable(Of Integer)

    ''' <summary>
    ''' Holds the Image column as a System.Data.Linq.Binary wrapping the bytes, and Nothing maps to
    ''' a NULL column.
    ''' </summary>
    Private _Logo As System.Data.Linq.Binary

    Private _CompanyNotes As String

    Private _EmailQuoteNotes As String

    ''' <summary>
    ''' The AdditionalFile and Background fields hold text only, and nothing in this class opens,
    ''' loads or checks what that text refers to.
    ''' </summary>
    Private _EmailQuoteAdditionalFile As String

    Private _EmailQuoteBackground As String

    Private _EmailJobNotes As String

    Private _EmailJobAdditionalFile As String

    Private _EmailJobBackground As String

    Private _EmailInvoiceNotes As String

    Private _EmailInvoiceAdditionalFile As String

    Private _EmailInvoiceBackground As String

    Private _EmailWordBackground As String

    Private _MoveManCompanyID As System.Nullable(Of Integer)

    Private _Discontinued As System.Nullable(Of Boolean)

    Private _upsize_ts As System.Data.Linq.Binary

    ''' <summary>
    ''' A Guid is a structure, so this field cannot hold Nothing, which matches the NOT NULL column,
    ''' and the constructor sets no value for it.
    ''' </summary>
    Private _rowguid As System.Guid

    ''' <summary>
    ''' From here down the fields back the bank columns, along with CompanyUCR, and they are mapped
    ''' one to one with no shared logic.
    ''' </summary>
    Private _BankAccountName As String

    Private _BankAccountNumber As String

    Private _BankSortCode As String

    Private _BankAccountIBAN As String

    Private _BankAccountSwift As String

    Private _BankAccountBACSRef As String

    Private _CompanyUCR As String

    Private _BankAddress1 As String

    Private _BankAddress2 As String

    Private _BankAddress3 As String

    Private _BankAddress4 As String

    Private _BankPostcode As String

    ''' <summary>
    ''' Sets no column values, so every field starts at its type default until LINQ to SQL or the
    ''' caller fills it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' IsPrimaryKey makes CompanyID the identity LINQ to SQL uses to track this object and to find
    ''' its row for updates and deletes. IsDbGenerated keeps it out of the INSERT, and
    ''' AutoSync.OnInsert reads the new value back.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyID", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsPrimaryKey:=True, IsDbGenerated:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyID() As Integer
        Get
            Return Me._CompanyID
        End Get
        Set(ByVal value As Integer)
            ' With the field at 12, setting 12 leaves it alone and setting 13 overwrites it. On
            ' submit, LINQ to SQL refuses a changed key on an object it already tracks.
            If ((Me._CompanyID = value) _
                        = False) Then
                Me._CompanyID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The 50 in NVarChar(50) only describes the column, and the setter neither trims nor measures
    ''' the value, so a longer name reaches the database as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyName", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyName() As String
        Get
            Return Me._CompanyName
        End Get
        Set(ByVal value As String)
            ' The shared String.Equals compares ordinally and accepts Nothing on either side, so
            ' "abc" over "ABC" counts as a change and assigns, while Nothing over Nothing does
            ' not.
            If (String.Equals(Me._CompanyName, value) = False) Then
                ' This assignment is the only state change, and no PropertyChanging or
                ' PropertyChanged event is raised, so other objects learn of it only by reading
                ' the property again.
                Me._CompanyName = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A separate column from CompanyName, and neither setter reads the other, so a branch name can
    ''' be set while CompanyName is Nothing.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BranchName", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BranchName() As String
        Get
            Return Me._BranchName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BranchName, value) = False) Then
                Me._BranchName = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Address1 to Address4 are four independent NVarChar(50) columns, and nothing here splits,
    ''' joins or reorders them, so callers decide which text goes on which line.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Address1() As String
        Get
            Return Me._Address1
        End Get
        Set(ByVal value As String)
            ' Setting an empty string over Nothing assigns, because String.Equals finds the two
            ' unequal, and the column then holds an empty string rather than NULL.
            If (String.Equals(Me._Address1, value) = False) Then
                Me._Address1 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address2", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Address2() As String
        Get
            Return Me._Address2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Address2, value) = False) Then
                Me._Address2 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address3", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Address3() As String
        Get
            Return Me._Address3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Address3, value) = False) Then
                Me._Address3 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address4", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Address4() As String
        Get
            Return Me._Address4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Address4, value) = False) Then
                Me._Address4 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PostCode", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property PostCode() As String
        Get
            Return Me._PostCode
        End Get
        Set(ByVal value As String)
            ' No case or spacing normalisation is applied, so "ab1 2cd" over "AB1 2CD" is a change
            ' and replaces it.
            If (String.Equals(Me._PostCode, value) = False) Then
                Me._PostCode = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only the number is mapped, and the setter does not look it up or check it against any other
    ''' table.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CountryID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CountryID() As System.Nullable(Of Integer)
        Get
            Return Me._CountryID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            ' Nullable Equals finds field Nothing and value 3 different, so 3 is assigned. It also
            ' finds field 3 and value Nothing different, so the column becomes NULL on the next
            ' submit.
            If (Me._CountryID.Equals(value) = False) Then
                Me._CountryID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Free text under the NVarChar(50) declaration, neither derived from nor checked against
    ''' CountryID by any code here.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Zone", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Zone() As String
        Get
            Return Me._Zone
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Zone, value) = False) Then
                Me._Zone = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Telephone, Fax and Email are plain NVarChar(50) text with no format checks, so whatever
    ''' string the caller passes, punctuation included, is stored.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telephone", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Telephone() As String
        Get
            Return Me._Telephone
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Telephone, value) = False) Then
                Me._Telephone = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Fax, value) = False) Then
                Me._Fax = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Email, value) = False) Then
                Me._Email = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared NVarChar(60), ten more than the other contact columns, though the setter applies no
    ''' limit of either size.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Website", DbType:="NVarChar(60)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Website() As String
        Get
            Return Me._Website
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._Website, value) = False) Then
                Me._Website = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' VATNo and CompanyNo are stored as text, so spaces, letters and leading zeros are kept
    ''' exactly as assigned.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_VATNo", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property VATNo() As String
        Get
            Return Me._VATNo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._VATNo, value) = False) Then
                Me._VATNo = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyNo", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyNo() As String
        Get
            Return Me._CompanyNo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CompanyNo, value) = False) Then
                Me._CompanyNo = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared NVarChar(10), yet an 11-character value such as "12345678901" still passes the
    ''' setter unchanged.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentNo", DbType:="NVarChar(10)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property DepartmentNo() As String
        Get
            Return Me._DepartmentNo
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._DepartmentNo, value) = False) Then
                Me._DepartmentNo = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Declared NVarChar(15), as is OB10SupplierNumber below, and neither setter shortens a longer
    ''' value.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_IATANumber", DbType:="NVarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property IATANumber() As String
        Get
            Return Me._IATANumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._IATANumber, value) = False) Then
                Me._IATANumber = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OB10SupplierNumber", DbType:="NVarChar(15)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property OB10SupplierNumber() As String
        Get
            Return Me._OB10SupplierNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._OB10SupplierNumber, value) = False) Then
                Me._OB10SupplierNumber = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Like CountryID, a nullable Int held as a bare number, where Nothing is a legal state and
    ''' maps to NULL.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CurrencyID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CurrencyID() As System.Nullable(Of Integer)
        Get
            Return Me._CurrencyID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._CurrencyID.Equals(value) = False) Then
                Me._CurrencyID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Image DbType names no size, and the setter puts no limit on the length of the bytes it
    ''' holds.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Logo", DbType:="Image", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Logo() As System.Data.Linq.Binary
        Get
            Return Me._Logo
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Object.Equals returns True when both sides are Nothing and False when only one is.
            ' Otherwise it defers to Binary.Equals, which compares the bytes, so a new Binary with
            ' the same bytes is not assigned.
            If (Object.Equals(Me._Logo, value) = False) Then
                Me._Logo = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' NText carries no length in its DbType, unlike the NVarChar columns, and the whole text is
    ''' held in the string field.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyNotes", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyNotes() As String
        Get
            Return Me._CompanyNotes
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CompanyNotes, value) = False) Then
                Me._CompanyNotes = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' The quote, job and invoice groups each map one NText notes column and two NVarChar(255)
    ''' columns. The groups share no code, so a change to one is not mirrored in the others.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailQuoteNotes", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailQuoteNotes() As String
        Get
            Return Me._EmailQuoteNotes
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailQuoteNotes, value) = False) Then
                Me._EmailQuoteNotes = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailQuoteAdditionalFile", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailQuoteAdditionalFile() As String
        Get
            Return Me._EmailQuoteAdditionalFile
        End Get
        Set(ByVal value As String)
            ' Accepts any text, Nothing and empty strings included, and the 255 in DbType is not
            ' enforced here.
            If (String.Equals(Me._EmailQuoteAdditionalFile, value) = False) Then
                Me._EmailQuoteAdditionalFile = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailQuoteBackground", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailQuoteBackground() As String
        Get
            Return Me._EmailQuoteBackground
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailQuoteBackground, value) = False) Then
                Me._EmailQuoteBackground = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailJobNotes", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailJobNotes() As String
        Get
            Return Me._EmailJobNotes
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailJobNotes, value) = False) Then
                Me._EmailJobNotes = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailJobAdditionalFile", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailJobAdditionalFile() As String
        Get
            Return Me._EmailJobAdditionalFile
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailJobAdditionalFile, value) = False) Then
                Me._EmailJobAdditionalFile = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailJobBackground", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailJobBackground() As String
        Get
            Return Me._EmailJobBackground
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailJobBackground, value) = False) Then
                Me._EmailJobBackground = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailInvoiceNotes", DbType:="NText", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailInvoiceNotes() As String
        Get
            Return Me._EmailInvoiceNotes
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailInvoiceNotes, value) = False) Then
                Me._EmailInvoiceNotes = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailInvoiceAdditionalFile", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailInvoiceAdditionalFile() As String
        Get
            Return Me._EmailInvoiceAdditionalFile
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailInvoiceAdditionalFile, value) = False) Then
                Me._EmailInvoiceAdditionalFile = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailInvoiceBackground", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailInvoiceBackground() As String
        Get
            Return Me._EmailInvoiceBackground
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailInvoiceBackground, value) = False) Then
                Me._EmailInvoiceBackground = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Belongs to none of the quote, job or invoice groups but has the same NVarChar(255)
    ''' declaration as their Background columns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmailWordBackground", DbType:="NVarChar(255)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property EmailWordBackground() As String
        Get
            Return Me._EmailWordBackground
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._EmailWordBackground, value) = False) Then
                Me._EmailWordBackground = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Another nullable Int kept as a bare number, with no lookup in this class.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MoveManCompanyID", DbType:="Int", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property MoveManCompanyID() As System.Nullable(Of Integer)
        Get
            Return Me._MoveManCompanyID
        End Get
        Set(ByVal value As System.Nullable(Of Integer))
            If (Me._MoveManCompanyID.Equals(value) = False) Then
                Me._MoveManCompanyID = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Has three states: True, False, or Nothing for a NULL bit. The class gives no default, so
    ''' code reading it must decide how Nothing counts.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property Discontinued() As System.Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set(ByVal value As System.Nullable(Of Boolean))
            ' Going from Nothing to False is a change and assigns, even if readers treat both as
            ' not discontinued.
            If (Me._Discontinued.Equals(value) = False) Then
                Me._Discontinued = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' IsVersion marks this rowversion for optimistic concurrency. LINQ to SQL puts CompanyID and
    ''' this value in the WHERE clause of an UPDATE or DELETE, so a row changed since it was read
    ''' matches nothing and raises ChangeConflictException. AutoSync.Always refreshes the field
    ''' after each insert and update.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=Global.System.Data.Linq.Mapping.AutoSync.Always, DbType:="rowversion", IsDbGenerated:=True, IsVersion:=True, UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set(ByVal value As System.Data.Linq.Binary)
            ' Assigning it in code only changes the value compared on the next UPDATE or DELETE,
            ' and because it is database generated it is never written to the column.
            If (Object.Equals(Me._upsize_ts, value) = False) Then
                Me._upsize_ts = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Not marked IsDbGenerated, so an insert sends whatever Guid the field holds at that moment.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set(ByVal value As System.Guid)
            ' Guid equality compares the full 128-bit value, so only a different Guid is assigned.
            If ((Me._rowguid = value) _
                        = False) Then
                Me._rowguid = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' BankAccountName and the BankAddress columns are NVarChar(50), the account number is
    ''' NVarChar(20), the sort code is NVarChar(10), and IBAN, Swift and BankAccountBACSRef are
    ''' NVarChar(30). The setters enforce none of these lengths.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAccountName", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAccountName() As String
        Get
            Return Me._BankAccountName
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAccountName, value) = False) Then
                Me._BankAccountName = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Held as text, not a number, so leading zeros survive: "00123456" and "123456" are different
    ''' values, and swapping one for the other assigns.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAccountNumber", DbType:="NVarChar(20)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAccountNumber() As String
        Get
            Return Me._BankAccountNumber
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAccountNumber, value) = False) Then
                Me._BankAccountNumber = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' No fixed pattern is required, so "12-34-56" and "123456" both pass the setter and compare
    ''' unequal, and either form is stored as given.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankSortCode", DbType:="NVarChar(10)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankSortCode() As String
        Get
            Return Me._BankSortCode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankSortCode, value) = False) Then
                Me._BankSortCode = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAccountIBAN", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAccountIBAN() As String
        Get
            Return Me._BankAccountIBAN
        End Get
        Set(ByVal value As String)
            ' String.Equals is case-sensitive, so assigning the same IBAN in lower case counts as
            ' a change and replaces the stored text.
            If (String.Equals(Me._BankAccountIBAN, value) = False) Then
                Me._BankAccountIBAN = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAccountSwift", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAccountSwift() As String
        Get
            Return Me._BankAccountSwift
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAccountSwift, value) = False) Then
                Me._BankAccountSwift = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAccountBACSRef", DbType:="NVarChar(30)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAccountBACSRef() As String
        Get
            Return Me._BankAccountBACSRef
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAccountBACSRef, value) = False) Then
                Me._BankAccountBACSRef = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Sits among the bank fields but carries the general NVarChar(50) declaration and no
    ''' bank-specific handling.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CompanyUCR", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property CompanyUCR() As String
        Get
            Return Me._CompanyUCR
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._CompanyUCR, value) = False) Then
                Me._CompanyUCR = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' A second address block kept apart from Address1 to Address4, and setting one block never
    ''' touches the other.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAddress1", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAddress1() As String
        Get
            Return Me._BankAddress1
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAddress1, value) = False) Then
                Me._BankAddress1 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAddress2", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAddress2() As String
        Get
            Return Me._BankAddress2
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAddress2, value) = False) Then
                Me._BankAddress2 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAddress3", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAddress3() As String
        Get
            Return Me._BankAddress3
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAddress3, value) = False) Then
                Me._BankAddress3 = value
            End If
        End Set
    End Property

    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankAddress4", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankAddress4() As String
        Get
            Return Me._BankAddress4
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankAddress4, value) = False) Then
                Me._BankAddress4 = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Spelled BankPostcode, unlike PostCode above, so code that binds or reflects on members by
    ''' name has to use each spelling exactly.
    ''' </summary>
    <Global.System.Data.Linq.Mapping.ColumnAttribute(Storage:="_BankPostcode", DbType:="NVarChar(50)", UpdateCheck:=Global.System.Data.Linq.Mapping.UpdateCheck.Never)> _
    Public Property BankPostcode() As String
        Get
            Return Me._BankPostcode
        End Get
        Set(ByVal value As String)
            If (String.Equals(Me._BankPostcode, value) = False) Then
                Me._BankPostcode = value
            End If
        End Set
    End Property

End Class
