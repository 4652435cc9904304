' Stand-in for IntraSell_DLL.FunctionsDB of the host program: the program's open database connection.
Imports MySql.Data.MySqlClient

Public Module FunctionsDB

    Public Property CurrentDB As MySqlConnection

    Public Sub ConnOpen(connectionString As String)
        CurrentDB = New MySqlConnection(connectionString)
        CurrentDB.Open()
    End Sub

    ''' <summary>Runs a command that has no connection of its own on CurrentDB.</summary>
    Public Function RunSQL(cmd As MySqlCommand) As Integer
        cmd.Connection = CurrentDB
        Return cmd.ExecuteNonQuery()
    End Function

End Module
