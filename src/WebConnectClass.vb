Imports System.Net
Imports Newtonsoft.Json.Linq
Imports Newtonsoft.Json
Imports System.Runtime.CompilerServices
Imports System.IO
Class WebConnectClass

    ''' <summary>
    ''' One set of fields shared by every ExecuteURL call, so concurrent calls overwrite each
    ''' other's request, response and Source.
    ''' </summary>
    Private Shared request As HttpWebRequest
    Private Shared response As WebResponse
    Private Shared Source As String = ""

    Public Shared Function SourceContains(ByVal command As String, ByVal input As Object) As String
        Try
            Using wc As New WebClient()
                wc.BaseAddress = "https://" & GlobalVariables.ServerName & "/api/v1/"


                Dim url = command


                wc.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
                wc.Headers.Add("Custom", GlobalVariables.Token)
                wc.Headers(HttpRequestHeader.ContentType) = "application/json"
                Dim Accesstoken = JsonConvert.SerializeObject(input)
                ' Returns the raw response body. Callers parse it themselves.
                Return wc.UploadString(url, Accesstoken)

            End Using
        Catch ex As Exception
            ' On any failure, a status/data JSON string is built with the exception text in data.
            ' Newtonsoft matches property names case-insensitively, so it still maps onto
            ' MessageStatus.
            Return "{" & """status""" & ":" & """FAILED""" & "," & """data""" & ":" & """" & ex.ToString & """" & "}"
        End Try
    End Function

    ''' <summary>
    ''' Performs a GET and stores the whole body in Source. On failure Source receives the exception
    ''' message instead, so the two outcomes share one field.
    ''' </summary>
    Public Shared Sub ExecuteURL(url As String)
        Try
            request = DirectCast(WebRequest.Create(url), HttpWebRequest)
            response = request.GetResponse()
            Dim s As Stream = response.GetResponseStream()
            Source = New StreamReader(s).ReadToEnd()
            request.Abort()
        Catch ex As Exception
            Source = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Each JsonProperty name fixes the JSON key exactly, so renaming a property does not change
    ''' what is sent.
    ''' </summary>
    Public Class CreateUserObj
        <Newtonsoft.Json.JsonProperty("EmailId")> _
        Public Property EmailId() As String

        <Newtonsoft.Json.JsonProperty("Password")> _
        Public Property Password() As String
        <Newtonsoft.Json.JsonProperty("FullName")> _
        Public Property FullName() As String
        <Newtonsoft.Json.JsonProperty("UserStatus")> _
        Public Property UserStatus() As String
        <Newtonsoft.Json.JsonProperty("UserType")> _
        Public Property UserType() As String

        <Newtonsoft.Json.JsonProperty("Trialcode")> _
        Public Property Trialcode() As String
    End Class

    ''' <summary>
    ''' Matches the status/data envelope, including the failure string that SourceContains builds.
    ''' </summary>
    Public Class MessageStatus

        <Newtonsoft.Json.JsonProperty("Data")> _
        Public Property Data() As String
        <Newtonsoft.Json.JsonProperty("Status")> _
        Public Property Status() As String
    End Class

    ''' <summary>
    ''' The hardware fields can be filled from the GlobalVariables values that UpdateRegistry sets.
    ''' </summary>
    Public Class UserObj
        <Newtonsoft.Json.JsonProperty("Email")> _
        Public Property Email() As String
        <Newtonsoft.Json.JsonProperty("Passcode")> _
        Public Property Passcode() As String
        <Newtonsoft.Json.JsonProperty("HddID")> _
        Public Property HddID() As String
        <Newtonsoft.Json.JsonProperty("MacID")> _
        Public Property MacID() As String
        <Newtonsoft.Json.JsonProperty("ProcID")> _
        Public Property ProcID() As String
        <Newtonsoft.Json.JsonProperty("ProductCode")> _
        Public Property ProductCode() As String
    End Class
    ''' <summary>
    ''' Same shape as UserObj except that KeyCode replaces Passcode.
    ''' </summary>
    Public Class ActiveObj
        <Newtonsoft.Json.JsonProperty("Email")> _
        Public Property Email() As String
        <Newtonsoft.Json.JsonProperty("KeyCode")> _
        Public Property KeyCode() As String
        <Newtonsoft.Json.JsonProperty("HddID")> _
        Public Property HddID() As String
        <Newtonsoft.Json.JsonProperty("MacID")> _
        Public Property MacID() As String
        <Newtonsoft.Json.JsonProperty("ProcID")> _
        Public Property ProcID() As String
        <Newtonsoft.Json.JsonProperty("ProductCode")> _
        Public Property ProductCode() As String
    End Class

End Class
