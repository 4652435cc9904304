' Stand-in for the remote time-sheet server that AZImportieren fetches from.
' Usage: TimesheetServer.exe PORT FILE. It listens on 127.0.0.1:PORT and answers POST /vip/_find with
' {"docs": [...]}: the documents of the JSON array in FILE (read at each request) that meet every
' condition of the query's selector; a condition is a field name or dotted path with {"$eq": value}.
Imports System.IO
Imports System.Net
Imports System.Text
Imports Newtonsoft.Json.Linq

Public Module Program

    Public Sub Main(args As String())
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Time-sheet server on 127.0.0.1:" & args(0) & ", documents from " & args(1))
        Do
            Dim context = listener.GetContext()
            Try
                If context.Request.HttpMethod <> "POST" OrElse context.Request.Url.AbsolutePath <> "/vip/_find" Then
                    context.Response.StatusCode = 404
                Else
                    Dim query As JObject
                    Using reader As New StreamReader(context.Request.InputStream, Encoding.UTF8)
                        query = JObject.Parse(reader.ReadToEnd())
                    End Using
                    Dim docs = JArray.Parse(File.ReadAllText(args(1))).Where(Function(d) Matches(d, query("selector")))
                    Dim reply = Encoding.UTF8.GetBytes(New JObject(New JProperty("docs", New JArray(docs))).ToString())
                    context.Response.ContentType = "application/json"
                    context.Response.OutputStream.Write(reply, 0, reply.Length)
                End If
            Catch ex As Exception
                Console.Error.WriteLine(ex.Message)
                context.Response.StatusCode = 400
            End Try
            context.Response.Close()
        Loop
    End Sub

    ''' <summary>True where the document meets every condition of the selector.</summary>
    Private Function Matches(doc As JToken, selector As JToken) As Boolean
        For Each condition As JProperty In selector
            Dim value = doc.SelectToken(condition.Name)
            For Each test As JProperty In condition.Value
                If test.Name <> "$eq" OrElse Not JToken.DeepEquals(value, test.Value) Then Return False
            Next
        Next
        Return True
    End Function

End Module
