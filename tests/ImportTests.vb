Imports System.IO
Imports System.Threading
Imports IntraSell_DLL

''' <summary>
''' Each test writes the sheet file, lets the server answer from it, and drives AZImportieren opened
''' from the capture form.
''' </summary>
Public Class ImportTests

    ''' <summary>
    ''' The file is rewritten before each import, and the server reads it, so a second write changes
    ''' what the next fetch returns.
    ''' </summary>
    Private Shared ReadOnly Datei As String = Path.Combine(Path.GetTempPath(), "torrara-timesheets.json")

    ''' <summary>The stand-in time-sheet server, started once on the port of the settings, answering from Datei.</summary>
    Private Shared ReadOnly Server As New Lazy(Of Thread)(
        Function()
            ' The port comes from the same VIP_base_url setting that the import reads, so the
            ' import's requests reach this server.
            Dim port = New Uri(New ClassSettings().Read("VIP_base_url")).Port
            ' A background thread does not keep the test process alive after the tests end.
            Dim thread As New Thread(Sub() TimesheetServer.Program.Main({port.ToString(), Datei})) With {.IsBackground = True}
            thread.Start()
            ' Gives the server half a second to start listening before the first fetch. Lazy
            ' starts it at most once for all the tests.
            Thread.Sleep(500)
            Return thread
        End Function)

    Private Shared Function Blatt(name As String, restaurant As String, monat As Integer, start As String, overnight As String) As String
        ' Name and restaurant are pasted in raw, so callers pass JSON-escaped text, and the
        ' restaurant with its quotes. Each sheet has one entry on day 6, and "2025-0" & monat only
        ' forms a valid date for months 1 to 9.
        Return "{""class"": ""worktime"", ""year"": 2025, ""month"": " & monat & ", ""person"": {""name"": """ & name & """, ""restaurantId"": " & restaurant & "},
                ""entries"": [{""date"": ""2025-0" & monat & "-06"", ""start"": """ & start & """, ""end"": ""16:00"", ""pause"": 30,
                ""customer"": ""Kunde"", ""place"": ""Ort"", ""overnight"": " & overnight & ", ""note"": ""Tätigkeit"", ""comment"": ""Text""}]}"
    End Function

    ''' <summary>Writes the server's sheets: Muster and Neumann of restaurant-1 in January, Muster in February, Nord\Team in March, Andere of restaurant-2.</summary>
    Private Shared Sub Blaetter(Optional start As String = "08:00")
        ' In JSON, "Nord\\Team" decodes to Nord\Team and Torra\"Ra to Torra"Ra. Neumann's
        ' overnight is the string "false", not a boolean.
        File.WriteAllText(Datei, "[" & String.Join(",", Blatt("Muster", """restaurant-1""", 1, start, "true"), Blatt("Neumann", """restaurant-1""", 1, start, """false"""),
                                                   Blatt("Muster", """restaurant-1""", 2, start, "true"), Blatt("Andere", """restaurant-2""", 1, start, "true"),
                                                   Blatt("Nord\\Team", """restaurant-1""", 3, start, "true"), Blatt("Zitat", """Torra\""Ra""", 1, start, "true")) & "]")
        ' Starts the server only after the file exists; the value itself is not used.
        Dim gestartet = Server.Value
    End Sub

    ''' <summary>AZImportieren as AZErfassung opens it, with January 2025 chosen.</summary>
    Private Shared Function Importieren() As AZImportieren
        Blaetter()
        ' Button1 on the capture form opens AZImportieren, which Offen then finds as the last open
        ' form.
        Klick(Element(Of Button)(ErfassungMitZweiMitarbeitern(), "Button1"))
        Dim form = Offen(Of AZImportieren)()
        Element(Of TextBox)(form, "TextBoxJahr").Text = "2025"
        Element(Of TextBox)(form, "TextBoxMonat").Text = "1"
        Return form
    End Function

    Private Shared Function Namen(form As AZImportieren) As String()
        Return Element(Of DataGridView)(form, "DataGridViewWebOrderZeiten").Rows.Cast(Of DataGridViewRow).Select(Function(r) CType(r.DataBoundItem, WorktimeSheet).person.name).ToArray()
    End Function

    <Fact>
    Public Sub DatenHolenListetDieBlaetterDesMonatsUndDesRestaurants()
        Blaetter()
        Klick(CType(ErfassungMitZweiMitarbeitern().MainMenuStrip.Items(0), ToolStripMenuItem).DropDownItems("ImportierenToolStripMenuItem"))
        Dim form = Offen(Of AZImportieren)()
        ' The form opens on the current year and month and shows the restaurant from the settings.
        Assert.Equal(Now.Year.ToString() & "|" & Now.Month, Element(Of TextBox)(form, "TextBoxJahr").Text & "|" & Element(Of TextBox)(form, "TextBoxMonat").Text)
        Assert.Equal("restaurant-1", Element(Of Label)(form, "LabelMandant").Text)
        Element(Of TextBox)(form, "TextBoxJahr").Text = "2025"
        Element(Of TextBox)(form, "TextBoxMonat").Text = "1"

        Klick(Element(Of Button)(form, "ButtonDatenholen"))

        ' Only January sheets of restaurant-1 are listed. Muster's February, Nord\Team's March,
        ' Andere of restaurant-2 and the Zitat sheet are left out.
        Assert.Equal({"Muster", "Neumann"}, Namen(form))
    End Sub

    <Fact>
    Public Sub DatenImportierenSchreibtEintraegeLegtMitarbeiterAnUndAktualisiertBeimZweitenMal()
        Dim form = Importieren()
        Klick(Element(Of Button)(form, "ButtonDatenholen"))

        Klick(Element(Of Button)(form, "ButtonDatenImportieren"))

        ' Muster matches the existing employee 1 and Neumann is added, so 2 + 1 gives 3 employees.
        Assert.Equal("3", Wert("SELECT COUNT(*) FROM ofmitarbeiter"))
        ' A true overnight flag puts ÜN into Notiz between place and activity.
        Assert.Equal("Muster|08:00:00|16:00:00|30|AZ|Kunde|Ort|ÜN|Tätigkeit|Text", Wert("SELECT CONCAT(m.Name, '|', Start, '|', Ende, '|', Pause, '|', Art, '|', Notiz) FROM `ofmitarbeiter-arbeitszeit` a JOIN ofmitarbeiter m ON m.idnr = a.MitarbeiterIdnr WHERE m.idnr = 1"))
        ' Neumann's overnight string leaves that field empty.
        Assert.Equal("Kunde|Ort||Tätigkeit|Text", Wert("SELECT Notiz FROM `ofmitarbeiter-arbeitszeit` a JOIN ofmitarbeiter m ON m.idnr = a.MitarbeiterIdnr WHERE m.Name = 'Neumann'"))

        Blaetter("07:00")
        Klick(Element(Of Button)(form, "ButtonDatenholen"))
        Klick(Element(Of Button)(form, "ButtonDatenImportieren"))

        Assert.Equal("3", Wert("SELECT COUNT(*) FROM ofmitarbeiter"))
        ' Importing again with 07:00 updates the two existing entries rather than adding to them:
        ' still 2 rows, now starting 07:00.
        Assert.Equal("2|07:00:00", Wert("SELECT CONCAT(COUNT(*), '|', MIN(Start)) FROM `ofmitarbeiter-arbeitszeit`"))
    End Sub

    <Fact>
    Public Sub NameMitRueckstrichWirdEinmalAngelegt()
        Dim form = Importieren()
        Element(Of TextBox)(form, "TextBoxMonat").Text = "3"
        Klick(Element(Of Button)(form, "ButtonDatenholen"))

        Klick(Element(Of Button)(form, "ButtonDatenImportieren"))

        ' Three employees means Nord\Team was created once, with the backslash kept in the stored
        ' name.
        Assert.Equal("3|Nord\Team", Wert("SELECT CONCAT((SELECT COUNT(*) FROM ofmitarbeiter), '|', m.Name) FROM `ofmitarbeiter-arbeitszeit` a JOIN ofmitarbeiter m ON m.idnr = a.MitarbeiterIdnr"))
    End Sub

    <Fact>
    Public Sub MonatOhneZahlMeldetFehlerUndHoltNichts()
        Dim form = Importieren()
        Element(Of TextBox)(form, "TextBoxMonat").Text = "Januar"

        Dim fehler = Klick(Element(Of Button)(form, "ButtonDatenholen"))

        ' "Januar" fails to convert; the exception text goes to standard error and no sheets are
        ' listed.
        Assert.Contains("InvalidCastException", fehler)
        Assert.Empty(Namen(form))
    End Sub

    <Fact>
    Public Sub RestaurantMitAnfuehrungszeichenFindetSeineBlaetter()
        Dim einstellungen = AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        Dim vorher = File.ReadAllText(einstellungen)
        Dim form = Importieren()
        Try
            ' Torra&quot;Ra is the XML form of Torra"Ra, read from the settings when Datenholen
            ' runs. The file is restored in Finally so later tests see restaurant-1 again.
            File.WriteAllText(einstellungen, vorher.Replace("""restaurant-1""", """Torra&quot;Ra"""))
            Klick(Element(Of Button)(form, "ButtonDatenholen"))
        Finally
            File.WriteAllText(einstellungen, vorher)
        End Try

        Assert.Equal({"Zitat"}, Namen(form))
    End Sub

End Class
