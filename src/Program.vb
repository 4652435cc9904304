Imports IntraSell_DLL

''' <summary>
''' The start: prepares what the host program prepared before it showed a form, then runs the main
''' window AZErfassung, or the form whose name is the first argument (AZWochenplan).
''' </summary>
Public Module Program

    <STAThread>
    Public Sub Main(args As String())
        Application.EnableVisualStyles()
        Application.Run(Starten(args))
    End Sub

    ''' <summary>
    ''' Opens the database of the settings, creates its missing tables and points the import at the
    ''' time-sheet server of the settings; returns the form to run.
    ''' </summary>
    Public Function Starten(args As String()) As Form
        Dim settings As New ClassSettings
        FunctionsDB.ConnOpen(settings.Read("intrasell_daten_2_ConnectionString"))
        appPath = AppDomain.CurrentDomain.BaseDirectory
        ClassDBUpgrade.ProcessAllSQLFilesStatic()
        VIPClientAZ.BASE_URL = settings.Read("VIP_base_url")

        If args.Length > 0 Then Return Activator.CreateInstance(Type.GetType("TorraRa." & args(0), True))
        Return New AZErfassung
    End Function

End Module
