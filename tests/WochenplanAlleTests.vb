''' <summary>
''' Tests the window listing every employee's week plan, with one row control per employee and one
''' day control per weekday. Each day control holds start, end and pause fields for two spans. The
''' plans are inserted by SQL before the window opens from the capture form's button or menu. The
''' tests then filter the window by position and edit its fields, expecting each field to be written
''' to the database when focus leaves it.
''' </summary>
Public Class WochenplanAlleTests

    ''' <summary>AZErfassung with a Monday plan of Max (08:00-12:00, Pause 30), a Tuesday plan of Erika (09:15-13:00) and her Wednesday afternoon (13:00-17:00).</summary>
    Private Shared Function ErfassungMitPlaenen() As AZErfassung
        Dim form = ErfassungMitZweiMitarbeitern()
        ' Wochentag 1 is Max's Monday and 2 is Erika's Tuesday.
        Sql("INSERT INTO `ofmitarbeiter-wochenplan` (MitarbeiterIdnr, Wochentag, Start, Ende, Pause) VALUES (1, 1, '08:00', '12:00', 30), (2, 2, '09:15', '13:00', 0)")
        ' Only the second span is set, so that row's Start stays NULL.
        Sql("INSERT INTO `ofmitarbeiter-wochenplan` (MitarbeiterIdnr, Wochentag, Start2, Ende2) VALUES (2, 3, '13:00', '17:00')")
        Return form
    End Function

    Private Shared Function Zeilen(plan As AZWochenplanAlle) As List(Of ucMitarbeiterWochenPlan)
        ' The cast requires every control in the panel to be a row control.
        Return Element(Of FlowLayoutPanel)(plan, "FlowLayoutPanel1").Controls.Cast(Of ucMitarbeiterWochenPlan).ToList()
    End Function

    Private Shared Function Feld(zeile As ucMitarbeiterWochenPlan, tag As Integer, name As String) As TextBox
        ' Day controls are named UcWochenTag with the weekday number appended, matching Wochentag
        ' in the table.
        Return Element(Of TextBox)(Element(Of ucWochenTag)(zeile, "UcWochenTag" & tag), name)
    End Function

    <Fact>
    Public Sub KnopfUndMenueZeigenEineZeileJeMitarbeiterMitIhremPlan()
        Dim form = ErfassungMitPlaenen()

        For Each oeffnen As Action In {Sub() Klick(Element(Of Button)(form, "ButtonWochenplan")),
                                       Sub() Klick(CType(form.MainMenuStrip.Items(0), ToolStripMenuItem).DropDownItems("WochenplanToolStripMenuItem"))}
            Dim anzahl = Application.OpenForms.OfType(Of AZWochenplanAlle).Count()
            oeffnen.Invoke()
            ' Each opening adds a new window, so the count is checked by difference, and Offen
            ' takes the newest.
            Assert.Equal(anzahl + 1, Application.OpenForms.OfType(Of AZWochenplanAlle).Count())

            Dim liste = Zeilen(Offen(Of AZWochenplanAlle)())
            ' Erika's row comes first, so liste(0) is Erika and liste(1) is Max.
            Assert.Equal({"Erika Beispiel", "Max Muster"}, liste.Select(Function(z) Element(Of Label)(z, "lblMitarbeiterName").Text))
            Assert.Equal("09:15|13:00|0", Feld(liste(0), 2, "txtStart").Text & "|" & Feld(liste(0), 2, "txtEnde").Text & "|" & Feld(liste(0), 2, "txtPause").Text)
            Assert.Equal("08:00|12:00|30", Feld(liste(1), 1, "txtStart").Text & "|" & Feld(liste(1), 1, "txtEnde").Text & "|" & Feld(liste(1), 1, "txtPause").Text)
            Assert.Equal("", Feld(liste(1), 2, "txtStart").Text)
            ' Erika's Wednesday start is empty because only the second span was inserted.
            Assert.Equal("|13:00|17:00", Feld(liste(0), 3, "txtStart").Text & "|" & Feld(liste(0), 3, "txtStart2").Text & "|" & Feld(liste(0), 3, "txtEnde2").Text)
        Next
    End Sub

    <Fact>
    Public Sub PositionZeigtNurIhreMitarbeiter()
        Klick(Element(Of Button)(ErfassungMitPlaenen(), "ButtonWochenplan"))
        Dim plan = Offen(Of AZWochenplanAlle)()
        Dim rolle = Element(Of ComboBox)(plan, "cbRolle")

        ' Choosing position "2" leaves only Erika, whose Position is '2'.
        Meldungen(Sub() rolle.SelectedIndex = rolle.FindStringExact("2"))

        Assert.Equal({"Erika Beispiel"}, Zeilen(plan).Select(Function(z) Element(Of Label)(z, "lblMitarbeiterName").Text))
    End Sub

    <Fact>
    Public Sub ZeitWirdBeimVerlassenDesFeldesGespeichertTextOhneZeitNichtLeeresFeldLoescht()
        Klick(Element(Of Button)(ErfassungMitPlaenen(), "ButtonWochenplan"))
        ' Index 1 is Max, following the name order checked above.
        Dim max = Zeilen(Offen(Of AZWochenplanAlle)())(1)

        Meldungen(Sub()
                      ' Max has no Wednesday row, yet leaving the field after typing 07:30 must
                      ' store Start 07:30:00 for Wednesday.
                      Feld(max, 3, "txtStart").Focus()
                      Feld(max, 3, "txtStart").Text = "07:30"
                      Feld(max, 3, "txtEnde").Focus()
                  End Sub)
        Assert.Equal("07:30:00", Wert("SELECT Start FROM `ofmitarbeiter-wochenplan` WHERE MitarbeiterIdnr = 1 AND Wochentag = 3"))

        Dim fehler = Meldungen(Sub()
                                   Feld(max, 1, "txtEnde").Focus()
                                   ' Text that is not a time raises a FormatException on standard
                                   ' error and leaves Monday's 12:00 unchanged.
                                   Feld(max, 1, "txtEnde").Text = "mittags"
                                   Feld(max, 1, "txtPause").Focus()
                               End Sub)
        Assert.Contains("FormatException", fehler)
        Assert.Equal("12:00:00", Wert("SELECT Ende FROM `ofmitarbeiter-wochenplan` WHERE MitarbeiterIdnr = 1 AND Wochentag = 1"))

        Meldungen(Sub()
                      Feld(max, 3, "txtEnde").Focus()
                      ' "16" is stored as 16:00:00, and emptying Monday's start and pause sets
                      ' both to NULL.
                      Feld(max, 3, "txtEnde").Text = "16"
                      Feld(max, 1, "txtStart").Focus()
                      Feld(max, 1, "txtStart").Text = ""
                      Feld(max, 1, "txtPause").Focus()
                      Feld(max, 1, "txtPause").Text = ""
                      Feld(max, 3, "txtStart").Focus()
                  End Sub)
        Assert.Equal("16:00:00", Wert("SELECT Ende FROM `ofmitarbeiter-wochenplan` WHERE MitarbeiterIdnr = 1 AND Wochentag = 3"))
        Assert.Null(Wert("SELECT COALESCE(Start, Pause) FROM `ofmitarbeiter-wochenplan` WHERE MitarbeiterIdnr = 1 AND Wochentag = 1"))

        ' Leaving the empty fields of a day with no plan row, and closing the window, adds no row.
        Meldungen(Sub()
                      ' Thursday has no row. Afterwards the count is 4: the three inserted rows
                      ' plus Max's Wednesday row created above.
                      For Each name In {"txtStart", "txtEnde", "txtPause", "txtStart2", "txtEnde2", "txtPause2", "txtStart"}
                          Feld(max, 4, name).Focus()
                      Next
                      Offen(Of AZWochenplanAlle)().Close()
                  End Sub)
        Assert.Equal("4", Wert("SELECT COUNT(*) FROM `ofmitarbeiter-wochenplan`"))
    End Sub

End Class
