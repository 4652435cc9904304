' Stand-in for IntraSell_DLL.ModuleMessages of the host program: reports errors.
Imports System.Windows.Forms

Public Module ModuleMessages

    ''' <summary>
    ''' Writes the error to standard error; where silent is False it is shown in a message box too.
    ''' </summary>
    Public Sub HandleAppError(ex As Exception, extra As String, silent As Boolean)
        Console.Error.WriteLine("Fehler: " & ex.ToString() & If(extra Is Nothing, "", " " & extra))
        If Not silent Then MessageBox.Show(ex.Message, "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

End Module
