Imports IntraSell_DLL

''' <summary>
''' Each test starts from two employees, Max (idnr 1, position 1) and Erika (idnr 2, position 2),
''' and reads the report viewer's text line by line.
''' </summary>
Public Class BerichtTests

    ''' <summary>February and March 2025 of Max (position 1) and February of Erika (position 2), each day noted with its owner.</summary>
    Private Shared Function ErfassungMitMonaten() As AZErfassung
        ' FIRMA is set in the vars table before any month is chosen, and the tests expect it to
        ' appear in the report as "Firma: …".
        Dim form = ErfassungMitZweiMitarbeitern()
        FunctionsVars.SetVarValue("FIRMA", "Torra GmbH")
        ' Max's February is chosen last, so it is the selection the print button reports on.
        ' Erika's February and Max's March only create rows that must stay out of that report.
        Waehlen(form, 2, "2025", "2")
        Waehlen(form, 1, "2025", "3")
        Waehlen(form, 1, "2025", "2")
        ' Every row gets a note built from its employee and month, for example Max on 5 Feb gives
        ' "Notiz1-2", so report lines can be counted by owner and month.
        Sql("UPDATE `ofmitarbeiter-arbeitszeit` SET Notiz = CONCAT('Notiz', MitarbeiterIdnr, '-', MONTH(Datum))")
        Return form
    End Function

    Private Shared Function Bericht(form As AZErfassung, knopf As String) As String
        Klick(Element(Of Button)(form, knopf))
        Return Offen(Of IntraSell_Net_Reports.ReportViewer)().GetReportViewer().Text
    End Function

    Private Shared Function Anzahl(text As String, teil As String) As Integer
        ' Splits on LF only and counts lines, so a line holding the part twice still counts once.
        Return text.Split({vbLf}, StringSplitOptions.None).Count(Function(zeile) zeile.Contains(teil))
    End Function

    <Fact>
    Public Sub AZNachweisZeigtDieTageDesMitarbeitersImMonatMitNameUndFirma()
        Dim text = Bericht(ErfassungMitMonaten(), "btnPrint")

        Assert.Contains("Mitarbeiter: Max Muster", text)
        Assert.Contains("Firma: Torra GmbH", text)
        ' February 2025 has 28 days, giving one line per day of Max's month and none from his
        ' March or from Erika.
        Assert.Equal(28, Anzahl(text, "Notiz1-2"))
        Assert.Equal(0, Anzahl(text, "Notiz1-3"))
        Assert.Equal(0, Anzahl(text, "Notiz2-"))
    End Sub

    <Fact>
    Public Sub WochenplanDruckenZeigtDenMonatDerMitarbeiterDerPosition()
        Dim form = ErfassungMitMonaten()
        ' Position 2 picks Erika, whose only chosen month is February 2025.
        Element(Of ComboBox)(form, "cbPosition").Text = "2"

        Dim text = Bericht(form, "ButtonDruckenWochenplan")

        Assert.Contains("Firma: Torra GmbH", text)
        ' The fields are tab-separated, so the tabs keep names from matching inside other text.
        Assert.Equal(28, Anzahl(text, vbTab & "Erika" & vbTab & "Beispiel" & vbTab))
        Assert.Equal(0, Anzahl(text, vbTab & "Max" & vbTab))
    End Sub

End Class
