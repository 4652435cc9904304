''' <summary>
''' Checks the start on an empty database. The capture form opens with Erika before Max, each shown
''' as first name, name and idnr, the year box holds only the current year, and the month box holds
''' 1 to 12. With the argument AZWochenplan the start returns the week-plan form, which shows every
''' plan row inserted before it is shown.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartOeffnetErfassungAufLeererDatenbank()
        Dim form = ErfassungMitZweiMitarbeitern()

        Assert.True(form.Visible)
        Dim mitarbeiter = Element(Of ComboBox)(form, "cbMitarbeiter")
        Assert.Equal({"Erika Beispiel(2)", "Max Muster(1)"}, mitarbeiter.Items.Cast(Of Object).Select(Function(i) mitarbeiter.GetItemText(i)))
        Assert.Equal({CObj(Now.Year)}, Element(Of ComboBox)(form, "cbJahr").Items.Cast(Of Object))
        Assert.Equal(Enumerable.Range(1, 12).Cast(Of Object), Element(Of ComboBox)(form, "cbMonat").Items.Cast(Of Object))
    End Sub

    <Fact>
    Public Sub StartMitAZWochenplanZeigtAlleWochenplanZeilen()
        Dim form = Starten("AZWochenplan")
        Sql("INSERT INTO `ofmitarbeiter-wochenplan` (MitarbeiterIdnr, Wochentag, Start) VALUES (1, 1, '08:00'), (1, 2, '09:00'), (2, 1, '10:00')")
        Zeigen(form)

        Dim grid = Element(Of DataGridView)(form, "DataGridView1")
        Assert.Equal({"08:00:00", "09:00:00", "10:00:00"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("StartDataGridViewTextBoxColumn").Value.ToString()))
    End Sub

End Class
