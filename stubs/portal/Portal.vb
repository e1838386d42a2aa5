' STAND-IN for the vendor's servers, for tests only (not the vendor's code):
'  - the CI-Cloud-Portal SOAP 1.1 web service, POST /WebService/RequestPage.asmx
'    (https://portal.example and https://testportal.example), answering from data.xml and a store folder;
'  - the download server, GET /base/** (https://downloads.example, https://downloads.vendor.example),
'    serving files from a download folder. The host name is ignored.
' Options: --downloads DIR --data FILE --store DIR
'   --cert PEM --key PEM [--port 443]. "portal --file-version EXE" prints the file's FileVersion and exits.
Option Strict On
Imports System.IO
Imports System.Net
Imports System.Runtime.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports System.Threading.Tasks
Imports System.Xml
Imports System.Xml.Linq
Imports Microsoft.AspNetCore.Builder
Imports Microsoft.AspNetCore.Hosting
Imports Microsoft.AspNetCore.Http
Imports Microsoft.AspNetCore.Server.Kestrel.Core
Imports Microsoft.Extensions.Logging
Imports ci_sign_cloud_config.RequestPageHttp
Imports Crypt = ci_sign_cloud_config.SecurityCI.CryptEncryptCI

Public Module Portal
    Const Tns As String = "http://tempuri.org/"
    Const SoapNs As String = "http://schemas.xmlsoap.org/soap/envelope/"
    ' The operations this stand-in answers; any other one gets a SOAP fault.
    ReadOnly Operations As String() = {"Check", "TestConnection", "CheckIfUserIsMaster", "CheckIfUserIsMaster_2019",
        "GetAllUsersFromCustomerByWebCode", "GetUserDetailsFromCustomerByWebCode", "GetUserFullFromCustomerByWebCode",
        "GetCIUserFullFromCustomerByWebCode", "GetCustomerByWebCode", "GetCustomerbyDomain", "GetFilesList",
        "GetUserFilesList", "GetFile", "GetUserFile", "UploadFile", "UploadAnyFile", "GetServiceState",
        "GetServiceStateAndLicences", "GetServiceStateAndLicences_2019"}
    ReadOnly BaseFields As String() = {"objectId", "userprincipalname", "displayName", "mail", "givenName", "sn"}
    Private DownloadRoot, DataFile, StoreRoot As String
    Private ReadOnly StoreLock As New Object

    Function Main(args As String()) As Integer
        Dim opts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For i As Integer = 0 To args.Length - 2 Step 2
            opts(args(i).TrimStart("-"c)) = args(i + 1)
        Next
        Dim Opt = Function(name As String, def As String) If(opts.ContainsKey(name), opts(name), def)
        If opts.ContainsKey("file-version") Then
            System.Console.Write(FileVersionInfo.GetVersionInfo(opts("file-version")).FileVersion)
            Return 0
        End If
        DownloadRoot = Path.GetFullPath(Opt("downloads", "downloads"))
        DataFile = Path.GetFullPath(Opt("data", "data.xml"))
        StoreRoot = Path.GetFullPath(Opt("store", "store"))
        Dim cert = Opt("cert", "portal.crt"), key = Opt("key", "portal.key"), port = CInt(Opt("port", "443"))

        Dim builder = WebApplication.CreateBuilder()
        builder.Logging.SetMinimumLevel(LogLevel.Warning)
        ' Listens on the loopback address only, with HTTP/1.1 only. Unlike the public servers, it
        ' is reached only from the same machine, with the host names resolving to 127.0.0.1.
        builder.WebHost.ConfigureKestrel(Sub(o) o.Listen(IPAddress.Loopback, port,
            Sub(l)
                l.Protocols = HttpProtocols.Http1
                l.UseHttps(X509Certificate2.CreateFromPemFile(cert, key))
            End Sub))
        Dim app = builder.Build()
        RunExtensions.Run(app, AddressOf HandleAsync)
        System.Console.WriteLine($"portal stand-in on 127.0.0.1:{port}; downloads {DownloadRoot}; data {DataFile}; store {StoreRoot}")
        app.Run()
        Return 0
    End Function

    Async Function HandleAsync(ctx As HttpContext) As Task
        Dim req = ctx.Request, p = If(req.Path.Value, "/")
        Dim isGet = HttpMethods.IsGet(req.Method) OrElse HttpMethods.IsHead(req.Method)
        Dim failure As Exception = Nothing
        Try
            If isGet AndAlso p.StartsWith("/base/", StringComparison.OrdinalIgnoreCase) Then
                Dim full = Path.GetFullPath(Path.Combine(DownloadRoot, p.TrimStart("/"c)))
                If full.StartsWith(DownloadRoot & Path.DirectorySeparatorChar) AndAlso File.Exists(full) Then
                    Dim type = If(full.EndsWith(".txt"), "text/plain", "application/octet-stream")
                    Await SendAsync(ctx, 200, type, File.ReadAllBytes(full))
                Else
                    Await SendAsync(ctx, 404, "text/plain", Encoding.UTF8.GetBytes("not found" & vbLf))
                End If
                Log($"GET {req.Host}{p} -> {ctx.Response.StatusCode}")
            ElseIf HttpMethods.IsPost(req.Method) AndAlso p.Equals("/WebService/RequestPage.asmx", StringComparison.OrdinalIgnoreCase) Then
                Await SoapAsync(ctx)
            ElseIf isGet AndAlso (p = "/" OrElse p.Equals("/WebService/RequestPage.asmx", StringComparison.OrdinalIgnoreCase)) Then
                Await SendAsync(ctx, 200, "text/plain; charset=utf-8", Encoding.UTF8.GetBytes("CI-Cloud-Portal stand-in" & vbLf))
            Else
                Await SendAsync(ctx, 404, "text/plain", Encoding.UTF8.GetBytes("not found" & vbLf))
            End If
        Catch ex As Exception
            failure = ex
            Log($"{req.Method} {p} failed: {ex}")
        End Try
        If failure IsNot Nothing AndAlso Not ctx.Response.HasStarted Then
            Await SendAsync(ctx, 500, "text/plain", Encoding.UTF8.GetBytes(failure.Message))
        End If
    End Function

    Async Function SendAsync(ctx As HttpContext, status As Integer, type As String, bytes As Byte()) As Task
        ctx.Response.StatusCode = status
        ' One request a connection: Mono's client now and then hung for its whole timeout on a reused one.
        ctx.Response.Headers.Connection = "close"
        ctx.Response.ContentType = type
        ctx.Response.ContentLength = bytes.Length
        If Not HttpMethods.IsHead(ctx.Request.Method) Then Await ctx.Response.Body.WriteAsync(bytes)
    End Function

    Sub Log(line As String)
        System.Console.WriteLine($"{DateTime.Now:HH:mm:ss} {line}")
    End Sub

    ' ---- SOAP: the first element in soap:Body names the operation; its body types come from the
    ' program's own Reference.vb (XRequestBody read as <X>, XResponseBody written as <XResponse>).
    Async Function SoapAsync(ctx As HttpContext) As Task
        Dim doc = Await XDocument.LoadAsync(ctx.Request.Body, LoadOptions.None, ctx.RequestAborted)
        Dim body = doc.Root?.Elements(XName.Get("Body", SoapNs)).FirstOrDefault()
        Dim opEl = body?.Elements().FirstOrDefault()
        Dim op = If(opEl Is Nothing, "", opEl.Name.LocalName)
        Dim action = ctx.Request.Headers("SOAPAction").ToString().Trim(""""c)
        If opEl Is Nothing OrElse opEl.Name.NamespaceName <> Tns OrElse Not Operations.Contains(op) Then
            Log($"SOAP {op} -> fault (not served)")
            Await FaultAsync(ctx, "soap:Client", $"Operation '{op}' is not served by this stand-in.")
            Return
        End If
        If action <> Tns & op Then
            Log($"SOAP {op} -> fault (SOAPAction '{action}')")
            Await FaultAsync(ctx, "soap:Client", $"SOAPAction '{action}' does not match body element '{op}'.")
            Return
        End If
        Dim ns = GetType(returnString).Namespace & "."
        Dim reqType = GetType(returnString).Assembly.GetType(ns & op & "RequestBody", True)
        Dim respType = GetType(returnString).Assembly.GetType(ns & op & "ResponseBody", True)
        Dim request As Object
        Using r = opEl.CreateReader()
            request = New DataContractSerializer(reqType, op, Tns).ReadObject(r)
        End Using
        Dim result As Object = Answer(op, request)
        Dim response = Activator.CreateInstance(respType)
        respType.GetField(op & "Result").SetValue(response, result)

        Dim ms As New MemoryStream
        Using w = XmlWriter.Create(ms, New XmlWriterSettings With {.Encoding = New UTF8Encoding(False)})
            w.WriteStartElement("soap", "Envelope", SoapNs)
            w.WriteStartElement("soap", "Body", SoapNs)
            Dim ser As New DataContractSerializer(respType, op & "Response", Tns)
            ser.WriteObject(w, response)
            w.WriteEndElement()
            w.WriteEndElement()
        End Using
        Log($"SOAP {op} -> {Summary(result)}")
        Await SendAsync(ctx, 200, "text/xml; charset=utf-8", ms.ToArray())
    End Function

    Async Function FaultAsync(ctx As HttpContext, code As String, text As String) As Task
        Dim x = <soap:Envelope xmlns:soap="http://schemas.xmlsoap.org/soap/envelope/">
                    <soap:Body><soap:Fault><faultcode><%= code %></faultcode><faultstring><%= text %></faultstring></soap:Fault></soap:Body>
                </soap:Envelope>
        Await SendAsync(ctx, 500, "text/xml; charset=utf-8", Encoding.UTF8.GetBytes(x.ToString(SaveOptions.DisableFormatting)))
    End Function

    Function Summary(result As Object) As String
        If result Is Nothing Then Return "(nothing)"
        If TypeOf result Is Byte() Then Return $"{DirectCast(result, Byte()).Length} bytes"
        Dim f = result.GetType().GetField("responseState")
        Return If(f Is Nothing, result.ToString(), $"{f.GetValue(result)} {result.GetType().GetField("responseValue").GetValue(result)}")
    End Function

    ' ---- Answers, computed from data.xml (read on every call) and the stored files.

    ''' <summary>Decrypts a value crypted by the program's CryptEncryptCI.CryptString; Nothing when it can't.</summary>
    Function Dec(s As String) As String
        If String.IsNullOrEmpty(s) Then Return ""
        Try
            Return Crypt.EnCryptString(s)
        Catch
            Return Nothing
        End Try
    End Function

    Function Answer(op As String, req As Object) As Object
        Dim data = XDocument.Load(DataFile).Root
        Dim t = req.GetType()
        Dim S = Function(n As String) TryCast(t.GetField(n)?.GetValue(req), String)
        ' The customer: found by web code; when the request also carries a customer id, it must be that customer's.
        Dim cust As XElement = Nothing
        If t.GetField("webcode") IsNot Nothing Then
            Dim wc = Dec(S("webcode"))
            cust = data.<customer>.FirstOrDefault(Function(c) Not String.IsNullOrEmpty(wc) AndAlso c.@webcode = wc)
            If cust IsNot Nothing AndAlso t.GetField("customer") IsNot Nothing AndAlso Dec(S("customer")) <> cust.@id Then cust = Nothing
        End If
        Dim ok = cust IsNot Nothing
        Dim why = If(ok, "", "Wrong or unknown web code / customer.")
        Dim userBy = Function(nameOrMail As String) If(Not ok OrElse String.IsNullOrEmpty(nameOrMail), Nothing,
            cust.<user>.FirstOrDefault(Function(u) String.Equals(u.<mail>.Value, nameOrMail, StringComparison.OrdinalIgnoreCase) OrElse
                                                    String.Equals(u.<userprincipalname>.Value, nameOrMail, StringComparison.OrdinalIgnoreCase)))

        Select Case op
            Case "Check"
                Return Str(ok, why, If(ok, cust.@id, Nothing))
            Case "TestConnection"
                Return Str(ok, why, If(ok, cust.@companyName, Nothing))
            Case "CheckIfUserIsMaster", "CheckIfUserIsMaster_2019"
                Dim u = userBy(Dec(S("email")))
                Dim master = u IsNot Nothing AndAlso u.@master = "true" AndAlso
                             (op = "CheckIfUserIsMaster" OrElse u.@password = Dec(S("pass")))
                Return New returnBoolean With {.responseState = State(ok), .responseValue = If(ok AndAlso u Is Nothing, "User not found.", why), .returnValue = ok AndAlso master}
            Case "GetAllUsersFromCustomerByWebCode"
                Return New returnUserList With {.responseState = State(ok), .responseValue = why,
                    .returnValue = If(ok, cust.<user>.Select(AddressOf ToReturnUser).ToList(), New List(Of returnUser))}
            Case "GetUserDetailsFromCustomerByWebCode", "GetUserFullFromCustomerByWebCode", "GetCIUserFullFromCustomerByWebCode"
                Dim u = userBy(S("userNameOrEmail"))
                If ok AndAlso u Is Nothing Then ok = False : why = "User not found."
                If op = "GetUserDetailsFromCustomerByWebCode" Then
                    Return New returnUserDetails With {.responseState = State(ok), .responseValue = why, .returnValue = If(ok, ToReturnUser(u), New returnUser)}
                End If
                Dim b = TryCast(req, GetCIUserFullFromCustomerByWebCodeRequestBody)
                Return Str(ok, why, If(ok, UserXml(u, b?.AdditionaPropertiesToLoadCSV, b IsNot Nothing AndAlso b.bthumbnailPhoto, b IsNot Nothing AndAlso b.bjpegPhoto), Nothing))
            Case "GetCustomerByWebCode"
                Return New returnCustomer With {.responseState = State(ok), .responseValue = why, .customer_id = cust?.@id,
                                                .customer_companyName = cust?.@companyName, .customer_OfficeEndPoint = cust?.@officeEndPoint}
            Case "GetCustomerbyDomain"
                Dim domain = Dec(S("domain"))
                cust = data.<customer>.FirstOrDefault(Function(c) Not String.IsNullOrEmpty(domain) AndAlso String.Equals(c.@domain, domain, StringComparison.OrdinalIgnoreCase))
                Return Str(cust IsNot Nothing, If(cust Is Nothing, "Unknown domain.", ""), cust?.@id)
            Case "GetServiceState", "GetServiceStateAndLicences", "GetServiceStateAndLicences_2019"
                Dim name = DirectCast(t.GetField("ssService").GetValue(req), ServiceStates).ToString()
                If Not ok Then Return Str(False, why, Nothing)
                Dim svc = cust.<service>.FirstOrDefault(Function(x) x.@name = name)
                If svc Is Nothing Then Return Str(False, $"{name}: not booked.", Nothing)
                Select Case op
                    Case "GetServiceState" : Return Str(True, "", svc.@state)
                    Case "GetServiceStateAndLicences" : Return Str(True, "", $"{svc.@state};{svc.@licences}")
                    Case Else
                        Return Str(True, "", <ServiceState name=<%= name %>><State><%= svc.@state %></State><Licences><%= svc.@licences %></Licences></ServiceState>.ToString(SaveOptions.DisableFormatting))
                End Select
            Case "UploadFile"
                Return ok AndAlso Store(Area(cust, False), LastPart(S("filename")), DirectCast(t.GetField("content").GetValue(req), Byte()))
            Case "UploadAnyFile"
                Dim b = DirectCast(req, UploadAnyFileRequestBody)
                Dim userArea = String.Equals(b.sLocation, "user", StringComparison.OrdinalIgnoreCase)
                Return ok AndAlso Store(Area(cust, userArea), SafeRel(b.sPathRelative, LastPart(b.filename)), b.content)
            Case "GetFilesList", "GetUserFilesList"
                Return Str(ok, why, If(ok, ListFiles(Area(cust, op = "GetUserFilesList")), Nothing))
            Case "GetFile", "GetUserFile"
                If Not ok Then Return Nothing
                Dim rel = SafeRel(S("DocumentName"))
                If rel = "" Then Return Nothing
                Dim f = Path.Combine(Area(cust, op = "GetUserFile"), rel)
                SyncLock StoreLock
                    Return If(File.Exists(f), File.ReadAllBytes(f), Nothing)
                End SyncLock
        End Select
        Throw New NotSupportedException(op)
    End Function

    Function State(ok As Boolean) As String
        Return If(ok, "ok", "error")
    End Function

    Function Str(ok As Boolean, why As String, value As String) As returnString
        Return New returnString With {.responseState = State(ok), .responseValue = why, .returnValue = If(ok, value, Nothing)}
    End Function

    Function ToReturnUser(u As XElement) As returnUser
        Return New returnUser With {.objectId = u.<objectId>.Value, .userprincipalname = u.<userprincipalname>.Value,
            .displayName = u.<displayName>.Value, .mail = u.<mail>.Value, .givenName = u.<givenName>.Value, .sn = u.<sn>.Value}
    End Function

    ''' <summary>The user as XML: the base fields, the named extra properties found in the data, photo elements when asked.</summary>
    Function UserXml(u As XElement, extraCsv As String, thumbnail As Boolean, jpeg As Boolean) As String
        Dim x = <user/>
        x.Add(BaseFields.Select(Function(n) u.Element(n)).Where(Function(e) e IsNot Nothing).Select(Function(e) New XElement(e)))
        For Each n In If(extraCsv, "").Split({","c, ";"c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) s.Trim())
            Dim e = u.Elements().FirstOrDefault(Function(el) String.Equals(el.Name.LocalName, n, StringComparison.OrdinalIgnoreCase))
            If e IsNot Nothing AndAlso x.Element(e.Name) Is Nothing Then x.Add(New XElement(e))
        Next
        If thumbnail Then x.Add(New XElement("thumbnailPhoto", u.<thumbnailPhoto>.Value))
        If jpeg Then x.Add(New XElement("jpegPhoto", u.<jpegPhoto>.Value))
        Return x.ToString(SaveOptions.DisableFormatting)
    End Function

    ' ---- Stored files: <store>/<customer id>/files (UploadFile, UploadAnyFile, GetFilesList, GetFile)
    ' and <store>/<customer id>/user (UploadAnyFile with sLocation "user", GetUserFilesList, GetUserFile).
    Function Area(cust As XElement, userArea As Boolean) As String
        Return Path.Combine(StoreRoot, cust.@id, If(userArea, "user", "files"))
    End Function

    ''' <summary>The last part of a name that may be a whole Windows or Unix path.</summary>
    Function LastPart(name As String) As String
        Return If(name, "").Split({"/"c, "\"c}).Last()
    End Function

    ''' <summary>A relative path made of the given parts, with no empty, "." or ".." steps, so it stays inside its folder.</summary>
    Function SafeRel(ParamArray parts As String()) As String
        Return String.Join(Path.DirectorySeparatorChar, parts.Where(Function(s) s IsNot Nothing) _
            .SelectMany(Function(s) s.Split({"/"c, "\"c}, StringSplitOptions.RemoveEmptyEntries)) _
            .Where(Function(s) s <> "." AndAlso s <> ".." AndAlso Not s.Contains(":"c)))
    End Function

    Function Store(folder As String, rel As String, content As Byte()) As Boolean
        If rel = "" OrElse rel.EndsWith(Path.DirectorySeparatorChar) Then Return False
        Dim f = Path.Combine(folder, rel)
        SyncLock StoreLock
            Directory.CreateDirectory(Path.GetDirectoryName(f))
            File.WriteAllBytes(f, If(content, Array.Empty(Of Byte)()))
        End SyncLock
        Return True
    End Function

    ''' <summary>The stored files' relative paths (Windows separator "\"), sorted, joined by ";".</summary>
    Function ListFiles(folder As String) As String
        SyncLock StoreLock
            If Not Directory.Exists(folder) Then Return ""
            Return String.Join(";", Directory.EnumerateFiles(folder, "*", SearchOption.AllDirectories) _
                .Select(Function(f) Path.GetRelativePath(folder, f).Replace(Path.DirectorySeparatorChar, "\"c)) _
                .OrderBy(Function(f) f, StringComparer.Ordinal))
        End SyncLock
    End Function
End Module
