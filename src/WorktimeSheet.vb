' Builds one person's monthly sheet from a JSON token, with one WorktimeEntry for each element of
' its entries array.
Imports Newtonsoft.Json.Linq

Public Class WorktimeSheet

    Property month As Integer
    Property year As Integer

    Property person As Person

    Property entries As ArrayList = New ArrayList()

    ''' <summary>
    ''' This is the number of entries, not the number of distinct dates.
    ''' </summary>
    ReadOnly Property AnzahlTage As Integer
        Get
            Return entries.Count
        End Get
    End Property

    Sub New(token As JToken)

        person = New Person(token("person"))

        month = token("month")
        year = token("year")

        For Each entry As JToken In token("entries")
            entries.Add(New WorktimeEntry(entry))

        Next

    End Sub

End Class
