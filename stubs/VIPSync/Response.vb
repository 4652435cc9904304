' Stand-in for VIPSync.Response: a reply of the time-sheet service.
Imports Newtonsoft.Json.Linq

Public Class Response

    ''' <summary>The reply as a JSON object.</summary>
    Public ReadOnly Property ResponseObject As JObject

    ''' <summary>The query and the reply's text come along as the service's callers hand them; only the object is kept.</summary>
    Public Sub New(query As String, result As String, obj As JObject)
        ResponseObject = obj
    End Sub

End Class
