' Stand-in for VIPSync.VIPCLient: hands out the web client that talks to the time-sheet service.
Imports System.Net
Imports System.Text

Public Class VIPCLient

    ''' <summary>A web client that posts JSON in UTF-8.</summary>
    Public Shared Function GetVIPClient() As WebClient
        Dim client As New WebClient With {.Encoding = Encoding.UTF8}
        client.Headers(HttpRequestHeader.ContentType) = "application/json"
        Return client
    End Function

End Class
