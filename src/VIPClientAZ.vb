' Builds a worktime query for one year, month and restaurant and posts it to the find endpoint. It
' returns the query, the raw reply and the parsed reply as a Response.
Imports System.Xml.Linq
Imports VIPSync
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Public Module VIPClientAZ

    Public BASE_URL = "https://timesheets.example"

    Public Function GetWorktimes(year As Integer, month As Integer, restaurantId As String) As Response

        Dim url = BASE_URL & "/vip/_find"
        Dim client = VIPCLient.GetVIPClient()


        ' The XElement only carries the multi-line template, and Value gives back its text with
        ' the placeholders.
        Dim queryElement = New XElement("a", "
        {
           ""selector"": {
             ""class"": {
               ""$eq"": ""worktime""
             },
             ""year"": {
               ""$eq"": $year
             },
            ""month"": {
               ""$eq"": $month
             },
             ""person.restaurantId"": {
               ""$eq"": ""$restaurantId""
             } 
       }
     }")

        Dim query = queryElement.Value

        ' Year and month go in unquoted, as JSON numbers.
        query = query.Replace("$year", year)
        query = query.Replace("$month", month)
        Dim safeRestaurantId As String = Nothing
        If restaurantId IsNot Nothing Then
            ' Here JsonConvert.ToString quotes and escapes the value, and the outer quotes are
            ' then cut off, so a"b becomes a\"b inside the template's quotes.
            Dim quoted As String = JsonConvert.ToString(restaurantId)
            safeRestaurantId = quoted.Substring(1, quoted.Length - 2)
        End If
        ' A Nothing replacement deletes the placeholder, which leaves an empty string.
        query = query.Replace("$restaurantId", safeRestaurantId)

        Dim result$ = client.UploadString(url, query)

        Dim obj = JObject.Parse(result)
        Return New Response(query, result, obj)


    End Function


End Module
