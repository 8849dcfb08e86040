Imports System.Net
Imports Newtonsoft.Json

''' <summary>Calls the licence and account web API.</summary>
Public Class WebConnectClass
    ''' <summary>
    ''' Reply shape for the licence check; Data holds the status text frmMain inspects.
    ''' </summary>
    Public Class MessageStatus
        Public Property Data As String
    End Class

    ''' <summary>
    ''' Request body for get/license: email, the three hardware ids and the product code.
    ''' </summary>
    Public Class UserObj
        Public Property Email As String
        Public Property HddID As String
        Public Property MacID As String
        Public Property ProcID As String
        Public Property ProductCode As String
    End Class

    ''' <summary>
    ''' UserObj's fields plus a KeyCode.
    ''' </summary>
    Public Class ActiveObj
        Public Property Email As String
        Public Property ProductCode As String
        Public Property KeyCode As String
        Public Property HddID As String
        Public Property MacID As String
        Public Property ProcID As String
    End Class

    ''' <summary>
    ''' Property names become the JSON keys the server receives.
    ''' </summary>
    Public Class CreateUserObj
        Public Property EmailId As String
        Public Property Password As String
        Public Property FullName As String
        Public Property UserStatus As String
        Public Property UserType As String
        Public Property Trialcode As String
    End Class

    ''' <summary>
    ''' Posts obj as JSON to the API's endpoint and returns the reply's text, or the exception's
    ''' text when the call fails.
    ''' </summary>
    Public Shared Function SourceContains(endpoint As String, obj As Object) As String
        Try
            Using client As New WebClient()
                client.Headers(HttpRequestHeader.ContentType) = "application/json"
                client.Encoding = System.Text.Encoding.UTF8
                ' The address is WebApiUrl plus endpoint, for example 'get/license'.
                Return client.UploadString(My.Settings.WebApiUrl & endpoint, JsonConvert.SerializeObject(obj))
            End Using
        Catch ex As Exception
            ' Failures return as text, not exceptions, so callers tell them apart only by content;
            ' frmMain tests for 'OK'.
            Return ex.ToString()
        End Try
    End Function
End Class
