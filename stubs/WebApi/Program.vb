' Stand-in for the program's licence and account web API, on http://localhost:PORT/ (default 5095).
' The licence calls (get/license, activate/user) always refuse. The sign-in calls are a plain
' stand-in: create/user remembers the e-mail that asked for a code, and signup/user accepts only
' such an e-mail. GET / answers, for the program's connection check.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

''' <summary>
''' Serves requests one at a time; any non-GET body is parsed as JSON before the endpoint is chosen,
''' so an unparsable body gets a Refused "Bad request" reply, and remembered e-mails last only while
''' the process runs.
''' </summary>
Module Program
    Private ReadOnly codesSent As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)

    Sub Main(args As String())
        Dim port As String = If(args.Length > 0, args(0), "5095")
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://localhost:" & port & "/")
        listener.Start()
        Console.WriteLine("Web API stand-in listening on http://localhost:" & port & "/")
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim reply As String
            Try
                reply = Answer(context.Request)
            Catch ex As Exception
                reply = Refusal("Bad request: " & ex.Message)
            End Try
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(reply)
            context.Response.ContentType = "application/json"
            context.Response.ContentLength64 = bytes.Length
            context.Response.OutputStream.Write(bytes, 0, bytes.Length)
            context.Response.Close()
        Loop
    End Sub

    Private Function Answer(request As HttpListenerRequest) As String
        Dim endpoint As String = request.Url.AbsolutePath.Trim("/"c)
        If request.HttpMethod = "GET" Then Return "{""Data"":""Web API stand-in""}"
        Dim body As JObject
        Using reader As New StreamReader(request.InputStream, Encoding.UTF8)
            body = JObject.Parse(reader.ReadToEnd())
        End Using
        Select Case endpoint
            Case "get/license", "activate/user"
                Return Refusal("Licence refused: this stand-in licence server registers no copy.")
            Case "create/user"
                codesSent.Add(CStr(body("Email")))
                Return Accepted("A code was sent to " & CStr(body("Email")))
            Case "signup/user"
                If codesSent.Contains(CStr(body("EmailId"))) Then Return Accepted("Account created for " & CStr(body("EmailId")))
                Return Refusal("No code was sent to this email. Please send the code first.")
            Case Else
                Return Refusal("Unknown endpoint " & endpoint)
        End Select
    End Function

    Private Function Accepted(data As String) As String
        Return JsonConvert.SerializeObject(New With {.Status = "OK", .Data = data})
    End Function

    Private Function Refusal(data As String) As String
        Return JsonConvert.SerializeObject(New With {.Status = "Refused", .Data = data})
    End Function
End Module
