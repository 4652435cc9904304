Imports IntraSell_DLL

''' <summary>
''' Each test works on a freshly emptied database with the two employees inserted and reads results
''' both from the grid and directly from MySQL.
''' </summary>
Public Class ErfassungTests

    Private Shared Function Grid(form As AZErfassung) As DataGridView
        Return Element(Of DataGridView)(form, "dgvArbeitszeit")
    End Function

    Private Shared Function Tage(idnr As Integer, jahr As Integer, monat As Integer) As Integer
        ' Counts the employee's rows in the table itself rather than in the grid. Wert returns a
        ' string, and it is converted to the Integer result implicitly.
        Return Wert("SELECT COUNT(*) FROM `ofmitarbeiter-arbeitszeit` WHERE MitarbeiterIdnr = " & idnr & " AND YEAR(Datum) = " & jahr & " AND MONTH(Datum) = " & monat)
    End Function

    <Fact>
    Public Sub SchliessenSchliesstDasFenster()
        Dim form = ErfassungMitZweiMitarbeitern()

        Klick(Element(Of Button)(form, "ButtonSchliessen"))

        Assert.False(form.Visible)
    End Sub

    <Fact>
    Public Sub WahlLegtJedenTagDesMonatsEinmalAnUndZeigtIhn()
        Dim form = ErfassungMitZweiMitarbeitern()

        Waehlen(form, 1, "2025", "2")
        ' 2025 is not a leap year, so choosing February creates 28 rows, and the grid starts with
        ' 1 Feb.
        Assert.Equal(28, Tage(1, 2025, 2))
        Assert.Equal(28, Grid(form).Rows.Count)
        Assert.Equal(#2/1/2025#, Grid(form).Rows(0).Cells("DatumDataGridViewTextBoxColumn").Value)

        ' Switching to March and back must not add February's rows again: the count stays 28.
        Waehlen(form, 1, "2025", "3")
        Waehlen(form, 1, "2025", "2")
        Assert.Equal(28, Tage(1, 2025, 2))

        Waehlen(form, 1, "2024", "2")
        ' 2024 is a leap year, giving 29 rows. Employee 2 gets none, since rows are created only
        ' for the chosen employee.
        Assert.Equal(29, Tage(1, 2024, 2))
        Assert.Equal(29, Grid(form).Rows.Count)
        Assert.Equal(0, Tage(2, 2024, 2))
    End Sub

    <Fact>
    Public Sub JahrOhneZahlLegtNichtsAnUndZeigtNichts()
        Dim form = ErfassungMitZweiMitarbeitern()

        ' A year that is not a number creates no rows and leaves the grid empty. The count is
        ' compared as the string "0" because Wert returns text.
        Waehlen(form, 1, "zwanzig", "2")

        Assert.Equal("0", Wert("SELECT COUNT(*) FROM `ofmitarbeiter-arbeitszeit`"))
        Assert.Equal(0, Grid(form).Rows.Count)
    End Sub

    <Fact>
    Public Sub WahlWirdBeimNaechstenOeffnenWiederGewaehlt()
        Dim form = ErfassungMitZweiMitarbeitern()
        Waehlen(form, 1, "2025", "2")
        Klick(Element(Of Button)(form, "ButtonSchliessen"))

        ' A new form instance must restore the last chosen employee, year and month, and load that
        ' month's 28 rows again.
        Dim wieder = Zeigen(New AZErfassung)

        Assert.Equal(1, Element(Of ComboBox)(wieder, "cbMitarbeiter").SelectedValue)
        Assert.Equal("2025", Element(Of ComboBox)(wieder, "cbJahr").Text)
        Assert.Equal("2", Element(Of ComboBox)(wieder, "cbMonat").Text)
        Assert.Equal(28, Grid(wieder).Rows.Count)
    End Sub

    <Fact>
    Public Sub SamstagUndSonntagSindGrau()
        Dim form = ErfassungMitZweiMitarbeitern()
        Waehlen(form, 1, "2025", "2")
        Dim farben As New List(Of Color)
        ' The handler is added after the month is loaded. Reading FormattedValue then raises
        ' CellFormatting once for each cell read, recording its back colour.
        AddHandler Grid(form).CellFormatting, Sub(s, e) farben.Add(e.CellStyle.BackColor)

        For Each zeile In {0, 1, 2}
            Dim unused = Grid(form).Rows(zeile).Cells(0).FormattedValue
        Next

        ' 1 Feb 2025 is a Saturday (light grey) and 2 Feb a Sunday (grey). Row 2, Monday 3 Feb,
        ' has neither colour.
        Assert.Equal({Color.LightGray, Color.Gray}, farben.Take(2))
        Assert.NotEqual(Color.Gray, farben(2))
        Assert.NotEqual(Color.LightGray, farben(2))
    End Sub

    <Fact>
    Public Sub SpeichernSchreibtZeitenUndZeigtIstStunden()
        Dim form = ErfassungMitZweiMitarbeitern()
        Waehlen(form, 1, "2025", "2")

        ' Row 2 is 3 Feb 2025, the date the query below reads back.
        Eintragen(Grid(form), 2, "StartDataGridViewTextBoxColumn", "08:00")
        Eintragen(Grid(form), 2, "EndeDataGridViewTextBoxColumn", "12:30")
        Eintragen(Grid(form), 2, "PauseDataGridViewTextBoxColumn", "15")
        Klick(Element(Of Button)(form, "btnSpeichern"))

        Assert.Equal("08:00:00|12:30:00|15", Wert("SELECT CONCAT(Start, '|', Ende, '|', Pause) FROM `ofmitarbeiter-arbeitszeit` WHERE Datum = '2025-02-03'"))
        Assert.Equal(New TimeSpan(8, 0, 0), Grid(form).Rows(2).Cells("StartDataGridViewTextBoxColumn").Value)
        ' 08:00 to 12:30 is 4.5 hours; minus the 15-minute pause this gives 4.25.
        Assert.Equal(4.25D, Grid(form).Rows(2).Cells("IstStunden").Value)
    End Sub

    <Fact>
    Public Sub AbgelehntesSpeichernBehaeltDieEingaben()
        Dim form = ErfassungMitZweiMitarbeitern()
        Waehlen(form, 1, "2025", "2")
        ' "Inventur " repeated 120 times is 1080 characters, long enough for MySQL to reject the
        ' save with "Data too long", which Klick returns from standard error.
        Dim notiz = String.Concat(Enumerable.Repeat("Inventur ", 120))

        Eintragen(Grid(form), 2, "Notiz", notiz)
        Dim fehler = Klick(Element(Of Button)(form, "btnSpeichern"))

        Assert.Contains("Data too long", fehler)
        ' After the rejected save, the typed note stays in the grid rather than being reloaded
        ' from the database.
        Assert.Equal(notiz, Grid(form).Rows(2).Cells("Notiz").Value)
    End Sub

    <Fact>
    Public Sub NavigatorSpeichertBearbeiteteUndGeloeschteZeilen()
        Dim form = ErfassungMitZweiMitarbeitern()
        Waehlen(form, 1, "2025", "2")
        Dim navigator = Element(Of BindingNavigator)(form, "ParentBindingNavigator")

        Eintragen(Grid(form), 0, "Notiz", "Inventur")
        ' Row 27 is 28 Feb, the last day, so deleting it leaves 27 of 28 rows.
        Grid(form).CurrentCell = Grid(form).Rows(27).Cells(0)
        Klick(navigator.DeleteItem)
        ' The navigator's save must write both the edit of 1 Feb and the deletion.
        Klick(navigator.Items("bindingNavigatorSaveItem"))

        Assert.Equal("Inventur", Wert("SELECT Notiz FROM `ofmitarbeiter-arbeitszeit` WHERE Datum = '2025-02-01'"))
        Assert.Equal(27, Tage(1, 2025, 2))
    End Sub

    <Fact>
    Public Sub LautWochenplanAusfuellenSetztZeitenUndSollStundenOhneZuSpeichern()
        Dim form = ErfassungMitZweiMitarbeitern()
        ' Wochentag 1 is the Monday plan of Max: 08:00–12:00 and 13:00–17:00 with a 30-minute
        ' pause.
        Sql("INSERT INTO `ofmitarbeiter-wochenplan` (MitarbeiterIdnr, Wochentag, Start, Ende, Pause, Start2, Ende2) VALUES (1, 1, '08:00', '12:00', 30, '13:00', '17:00')")
        Waehlen(form, 1, "2025", "2")

        Klick(Element(Of Button)(form, "btnWochenplanAusfüllen"))

        ' Row 2 is Monday 3 Feb and row 3 is Tuesday 4 Feb, which has no plan row and so must stay
        ' DBNull.
        Dim montag = Grid(form).Rows(2).Cells, dienstag = Grid(form).Rows(3).Cells
        Assert.Equal(New TimeSpan(8, 0, 0), montag("StartDataGridViewTextBoxColumn").Value)
        Assert.Equal(New TimeSpan(17, 0, 0), montag("Ende2").Value)
        Assert.Equal(30, montag("PauseDataGridViewTextBoxColumn").Value)
        ' Two four-hour spans minus 30 minutes of pause give 7.5 target hours.
        Assert.Equal(7.5D, montag("SollStundenDataGridViewTextBoxColumn").Value)
        Assert.Equal("AZ", montag("Art").Value)
        Assert.Equal(DBNull.Value, dienstag("StartDataGridViewTextBoxColumn").Value)
        Assert.Equal(DBNull.Value, dienstag("Art").Value)
        ' Filling only changes the grid; Start for 3 Feb stays NULL in the database until it is
        ' saved.
        Assert.Null(Wert("SELECT Start FROM `ofmitarbeiter-arbeitszeit` WHERE Datum = '2025-02-03'"))
    End Sub

End Class
