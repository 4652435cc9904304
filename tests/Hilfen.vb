Imports MySql.Data.MySqlClient
Imports IntraSell_DLL

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' What the tests share: the start on an empty database, the test's own rows, the forms' controls,
''' and actions whose message boxes close themselves.
''' </summary>
Friend Module Hilfen

    ''' <summary>Closes the open forms, empties the database and runs the start; returns its form, not shown yet.</summary>
    Function Starten(ParamArray args As String()) As Form
        For Each fenster In Application.OpenForms.Cast(Of Form).ToList()
            fenster.Close()
        Next
        Using verbindung As New MySqlConnection(New ClassSettings().Read("intrasell_daten_2_ConnectionString"))
            verbindung.Open()
            Call New MySqlCommand("DROP TABLE IF EXISTS ofmitarbeiter, `ofmitarbeiter-arbeitszeit`, `ofmitarbeiter-wochenplan`, vars", verbindung).ExecuteNonQuery()
        End Using
        Return Program.Starten(args)
    End Function

    ''' <summary>The start with the employees Max Muster (1, position 1) and Erika Beispiel (2, position 2), shown.</summary>
    Function ErfassungMitZweiMitarbeitern() As AZErfassung
        Dim form = Starten()
        Sql("INSERT INTO ofmitarbeiter (idnr, Name, Vorname, Position) VALUES (1, 'Muster', 'Max', '1'), (2, 'Beispiel', 'Erika', '2')")
        Return Zeigen(form)
    End Function

    Sub Sql(text As String)
        RunSQL(New MySqlCommand(text))
    End Sub

    Function Wert(sql As String) As String
        Return FunctionsVars.FirstRow(sql)
    End Function

    Function Zeigen(Of T As Form)(form As T) As T
        Meldungen(Sub() form.Show())
        Return form
    End Function

    Function Element(Of T As Control)(parent As Control, name As String) As T
        Return parent.Controls.Find(name, True).Single()
    End Function

    Function Offen(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    ''' <summary>Chooses employee, year and month in AZErfassung as a user does.</summary>
    Sub Waehlen(form As AZErfassung, idnr As Integer, jahr As String, monat As String)
        Meldungen(Sub()
                      Element(Of ComboBox)(form, "cbMitarbeiter").SelectedValue = idnr
                      Element(Of ComboBox)(form, "cbJahr").Text = jahr
                      Element(Of ComboBox)(form, "cbMonat").Text = monat
                  End Sub)
    End Sub

    ''' <summary>Types text into a grid cell and leaves the edit, as a user does.</summary>
    Sub Eintragen(grid As DataGridView, zeile As Integer, spalte As String, text As String)
        grid.CurrentCell = grid.Rows(zeile).Cells(spalte)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    Function Klick(element As Object) As String
        Return Meldungen(Sub() element.PerformClick())
    End Function

    ''' <summary>Runs the action while each message box it opens is closed; returns what went to standard error.</summary>
    Function Meldungen(action As Action) As String
        Dim fehler As New IO.StringWriter
        Dim stdErr = Console.Error
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   For Each box In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList()
                                       box.Close()
                                   Next
                               End Sub
        Console.SetError(fehler)
        timer.Start()
        Try
            action()
            Application.DoEvents()
        Finally
            timer.Dispose()
            Console.SetError(stdErr)
        End Try
        Return fehler.ToString()
    End Function

End Module
