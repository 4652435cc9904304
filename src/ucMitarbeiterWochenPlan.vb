''' <summary>
''' Shows one employee's full name and then loads a week plan through seven day controls, numbered 1
''' to 7 in control order. Each control receives its day number, the employee's IDNR and the
''' connection string, and loads its own data.
''' </summary>
Public Class ucMitarbeiterWochenPlan
    Friend Sub LadeDaten(connString As String, mitarbeiter As dsArbeitszeiterfassung.ofmitarbeiterRow)
        lblMitarbeiterName.Text = mitarbeiter.Vorname & " " & mitarbeiter.Name

        ' Each day control has Wochentag and MitarbeiterIDNR set before its LadeDaten call. The
        ' same day number is also passed to LadeDaten as its third argument.
        UcWochenTag1.Wochentag = 1
        UcWochenTag1.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag1.LadeDaten(connString, mitarbeiter, 1)

        UcWochenTag2.Wochentag = 2
        UcWochenTag2.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag2.LadeDaten(connString, mitarbeiter, 2)

        UcWochenTag3.Wochentag = 3
        UcWochenTag3.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag3.LadeDaten(connString, mitarbeiter, 3)

        UcWochenTag4.Wochentag = 4
        UcWochenTag4.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag4.LadeDaten(connString, mitarbeiter, 4)

        UcWochenTag5.Wochentag = 5
        UcWochenTag5.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag5.LadeDaten(connString, mitarbeiter, 5)

        UcWochenTag6.Wochentag = 6
        UcWochenTag6.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag6.LadeDaten(connString, mitarbeiter, 6)

        UcWochenTag7.Wochentag = 7
        UcWochenTag7.MitarbeiterIDNR = mitarbeiter.IDNR
        UcWochenTag7.LadeDaten(connString, mitarbeiter, 7)
    End Sub
End Class
