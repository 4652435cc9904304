' Stand-in for IntraSell_DLL.ClassDBUpgrade of the host program: brings the database up to the program's SQL files.
Imports System.IO
Imports MySql.Data.MySqlClient

Public Class ClassDBUpgrade

    ''' <summary>
    ''' Runs each .sql file of the folder SQL below appPath, in name order, on CurrentDB. The files
    ''' are written so that a second run changes nothing.
    ''' </summary>
    Public Shared Sub ProcessAllSQLFilesStatic()
        For Each file In Directory.GetFiles(Path.Combine(appPath, "SQL"), "*.sql").OrderBy(Function(f) f, StringComparer.Ordinal)
            RunSQL(New MySqlCommand(IO.File.ReadAllText(file)))
        Next
    End Sub

End Class
