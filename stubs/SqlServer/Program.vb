' A stand-in for SQL Server, not the real thing: listens on 127.0.0.1 (port 1433 unless --port says
' otherwise), speaks enough TDS for Mono's SqlClient and FreeTDS's ODBC driver, and runs the T-SQL it
' receives, rewritten, on a SQLite database built from database/*.sql on first start.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

Module Program
    Sub Main(args As String())
        Dim port = 1433
        Dim here = AppContext.BaseDirectory
        Dim projectDir = FindUp(here, "SqlServer.vbproj")
        Dim data = Path.Combine(If(projectDir, Directory.GetCurrentDirectory()), "data")
        Dim ddl As String = Nothing
        For i = 0 To args.Length - 2
            Select Case args(i)
                Case "--port" : port = Integer.Parse(args(i + 1))
                Case "--data" : data = args(i + 1)
                Case "--schema" : ddl = args(i + 1)
            End Select
        Next
        If ddl Is Nothing Then ddl = Path.Combine(FindUp(here, "database" & Path.DirectorySeparatorChar & "MoveManSQL.sql"), "database")
        Dim dbFile = Path.Combine(Path.GetFullPath(data), "MoveManSQL.db")
        Dim schema As New Schema()
        schema.Load(ddl, dbFile)
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("SQL Server stand-in listening on 127.0.0.1:" & port & ", database " & dbFile)
        Do
            Dim client = listener.AcceptTcpClient()
            client.NoDelay = True
            Dim session As New TdsSession(client, schema, dbFile)
            Dim t As New Thread(AddressOf session.Run) With {.IsBackground = True}
            t.Start()
        Loop
    End Sub

    ''' <summary>The nearest folder at or above dir that holds the relative path.</summary>
    Private Function FindUp(dir As String, relative As String) As String
        Dim d = New DirectoryInfo(dir)
        While d IsNot Nothing
            If File.Exists(Path.Combine(d.FullName, relative)) Then Return d.FullName
            d = d.Parent
        End While
        Return Nothing
    End Function
End Module
