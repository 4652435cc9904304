' Holds one work-time entry as strings copied from the same-named keys of a JSON token. The
' properties with a trailing underscore take the date, start and end keys.
Imports Newtonsoft.Json.Linq

Public Class WorktimeEntry

    Property date_ As String
    Property start_ As String
    Property end_ As String
    Property pause As String
    Property comment As String
    Property customer As String '+ Kunde 
    Property place As String '+ Einsatzort
    Property note As String 'Tätigkeit
    Property overnight As String


    Sub New(token As JToken)
        date_ = token("date")
        start_ = token("start")
        end_ = token("end")
        pause = token("pause")
        comment = token("comment")
        customer = token("customer")
        place = token("place")
        note = token("note")
        overnight = token("overnight")

    End Sub


End Class
