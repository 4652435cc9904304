' Holds a person's contact fields read from a JSON token, and the constructor never sets the
' password.
Imports Newtonsoft.Json.Linq

Public Class Person
    Property name As String
    Property mobile As String
    Property email As String
    Property password As String
    Property birthday As String

    Sub New(token As JToken)
        name = token("name")
        mobile = token("mobile")
        email = token("email")
        birthday = token("birthday")
    End Sub

    ''' <summary>
    ''' Name and email are joined by one space.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return name & " " & email
    End Function
End Class
