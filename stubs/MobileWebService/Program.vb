' Stand-in for the mobile web service (not the real thing). It answers, over SOAP 1.1 on 127.0.0.1,
' only the operations the two programs call, and keeps its state as files in a data folder.
' Start: dotnet run --project stubs/MobileWebService -- --port 8095 --data <folder>

Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Xml
Imports System.Xml.Linq

Namespace MobileWebService

    Module Program

        Public ReadOnly Tns As XNamespace = "http://tempuri.org/"
        ReadOnly Soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
        ReadOnly Xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"

        Sub Main(args As String())
            Dim port As Integer = 8095
            Dim dataFolder As String = Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "data")
            For i = 0 To args.Length - 2
                If args(i) = "--port" Then port = Integer.Parse(args(i + 1))
                If args(i) = "--data" Then dataFolder = args(i + 1)
            Next
            Operations.DataFolder = Path.GetFullPath(dataFolder)
            Directory.CreateDirectory(Operations.DataFolder)

            Dim listener As New HttpListener()
            listener.Prefixes.Add($"http://127.0.0.1:{port}/")
            listener.Start()
            Console.WriteLine($"Mobile web service stand-in on http://127.0.0.1:{port}/, data folder {Operations.DataFolder}")
            While True
                Dim context = listener.GetContext()
                Try
                    Handle(context)
                Catch ex As Exception
                    Console.WriteLine($"Error: {ex.Message}")
                End Try
            End While
        End Sub

        ''' <summary>Reads one SOAP request, runs its operation and writes the reply or a fault.</summary>
        Sub Handle(context As HttpListenerContext)
            Dim operation As String = (If(context.Request.Headers("SOAPAction"), "")).Trim(""""c)
            operation = operation.Substring(operation.LastIndexOf("/"c) + 1)
            Dim status As Integer = 200
            Dim body As XElement
            Try
                Dim request = XDocument.Load(context.Request.InputStream)
                Dim wrapper = request.Root.Element(Soap + "Body").Elements().First()
                If operation = "" Then operation = wrapper.Name.LocalName
                Dim result As Object = Operations.Run(operation, wrapper)
                body = New XElement(Tns + (operation & "Response"), ResultElement(operation & "Result", result))
                Console.WriteLine($"{operation}: ok")
            Catch ex As Exception
                Dim message = If(TypeOf ex Is Reflection.TargetInvocationException, ex.InnerException.Message, ex.Message)
                Console.WriteLine($"{operation}: fault: {message}")
                status = 500
                body = New XElement(Soap + "Fault",
                                    New XElement("faultcode", "soap:Server"),
                                    New XElement("faultstring", message))
            End Try
            Dim envelope = New XElement(Soap + "Envelope",
                                        New XAttribute(XNamespace.Xmlns + "soap", Soap),
                                        New XAttribute(XNamespace.Xmlns + "xsi", Xsi),
                                        New XElement(Soap + "Body", body))
            Dim bytes = Encoding.UTF8.GetBytes("<?xml version=""1.0"" encoding=""utf-8""?>" & envelope.ToString(SaveOptions.DisableFormatting))
            context.Response.StatusCode = status
            context.Response.ContentType = "text/xml; charset=utf-8"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.OutputStream.Close()
        End Sub

        ''' <summary>
        ''' Writes an operation's result the way XmlSerializer reads it: a Boolean as true/false, a String
        ''' as text, bytes as base64, an Integer or String array as int or string items, and a list of
        ''' crew records as the records' own elements. Nothing leaves the result element out.
        ''' </summary>
        Function ResultElement(name As String, result As Object) As XElement
            If result Is Nothing Then Return Nothing
            Dim element As New XElement(Tns + name)
            Select Case True
                Case TypeOf result Is Boolean
                    element.Value = If(CBool(result), "true", "false")
                Case TypeOf result Is Byte()
                    element.Value = Convert.ToBase64String(CType(result, Byte()))
                Case TypeOf result Is Integer()
                    For Each item In CType(result, Integer())
                        element.Add(New XElement(Tns + "int", item))
                    Next
                Case TypeOf result Is String()
                    For Each item In CType(result, String())
                        element.Add(New XElement(Tns + "string", item))
                    Next
                Case TypeOf result Is List(Of XElement)
                    element.Add(CType(result, List(Of XElement)))
                Case Else
                    element.Value = CStr(result)
            End Select
            Return element
        End Function

    End Module

End Namespace
