' Maps the dbo.tblEmployee table to an in-memory object for LINQ to SQL. Each column is declared
' by a Column attribute on a public property, and that attribute names the property's private
' field as its Storage. When a DataContext loads rows it writes those fields directly; application
' code reads and writes through the properties, whose setters store a value only when it differs
' from the one already held. No change events are raised, so a DataContext tracking these objects
' finds edits by comparing them with the original values it captured on load. The identity and
' rowversion columns are declared as database-generated and synchronised back, and every other
' rule on lengths, ranges or links between columns is left to the database and the calling code.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
''' <summary>
''' The Table attribute ties the class to dbo.tblEmployee, so a DataContext can return it from
''' GetTable(Of tblEmployee) and translate LINQ queries over it into SQL against that table. The
''' class itself never opens a connection or issues a query.
''' </summary>
<System.Data.Linq.Mapping.TableAttribute(Name:="dbo.tblEmployee")>  _
Public Class tblEmployee
    
    ''' <summary>
    ''' Backing field for the identity column. It is 0 on a new object until the database assigns a
    ''' value and LINQ to SQL copies it back after the insert.
    ''' </summary>
    Private _EmployeeID As Integer
    
    ''' <summary>
    ''' Nullable Integer fields such as this one hold Nothing for a SQL NULL, which stays distinct
    ''' from 0. No Association attribute links these ID columns to any other class, so a join on
    ''' them has to be written in the query itself.
    ''' </summary>
    Private _EmployeeTypeID As System.Nullable(Of Integer)
    
    Private _DepartmentID As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' String fields hold Nothing when the column is NULL. Each has a fixed DbType length in its
    ''' Column attribute, and that length is never checked in this class.
    ''' </summary>
    Private _Title As String
    
    Private _Firstname As String
    
    Private _Surname As String
    
    Private _Position As String
    
    Private _Address1 As String
    
    Private _Address2 As String
    
    Private _Address3 As String
    
    Private _Address4 As String
    
    Private _Postcode As String
    
    Private _Telephone As String
    
    Private _Mobile As String
    
    Private _Fax As String
    
    Private _Email As String
    
    ''' <summary>
    ''' Float columns map to Double, so these amounts keep full double precision and are not rounded
    ''' to two decimals anywhere in this class.
    ''' </summary>
    Private _NormalRate As System.Nullable(Of Double)
    
    Private _OT1Rate As System.Nullable(Of Double)
    
    Private _OT2Rate As System.Nullable(Of Double)
    
    Private _Overnight As System.Nullable(Of Double)
    
    ''' <summary>
    ''' Bit columns map to Nullable(Of Boolean), which gives three states: True, False, and Nothing
    ''' for NULL.
    ''' </summary>
    Private _Salary As System.Nullable(Of Boolean)
    
    Private _SalaryWeeklyHours As System.Nullable(Of Integer)
    
    Private _AnnualSalary As System.Nullable(Of Integer)
    
    Private _HolidayDays As System.Nullable(Of Double)
    
    Private _PensionPercent As System.Nullable(Of Double)
    
    Private _PensionFixed As System.Nullable(Of Double)
    
    Private _TrainingPerYear As System.Nullable(Of Double)
    
    Private _UniformPerYear As System.Nullable(Of Double)
    
    Private _MobilePhonePerYear As System.Nullable(Of Double)
    
    Private _EmployeeNotes As String
    
    Private _PhotoPath As String
    
    Private _Surveyor As System.Nullable(Of Boolean)
    
    Private _OfficeStaff As System.Nullable(Of Boolean)
    
    Private _Crew As System.Nullable(Of Boolean)
    
    Private _Subcontractor As System.Nullable(Of Boolean)
    
    Private _Discontinued As System.Nullable(Of Boolean)
    
    Private _EmployeeCode As String
    
    Private _Password As String
    
    Private _AccessManagement As System.Nullable(Of Boolean)
    
    Private _AccessInvoice As System.Nullable(Of Boolean)
    
    Private _AccessEmployee As System.Nullable(Of Boolean)
    
    Private _AccessAnalysis As System.Nullable(Of Boolean)
    
    Private _PocketMoveManFolder As String
    
    Private _TabletMoveMan As String
    
    Private _CratehireSystemUser As System.Nullable(Of Boolean)
    
    Private _CommercialSystemUser As System.Nullable(Of Boolean)
    
    Private _InternationalSystemUser As System.Nullable(Of Boolean)
    
    Private _SelfStorageSystemUser As System.Nullable(Of Boolean)
    
    Private _TradeStorageSystemUser As System.Nullable(Of Boolean)
    
    Private _PocketPCSystemUser As System.Nullable(Of Boolean)
    
    Private _TabletPCSystemUser As System.Nullable(Of Boolean)
    
    Private _FileManSystemUser As System.Nullable(Of Boolean)
    
    Private _ScanSystemUser As System.Nullable(Of Boolean)
    
    Private _MappingSystemUser As System.Nullable(Of Boolean)
    
    Private _MergeDataPath As String
    
    Private _EmployeeAgencyID As System.Nullable(Of Integer)
    
    Private _EmployeeContractTypeID As System.Nullable(Of Integer)
    
    ''' <summary>
    ''' Each contract and reference flag has a companion date field, but the pair are separate
    ''' columns with no link enforced between them.
    ''' </summary>
    Private _ContractSent As System.Nullable(Of Boolean)
    
    Private _ContractSentDate As System.Nullable(Of Date)
    
    Private _ContractSigned As System.Nullable(Of Boolean)
    
    Private _ContractSignedDate As System.Nullable(Of Date)
    
    Private _StartDate As System.Nullable(Of Date)
    
    Private _FinishDate As System.Nullable(Of Date)
    
    Private _DateOfBirth As System.Nullable(Of Date)
    
    Private _PlaceOfBirth As String
    
    Private _EmployeeTaxReference As String
    
    Private _EmployeeLicenceNumber As String
    
    Private _MotherMaidenName As String
    
    Private _PhotoIDSupplied As System.Nullable(Of Boolean)
    
    Private _PassportNumber As String
    
    Private _JobRefReceived As System.Nullable(Of Boolean)
    
    Private _JobRefReceivedDate As System.Nullable(Of Date)
    
    Private _JobRefSent As System.Nullable(Of Boolean)
    
    Private _JobRefSentDate As System.Nullable(Of Date)
    
    Private _POCreate As System.Nullable(Of Boolean)
    
    Private _POVerify As System.Nullable(Of Boolean)
    
    Private _PICreate As System.Nullable(Of Boolean)
    
    Private _PIVerify As System.Nullable(Of Boolean)
    
    Private _SBStyle As System.Nullable(Of Integer)
    
    Private _PreClientAccept As System.Nullable(Of Boolean)
    
    Private _StorageWarning As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Binary fields wrap the bytes of the Image and rowversion columns; a NULL column reads as
    ''' Nothing.
    ''' </summary>
    Private _EmployeeSignature As System.Data.Linq.Binary
    
    Private _AccessEmployeeRecords As System.Nullable(Of Boolean)
    
    ''' <summary>
    ''' Holds the row version stamp. Because the column is declared database-generated, callers are
    ''' not expected to supply it.
    ''' </summary>
    Private _upsize_ts As System.Data.Linq.Binary
    
    ''' <summary>
    ''' The only non-nullable column besides the identity. Nothing in this class assigns it, so on
    ''' insert it carries whatever the caller set, or the Guid type's default.
    ''' </summary>
    Private _rowguid As System.Guid
    
    Private _TimeSheetEntry As System.Nullable(Of Boolean)
    
    Private _CommissionRate As System.Nullable(Of Double)
    
    Private _DomainUsername As String
    
    ''' <summary>
    ''' Nothing to initialise. Every Nullable, String and Binary field starts as Nothing, the
    ''' identity field starts at 0, and rowguid starts at the Guid default.
    ''' </summary>
    Public Sub New()
        MyBase.New
    End Sub
    
    ''' <summary>
    ''' IsDbGenerated with an IDENTITY DbType makes LINQ to SQL leave this column out of INSERT
    ''' statements. AutoSync.OnInsert makes it read the new identity back into _EmployeeID after the
    ''' insert, so a value set before inserting is never sent to the database.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeID", AutoSync:=AutoSync.OnInsert, DbType:="Int NOT NULL IDENTITY", IsDbGenerated:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeID() As Integer
        Get
            Return Me._EmployeeID
        End Get
        Set
            ' Plain Integer comparison: assigning the value already held (42 over 42) leaves the
            ' field untouched, and any other value, including 0, overwrites it. Because the
            ' Storage attribute names the field, LINQ to SQL fills it directly when it loads rows
            ' and never passes through this setter.
            If ((Me._EmployeeID = value)  _
                        = false) Then
                Me._EmployeeID = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UpdateCheck.Never, repeated on every column, keeps this member out of the original-value
    ''' comparison that LINQ to SQL adds to UPDATE and DELETE statements. A concurrent change to
    ''' this column is therefore not caught by comparing its old value.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeTypeID() As System.Nullable(Of Integer)
        Get
            Return Me._EmployeeTypeID
        End Get
        Set
            ' Nullable.Equals compares by value and treats two Nothing values as equal. With the
            ' field at Nothing, assigning Nothing is skipped and assigning 3 stores 3; with the
            ' field at 3, assigning 3 is skipped.
            If (Me._EmployeeTypeID.Equals(value) = false) Then
                Me._EmployeeTypeID = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DepartmentID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DepartmentID() As System.Nullable(Of Integer)
        Get
            Return Me._DepartmentID
        End Get
        Set
            If (Me._DepartmentID.Equals(value) = false) Then
                Me._DepartmentID = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NVarChar(15) is only a declaration for LINQ to SQL. The setter accepts a 16-character title,
    ''' and the length is enforced only when SQL Server receives the value.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Title", DbType:="NVarChar(15)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Title() As String
        Get
            Return Me._Title
        End Get
        Set
            ' The shared String.Equals(a, b) is ordinal and case-sensitive, and it accepts Nothing
            ' on either side. Replacing 'Mr' with 'MR' counts as a change and is stored; replacing
            ' Nothing with Nothing does not.
            If (String.Equals(Me._Title, value) = false) Then
                Me._Title = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Same guarded-setter pattern as Title, but with a 50-character column limit, which is again
    ''' left to the database.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Firstname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Firstname() As String
        Get
            Return Me._Firstname
        End Get
        Set
            If (String.Equals(Me._Firstname, value) = false) Then
                Me._Firstname = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surname", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Surname() As String
        Get
            Return Me._Surname
        End Get
        Set
            ' Skipping an unchanged assignment only avoids a redundant write. No event fires in
            ' either case, so a caller sees no difference beyond the stored value.
            If (String.Equals(Me._Surname, value) = false) Then
                Me._Surname = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Position", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Position() As String
        Get
            Return Me._Position
        End Get
        Set
            If (String.Equals(Me._Position, value) = false) Then
                Me._Position = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Address1 to Address4 are four independent 50-character columns. Nothing here joins them,
    ''' trims them or requires them to be filled in order.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address1", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address1() As String
        Get
            Return Me._Address1
        End Get
        Set
            If (String.Equals(Me._Address1, value) = false) Then
                Me._Address1 = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address2", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address2() As String
        Get
            Return Me._Address2
        End Get
        Set
            If (String.Equals(Me._Address2, value) = false) Then
                Me._Address2 = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address3", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address3() As String
        Get
            Return Me._Address3
        End Get
        Set
            If (String.Equals(Me._Address3, value) = false) Then
                Me._Address3 = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Address4", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Address4() As String
        Get
            Return Me._Address4
        End Get
        Set
            If (String.Equals(Me._Address4, value) = false) Then
                Me._Address4 = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Postcode allows 10 characters, and the class applies no format check.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Postcode", DbType:="NVarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Postcode() As String
        Get
            Return Me._Postcode
        End Get
        Set
            If (String.Equals(Me._Postcode, value) = false) Then
                Me._Postcode = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Telephone, Mobile and Fax are stored as free text of up to 50 characters rather than as
    ''' numbers, so leading zeros, spaces and plus signs are kept exactly as given.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Telephone", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Telephone() As String
        Get
            Return Me._Telephone
        End Get
        Set
            If (String.Equals(Me._Telephone, value) = false) Then
                Me._Telephone = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Mobile", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Mobile() As String
        Get
            Return Me._Mobile
        End Get
        Set
            If (String.Equals(Me._Mobile, value) = false) Then
                Me._Mobile = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Fax", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Fax() As String
        Get
            Return Me._Fax
        End Get
        Set
            If (String.Equals(Me._Fax, value) = false) Then
                Me._Fax = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Email is stored exactly as entered, up to the 50-character column limit, with no validation
    ''' in this class.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Email", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Email() As String
        Get
            Return Me._Email
        End Get
        Set
            If (String.Equals(Me._Email, value) = false) Then
                Me._Email = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' A NULL rate reads as Nothing rather than 0. VB's lifted arithmetic then gives Nothing too:
    ''' NormalRate * 8 is Nothing when the rate is NULL, so calculations must handle the missing
    ''' value first.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_NormalRate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property NormalRate() As System.Nullable(Of Double)
        Get
            Return Me._NormalRate
        End Get
        Set
            ' Equals on Nullable(Of Double) defers to Double.Equals, so only an exactly equal
            ' value is treated as unchanged. Assigning 12.5 over 12.5 is skipped, while 12.5 over
            ' 12.4999 is stored.
            If (Me._NormalRate.Equals(value) = false) Then
                Me._NormalRate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OT1Rate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property OT1Rate() As System.Nullable(Of Double)
        Get
            Return Me._OT1Rate
        End Get
        Set
            ' OT1Rate, OT2Rate and Overnight follow the same nullable Double pattern as
            ' NormalRate. No relation between the rates, such as one exceeding another, is checked
            ' here.
            If (Me._OT1Rate.Equals(value) = false) Then
                Me._OT1Rate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OT2Rate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property OT2Rate() As System.Nullable(Of Double)
        Get
            Return Me._OT2Rate
        End Get
        Set
            If (Me._OT2Rate.Equals(value) = false) Then
                Me._OT2Rate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Overnight", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Overnight() As System.Nullable(Of Double)
        Get
            Return Me._Overnight
        End Get
        Set
            If (Me._Overnight.Equals(value) = false) Then
                Me._Overnight = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' In VB an If on this three-state value treats Nothing as False, but reading .Value throws
    ''' InvalidOperationException when the column is NULL.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Salary", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Salary() As System.Nullable(Of Boolean)
        Get
            Return Me._Salary
        End Get
        Set
            If (Me._Salary.Equals(value) = false) Then
                Me._Salary = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SalaryWeeklyHours", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SalaryWeeklyHours() As System.Nullable(Of Integer)
        Get
            Return Me._SalaryWeeklyHours
        End Get
        Set
            If (Me._SalaryWeeklyHours.Equals(value) = false) Then
                Me._SalaryWeeklyHours = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' AnnualSalary and SalaryWeeklyHours are Int columns and so hold whole numbers only, unlike
    ''' the Float rate columns.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AnnualSalary", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AnnualSalary() As System.Nullable(Of Integer)
        Get
            Return Me._AnnualSalary
        End Get
        Set
            If (Me._AnnualSalary.Equals(value) = false) Then
                Me._AnnualSalary = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' HolidayDays is a Float, so fractional values such as 12.5 days are kept as given.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_HolidayDays", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property HolidayDays() As System.Nullable(Of Double)
        Get
            Return Me._HolidayDays
        End Get
        Set
            If (Me._HolidayDays.Equals(value) = false) Then
                Me._HolidayDays = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PensionPercent and PensionFixed are independent nullable columns. This class neither
    ''' combines them nor stops both from holding values at once.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PensionPercent", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PensionPercent() As System.Nullable(Of Double)
        Get
            Return Me._PensionPercent
        End Get
        Set
            If (Me._PensionPercent.Equals(value) = false) Then
                Me._PensionPercent = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PensionFixed", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PensionFixed() As System.Nullable(Of Double)
        Get
            Return Me._PensionFixed
        End Get
        Set
            If (Me._PensionFixed.Equals(value) = false) Then
                Me._PensionFixed = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TrainingPerYear", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TrainingPerYear() As System.Nullable(Of Double)
        Get
            Return Me._TrainingPerYear
        End Get
        Set
            ' TrainingPerYear, UniformPerYear and MobilePhonePerYear use the same exact-equality
            ' Double guard; a NULL amount stays Nothing, not zero.
            If (Me._TrainingPerYear.Equals(value) = false) Then
                Me._TrainingPerYear = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_UniformPerYear", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property UniformPerYear() As System.Nullable(Of Double)
        Get
            Return Me._UniformPerYear
        End Get
        Set
            If (Me._UniformPerYear.Equals(value) = false) Then
                Me._UniformPerYear = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MobilePhonePerYear", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MobilePhonePerYear() As System.Nullable(Of Double)
        Get
            Return Me._MobilePhonePerYear
        End Get
        Set
            If (Me._MobilePhonePerYear.Equals(value) = false) Then
                Me._MobilePhonePerYear = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' NText maps to an unbounded String. SQL Server cannot compare NText values with =, and
    ''' UpdateCheck.Never keeps this column out of any such comparison.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeNotes", DbType:="NText", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeNotes() As String
        Get
            Return Me._EmployeeNotes
        End Get
        Set
            If (String.Equals(Me._EmployeeNotes, value) = false) Then
                Me._EmployeeNotes = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PhotoPath holds up to 255 characters of text. The class neither checks that the path exists
    ''' nor loads the image.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PhotoPath", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PhotoPath() As String
        Get
            Return Me._PhotoPath
        End Get
        Set
            If (String.Equals(Me._PhotoPath, value) = false) Then
                Me._PhotoPath = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Surveyor, OfficeStaff, Crew and Subcontractor are separate Bit columns, so any combination
    ''' can be stored, including several True or all NULL. Nothing here keeps them mutually
    ''' exclusive.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Surveyor", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Surveyor() As System.Nullable(Of Boolean)
        Get
            Return Me._Surveyor
        End Get
        Set
            If (Me._Surveyor.Equals(value) = false) Then
                Me._Surveyor = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_OfficeStaff", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property OfficeStaff() As System.Nullable(Of Boolean)
        Get
            Return Me._OfficeStaff
        End Get
        Set
            If (Me._OfficeStaff.Equals(value) = false) Then
                Me._OfficeStaff = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Crew", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Crew() As System.Nullable(Of Boolean)
        Get
            Return Me._Crew
        End Get
        Set
            If (Me._Crew.Equals(value) = false) Then
                Me._Crew = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Subcontractor", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Subcontractor() As System.Nullable(Of Boolean)
        Get
            Return Me._Subcontractor
        End Get
        Set
            If (Me._Subcontractor.Equals(value) = false) Then
                Me._Subcontractor = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' In a LINQ query, a test of Discontinued against False is translated to a comparison with 0,
    ''' which does not match rows where the column is NULL. A filter must state how NULL should
    ''' count.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Discontinued", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Discontinued() As System.Nullable(Of Boolean)
        Get
            Return Me._Discontinued
        End Get
        Set
            If (Me._Discontinued.Equals(value) = false) Then
                Me._Discontinued = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' EmployeeCode is limited to 10 characters by the column declaration only. Uniqueness is not
    ''' checked in this class.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeCode", DbType:="NVarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeCode() As String
        Get
            Return Me._EmployeeCode
        End Get
        Set
            If (String.Equals(Me._EmployeeCode, value) = false) Then
                Me._EmployeeCode = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Password shares the 10-character column limit, and the setter stores whatever string it is
    ''' given without transforming it.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_Password", DbType:="NVarChar(10)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property Password() As String
        Get
            Return Me._Password
        End Get
        Set
            If (String.Equals(Me._Password, value) = false) Then
                Me._Password = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The four Access flags are stored values only. Nothing in this class reads them, so any
    ''' permission decision based on them is made by calling code.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccessManagement", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccessManagement() As System.Nullable(Of Boolean)
        Get
            Return Me._AccessManagement
        End Get
        Set
            If (Me._AccessManagement.Equals(value) = false) Then
                Me._AccessManagement = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccessInvoice", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccessInvoice() As System.Nullable(Of Boolean)
        Get
            Return Me._AccessInvoice
        End Get
        Set
            If (Me._AccessInvoice.Equals(value) = false) Then
                Me._AccessInvoice = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccessEmployee", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccessEmployee() As System.Nullable(Of Boolean)
        Get
            Return Me._AccessEmployee
        End Get
        Set
            If (Me._AccessEmployee.Equals(value) = false) Then
                Me._AccessEmployee = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccessAnalysis", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccessAnalysis() As System.Nullable(Of Boolean)
        Get
            Return Me._AccessAnalysis
        End Get
        Set
            If (Me._AccessAnalysis.Equals(value) = false) Then
                Me._AccessAnalysis = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PocketMoveManFolder and TabletMoveMan are 255-character strings. Like PhotoPath, the class
    ''' keeps them as text and never touches the file system.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PocketMoveManFolder", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PocketMoveManFolder() As String
        Get
            Return Me._PocketMoveManFolder
        End Get
        Set
            If (String.Equals(Me._PocketMoveManFolder, value) = false) Then
                Me._PocketMoveManFolder = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TabletMoveMan", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TabletMoveMan() As String
        Get
            Return Me._TabletMoveMan
        End Get
        Set
            If (String.Equals(Me._TabletMoveMan, value) = false) Then
                Me._TabletMoveMan = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' Each ...SystemUser property is its own Bit column, so one employee can be flagged for
    ''' several systems at once. All of them use the same equality-guarded setter as the other
    ''' Boolean columns.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CratehireSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CratehireSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._CratehireSystemUser
        End Get
        Set
            If (Me._CratehireSystemUser.Equals(value) = false) Then
                Me._CratehireSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CommercialSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CommercialSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._CommercialSystemUser
        End Get
        Set
            If (Me._CommercialSystemUser.Equals(value) = false) Then
                Me._CommercialSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_InternationalSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property InternationalSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._InternationalSystemUser
        End Get
        Set
            If (Me._InternationalSystemUser.Equals(value) = false) Then
                Me._InternationalSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SelfStorageSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SelfStorageSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._SelfStorageSystemUser
        End Get
        Set
            If (Me._SelfStorageSystemUser.Equals(value) = false) Then
                Me._SelfStorageSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TradeStorageSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TradeStorageSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._TradeStorageSystemUser
        End Get
        Set
            If (Me._TradeStorageSystemUser.Equals(value) = false) Then
                Me._TradeStorageSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PocketPCSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PocketPCSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._PocketPCSystemUser
        End Get
        Set
            If (Me._PocketPCSystemUser.Equals(value) = false) Then
                Me._PocketPCSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TabletPCSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TabletPCSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._TabletPCSystemUser
        End Get
        Set
            If (Me._TabletPCSystemUser.Equals(value) = false) Then
                Me._TabletPCSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FileManSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FileManSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._FileManSystemUser
        End Get
        Set
            If (Me._FileManSystemUser.Equals(value) = false) Then
                Me._FileManSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ScanSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ScanSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._ScanSystemUser
        End Get
        Set
            If (Me._ScanSystemUser.Equals(value) = false) Then
                Me._ScanSystemUser = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MappingSystemUser", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MappingSystemUser() As System.Nullable(Of Boolean)
        Get
            Return Me._MappingSystemUser
        End Get
        Set
            If (Me._MappingSystemUser.Equals(value) = false) Then
                Me._MappingSystemUser = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' MergeDataPath is another 255-character string, kept as text only.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MergeDataPath", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MergeDataPath() As String
        Get
            Return Me._MergeDataPath
        End Get
        Set
            If (String.Equals(Me._MergeDataPath, value) = false) Then
                Me._MergeDataPath = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' EmployeeAgencyID and EmployeeContractTypeID are plain nullable Int columns, like
    ''' EmployeeTypeID and DepartmentID. With no association mapped, this class cannot navigate from
    ''' them to any related row.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeAgencyID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeAgencyID() As System.Nullable(Of Integer)
        Get
            Return Me._EmployeeAgencyID
        End Get
        Set
            If (Me._EmployeeAgencyID.Equals(value) = false) Then
                Me._EmployeeAgencyID = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeContractTypeID", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeContractTypeID() As System.Nullable(Of Integer)
        Get
            Return Me._EmployeeContractTypeID
        End Get
        Set
            If (Me._EmployeeContractTypeID.Equals(value) = false) Then
                Me._EmployeeContractTypeID = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' ContractSent and ContractSentDate are separate columns, and the same holds for
    ''' ContractSigned and both JobRef pairs. Nothing keeps each pair consistent, so a flag can be
    ''' True with a NULL date, or the reverse.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContractSent", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ContractSent() As System.Nullable(Of Boolean)
        Get
            Return Me._ContractSent
        End Get
        Set
            If (Me._ContractSent.Equals(value) = false) Then
                Me._ContractSent = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContractSentDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ContractSentDate() As System.Nullable(Of Date)
        Get
            Return Me._ContractSentDate
        End Get
        Set
            ' Nullable(Of Date).Equals compares the full value, time of day included. Re-assigning
            ' the same day with a different time therefore counts as a change and is stored.
            If (Me._ContractSentDate.Equals(value) = false) Then
                Me._ContractSentDate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContractSigned", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ContractSigned() As System.Nullable(Of Boolean)
        Get
            Return Me._ContractSigned
        End Get
        Set
            If (Me._ContractSigned.Equals(value) = false) Then
                Me._ContractSigned = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_ContractSignedDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property ContractSignedDate() As System.Nullable(Of Date)
        Get
            Return Me._ContractSignedDate
        End Get
        Set
            If (Me._ContractSignedDate.Equals(value) = false) Then
                Me._ContractSignedDate = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' StartDate and FinishDate are independent columns, and nothing here checks that FinishDate
    ''' falls after StartDate or is empty while employment continues.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StartDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property StartDate() As System.Nullable(Of Date)
        Get
            Return Me._StartDate
        End Get
        Set
            If (Me._StartDate.Equals(value) = false) Then
                Me._StartDate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_FinishDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property FinishDate() As System.Nullable(Of Date)
        Get
            Return Me._FinishDate
        End Get
        Set
            If (Me._FinishDate.Equals(value) = false) Then
                Me._FinishDate = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SQL Server's datetime type covers a narrower range than .NET Date, and this setter does not
    ''' check it. An out-of-range DateOfBirth is held in the object and fails only when it is
    ''' written.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DateOfBirth", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DateOfBirth() As System.Nullable(Of Date)
        Get
            Return Me._DateOfBirth
        End Get
        Set
            If (Me._DateOfBirth.Equals(value) = false) Then
                Me._DateOfBirth = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PlaceOfBirth allows 100 characters, twice the 50 used by most text columns in this class.
    ''' MotherMaidenName allows 60 and PassportNumber 30, each enforced only by the database.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PlaceOfBirth", DbType:="NVarChar(100)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PlaceOfBirth() As String
        Get
            Return Me._PlaceOfBirth
        End Get
        Set
            If (String.Equals(Me._PlaceOfBirth, value) = false) Then
                Me._PlaceOfBirth = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeTaxReference", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeTaxReference() As String
        Get
            Return Me._EmployeeTaxReference
        End Get
        Set
            If (String.Equals(Me._EmployeeTaxReference, value) = false) Then
                Me._EmployeeTaxReference = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeLicenceNumber", DbType:="NVarChar(50)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeLicenceNumber() As String
        Get
            Return Me._EmployeeLicenceNumber
        End Get
        Set
            If (String.Equals(Me._EmployeeLicenceNumber, value) = false) Then
                Me._EmployeeLicenceNumber = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_MotherMaidenName", DbType:="NVarChar(60)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property MotherMaidenName() As String
        Get
            Return Me._MotherMaidenName
        End Get
        Set
            If (String.Equals(Me._MotherMaidenName, value) = false) Then
                Me._MotherMaidenName = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PhotoIDSupplied", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PhotoIDSupplied() As System.Nullable(Of Boolean)
        Get
            Return Me._PhotoIDSupplied
        End Get
        Set
            If (Me._PhotoIDSupplied.Equals(value) = false) Then
                Me._PhotoIDSupplied = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PassportNumber", DbType:="NVarChar(30)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PassportNumber() As String
        Get
            Return Me._PassportNumber
        End Get
        Set
            If (String.Equals(Me._PassportNumber, value) = false) Then
                Me._PassportNumber = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_JobRefReceived", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property JobRefReceived() As System.Nullable(Of Boolean)
        Get
            Return Me._JobRefReceived
        End Get
        Set
            ' Same guarded pattern as the contract flags: the received and sent flags and their
            ' dates are four unrelated columns as far as this class is concerned.
            If (Me._JobRefReceived.Equals(value) = false) Then
                Me._JobRefReceived = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_JobRefReceivedDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property JobRefReceivedDate() As System.Nullable(Of Date)
        Get
            Return Me._JobRefReceivedDate
        End Get
        Set
            If (Me._JobRefReceivedDate.Equals(value) = false) Then
                Me._JobRefReceivedDate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_JobRefSent", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property JobRefSent() As System.Nullable(Of Boolean)
        Get
            Return Me._JobRefSent
        End Get
        Set
            If (Me._JobRefSent.Equals(value) = false) Then
                Me._JobRefSent = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_JobRefSentDate", DbType:="DateTime", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property JobRefSentDate() As System.Nullable(Of Date)
        Get
            Return Me._JobRefSentDate
        End Get
        Set
            If (Me._JobRefSentDate.Equals(value) = false) Then
                Me._JobRefSentDate = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' POCreate, POVerify, PICreate and PIVerify are four separate Bit columns. This class does not
    ''' relate each create flag to its verify flag, so either can be set without the other.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_POCreate", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property POCreate() As System.Nullable(Of Boolean)
        Get
            Return Me._POCreate
        End Get
        Set
            If (Me._POCreate.Equals(value) = false) Then
                Me._POCreate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_POVerify", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property POVerify() As System.Nullable(Of Boolean)
        Get
            Return Me._POVerify
        End Get
        Set
            If (Me._POVerify.Equals(value) = false) Then
                Me._POVerify = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PICreate", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PICreate() As System.Nullable(Of Boolean)
        Get
            Return Me._PICreate
        End Get
        Set
            If (Me._PICreate.Equals(value) = false) Then
                Me._PICreate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PIVerify", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PIVerify() As System.Nullable(Of Boolean)
        Get
            Return Me._PIVerify
        End Get
        Set
            If (Me._PIVerify.Equals(value) = false) Then
                Me._PIVerify = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' SBStyle is a nullable Int with no range check. What its values select is decided outside
    ''' this class.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_SBStyle", DbType:="Int", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property SBStyle() As System.Nullable(Of Integer)
        Get
            Return Me._SBStyle
        End Get
        Set
            If (Me._SBStyle.Equals(value) = false) Then
                Me._SBStyle = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' PreClientAccept and StorageWarning are further three-state Bit flags with the same
    ''' Nothing-versus-False handling as the others.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_PreClientAccept", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property PreClientAccept() As System.Nullable(Of Boolean)
        Get
            Return Me._PreClientAccept
        End Get
        Set
            If (Me._PreClientAccept.Equals(value) = false) Then
                Me._PreClientAccept = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_StorageWarning", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property StorageWarning() As System.Nullable(Of Boolean)
        Get
            Return Me._StorageWarning
        End Get
        Set
            If (Me._StorageWarning.Equals(value) = false) Then
                Me._StorageWarning = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' The Image column maps to System.Data.Linq.Binary, and Nothing stands for a NULL signature.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_EmployeeSignature", DbType:="Image", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property EmployeeSignature() As System.Data.Linq.Binary
        Get
            Return Me._EmployeeSignature
        End Get
        Set
            ' Object.Equals handles Nothing on either side before calling Binary.Equals, which
            ' compares the bytes. Assigning a new Binary with identical content is therefore
            ' skipped.
            If (Object.Equals(Me._EmployeeSignature, value) = false) Then
                Me._EmployeeSignature = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_AccessEmployeeRecords", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property AccessEmployeeRecords() As System.Nullable(Of Boolean)
        Get
            Return Me._AccessEmployeeRecords
        End Get
        Set
            If (Me._AccessEmployeeRecords.Equals(value) = false) Then
                Me._AccessEmployeeRecords = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' IsVersion on a rowversion column makes LINQ to SQL check this stamp in the WHERE clause of
    ''' updates and deletes, instead of comparing the original values of other columns.
    ''' IsDbGenerated keeps the stamp out of INSERT and UPDATE statements, and AutoSync.Always
    ''' re-reads it after each insert and update.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_upsize_ts", AutoSync:=AutoSync.Always, DbType:="rowversion", IsDbGenerated:=true, IsVersion:=true, UpdateCheck:=UpdateCheck.Never)>  _
    Public Property upsize_ts() As System.Data.Linq.Binary
        Get
            Return Me._upsize_ts
        End Get
        Set
            ' Setting this property changes only the object. The stamp that matters is the one
            ' read back from the database after each submit, which replaces whatever was assigned.
            If (Object.Equals(Me._upsize_ts, value) = false) Then
                Me._upsize_ts = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' UniqueIdentifier NOT NULL maps to a non-nullable Guid, so this property can never read
    ''' Nothing, unlike every other column here except the identity.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_rowguid", DbType:="UniqueIdentifier NOT NULL", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property rowguid() As System.Guid
        Get
            Return Me._rowguid
        End Get
        Set
            ' Guid equality compares all 16 bytes, so re-assigning the current Guid is skipped and
            ' any other Guid is stored.
            If ((Me._rowguid = value)  _
                        = false) Then
                Me._rowguid = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_TimeSheetEntry", DbType:="Bit", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property TimeSheetEntry() As System.Nullable(Of Boolean)
        Get
            Return Me._TimeSheetEntry
        End Get
        Set
            ' TimeSheetEntry is another three-state flag, so code testing it should decide whether
            ' NULL means False.
            If (Me._TimeSheetEntry.Equals(value) = false) Then
                Me._TimeSheetEntry = value
            End If
        End Set
    End Property
    
    ''' <summary>
    ''' CommissionRate is a Float like the pay rates. This class does not fix whether it holds a
    ''' fraction or a percentage.
    ''' </summary>
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_CommissionRate", DbType:="Float", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property CommissionRate() As System.Nullable(Of Double)
        Get
            Return Me._CommissionRate
        End Get
        Set
            If (Me._CommissionRate.Equals(value) = false) Then
                Me._CommissionRate = value
            End If
        End Set
    End Property
    
    <System.Data.Linq.Mapping.ColumnAttribute(Storage:="_DomainUsername", DbType:="NVarChar(255)", UpdateCheck:=UpdateCheck.Never)>  _
    Public Property DomainUsername() As String
        Get
            Return Me._DomainUsername
        End Get
        Set
            ' Like every string setter here, this comparison is ordinal and case-sensitive, so
            ' 'Admin' and 'admin' count as different values and the new one is stored.
            If (String.Equals(Me._DomainUsername, value) = false) Then
                Me._DomainUsername = value
            End If
        End Set
    End Property
    
End Class
