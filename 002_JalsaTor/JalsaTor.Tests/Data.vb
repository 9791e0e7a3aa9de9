Imports System.Data.SqlClient
Imports System.IO
Imports System.Xml.Linq

''' <summary>Rows in the SQL Server stand-in and files in the web-service stand-in's data folder.</summary>
Public Module Data

    ''' <summary>The program's user settings (My.Settings).</summary>
    Friend ReadOnly Property Settings As Global.JalsaTor.My.MySettings
        Get
            Return Global.JalsaTor.My.MySettings.Default
        End Get
    End Property

    ''' <summary>Runs a statement whose parameters are @p0, @p1, ... and returns the first value.</summary>
    Public Function Scalar(ByVal sql As String, ParamArray values() As Object) As Object
        Using connection As New SqlConnection(String.Format("Data Source={0};Initial Catalog={1};User ID={2};Password={3}",
                Settings.SQLServer, Settings.SQLDatabase, Settings.SQLUsername, Settings.SQLPassword))
            connection.Open()
            Using command As New SqlCommand(sql, connection)
                For i = 0 To values.Length - 1
                    command.Parameters.AddWithValue("@p" & i, values(i))
                Next
                Return command.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Inserts one row and returns its identity.</summary>
    Public Function Insert(ByVal sql As String, ParamArray values() As Object) As Integer
        Return CInt(Scalar(sql & "; SELECT SCOPE_IDENTITY()", values))
    End Function

    ''' <summary>Makes this the mover company id (tblPreferences) and empties its folder on the web service.</summary>
    Public Function UseMover(ByVal mover As Integer) As String
        Scalar("DELETE FROM tblPreferences")
        Scalar("INSERT INTO tblPreferences(ClientID) VALUES (@p0)", mover)
        Dim folder As String = Path.Combine(Environment.GetEnvironmentVariable("WS_DATA"), mover.ToString())
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Return folder
    End Function

    ''' <summary>A client and an employee with an email, as an appointment needs them.</summary>
    Public Function NewClient(ByVal surname As String, Optional ByVal company As String = "") As Integer
        Return Insert("INSERT INTO tblClient(Surname, Firstname, InvCompanyName) VALUES (@p0, 'Ann', @p1)", surname, company)
    End Function

    Public Function NewEmployee() As Integer
        Return Insert("INSERT INTO tblEmployee(Firstname, Surname, Email, Crew, OfficeStaff, Discontinued) VALUES ('Sam', 'Surveyor', 'sam@mover.test', 1, 1, 0)")
    End Function

    ''' <summary>Writes an XML file of elements named after the fields.</summary>
    Public Sub WriteRecord(ByVal file As String, ByVal name As String, ParamArray fields() As Object)
        Dim record As New XElement(name)
        For i = 0 To fields.Length - 1 Step 2
            record.Add(New XElement(CStr(fields(i)), fields(i + 1)))
        Next
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        record.Save(file)
    End Sub

    ''' <summary>The first XML entry of a zip file, parsed.</summary>
    Public Function ZipXml(ByVal zip As String) As XDocument
        Using archive = Ionic.Zip.ZipFile.Read(zip), stream As New MemoryStream()
            archive.Entries.First().Extract(stream)
            stream.Position = 0
            Return XDocument.Load(stream)
        End Using
    End Function

End Module
