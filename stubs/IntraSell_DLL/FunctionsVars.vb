' Stand-in for IntraSell_DLL.FunctionsVars of the host program: named values kept in the database.
Imports MySql.Data.MySqlClient

Public Module FunctionsVars

    ''' <summary>The named values live in the table vars (name, value), made here where it is missing.</summary>
    Private Function VarCommand(sql As String, name As String) As MySqlCommand
        RunSQL(New MySqlCommand("CREATE TABLE IF NOT EXISTS vars (name VARCHAR(100) PRIMARY KEY, value TEXT)"))
        Dim cmd As New MySqlCommand(sql, CurrentDB)
        cmd.Parameters.AddWithValue("name", name)
        Return cmd
    End Function

    Public Function ExistsVarValue(name As String) As Boolean
        Return VarCommand("SELECT COUNT(*) FROM vars WHERE name = @name", name).ExecuteScalar() > 0
    End Function

    Public Function VarValue(name As String) As String
        Return AlsText(VarCommand("SELECT value FROM vars WHERE name = @name", name).ExecuteScalar())
    End Function

    Public Sub SetVarValue(name As String, value As String)
        Dim cmd = VarCommand("INSERT INTO vars (name, value) VALUES (@name, @value) ON DUPLICATE KEY UPDATE value = @value", name)
        cmd.Parameters.AddWithValue("value", value)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>The first column of the query's first row as text; Nothing where there is none.</summary>
    Public Function FirstRow(sql As String) As String
        Return AlsText(New MySqlCommand(sql, CurrentDB).ExecuteScalar())
    End Function

    ''' <summary>A query's scalar as text; Nothing where there is no row or the value is null.</summary>
    Private Function AlsText(value As Object) As String
        If value Is Nothing OrElse IsDBNull(value) Then Return Nothing
        Return value.ToString()
    End Function

End Module
