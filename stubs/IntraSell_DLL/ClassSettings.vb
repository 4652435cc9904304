' Stand-in for IntraSell_DLL.ClassSettings of the host program: reads the program's settings file.
''' <summary>
''' Reads a key of the appSettings section of the program's settings file (TorraRa.exe.config
''' beside the program). The file is read at each call.
''' </summary>
Public Class ClassSettings

    Public Function Read(key As String) As String
        Dim settings = XDocument.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
        Dim entry = settings.Root.Element("appSettings").Elements("add").FirstOrDefault(Function(a) a.@key = key)
        If entry Is Nothing Then Return Nothing
        Return entry.@value
    End Function

End Class
