' Records an employee's working hours per day for a chosen month and prints them as reports. On
' load the form opens the database from the settings, fills the year, month, employee and position
' lists and restores the last selection from stored variables. Each change of employee, year or
' month creates any missing day rows for that month and then refills the bound table, so the grid
' always lists every day. Edits are written back by the save handler. A fill step copies planned
' times from the employee's weekly plan into each row and computes the target hours.
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL
Imports IntraSell_Net_Base
Imports IntraSell_Net_Reports
Imports Microsoft.Reporting.WinForms

Public Class AZErfassung
    Inherits IntraSell_Net_Base.AbstractForm

    ''' <summary>
    ''' Holds the connection string, which is read here on load and again when rows are filled from
    ''' the weekly plan.
    ''' </summary>
    Friend settings As New ClassSettings


    Private Sub AZErfassung_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try


            '----- Daten öffnen
            Dim connStr As String
            ' The connection must be open before the combo boxes are filled and before LadeDaten
            ' takes FunctionsDB.CurrentDB.
            connStr = settings.Read("intrasell_daten_2_ConnectionString")
            FunctionsDB.ConnOpen(connStr)

            '----- Arbeitszeiterfassung

            '-- Jahr
            cbJahr.Items.Clear()
            ' Only the current year is offered in the list.
            cbJahr.Items.Add(Now.Year)

            '-- Monat
            cbMonat.Items.Clear()
            ' The months are added as the integers 1 to 12, and the handlers read them back
            ' through cbMonat.Text.
            For w = 1 To 12
                cbMonat.Items.Add(w)
            Next


            '-- Comboboxen füllen
            FillComboBox(cbMitarbeiter, "select idnr, concat(ifnull(Vorname,''), ' ', Name, '(' , idnr , ')') as Name from ofMitarbeiter order by Name", "Name", "Idnr")
            ' The position list has no value member, and only its text is used, by the weekly plan
            ' report.
            FillComboBox(cbPosition, "select distinct Position from ofmitarbeiter", "Position", Nothing)

            ' ds is not declared in this class, so it belongs to the base form, which is given the
            ' form's dataset here.
            ds = DsArbeitszeiterfassung

            ' The navigator moves through the same binding source that feeds the grid.
            ParentBindingNavigator.BindingSource = OfmitarbeiterarbeitszeitBindingSource
            ParentBindingNavigator.Visible = True

            '-- Spreichern wird überschrieben
            AddHandler Save, AddressOf Spreichern

            ' A stored value that cannot be restored is ignored, so the form still opens.
            Try
                ' Each assignment below fires its change handler. MonatVorbereiten and LadeDaten
                ' return early until the employee, year and month are all numeric, so the month,
                ' set last, normally triggers the real load.
                If ExistsVarValue("ARBEITSZEIT_IDNR") Then
                    ' The combo's values are numbers, and SelectedValue only finds a value of the same type.
                    cbMitarbeiter.SelectedValue = CInt(VarValue("ARBEITSZEIT_IDNR"))
                End If

                If ExistsVarValue("ARBEITSZEIT_JAHR") Then
                    cbJahr.Text = VarValue("ARBEITSZEIT_JAHR")
                End If

                If ExistsVarValue("ARBEITSZEIT_MONAT") Then
                    cbMonat.Text = VarValue("ARBEITSZEIT_MONAT")
                End If

            Catch ex As Exception
            End Try

            '-- von IntraSell_DLL.ModuleCommons
            If appPath Is Nothing Then appPath = System.Environment.CurrentDirectory
            '-- Datenbank
            ClassDBUpgrade.ProcessAllSQLFilesStatic()

        Catch ex As Exception
            ' Any error during load is reported and the form stays open with whatever was set up
            ' before the error.
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub Form_Verlassen() Handles MyBase.Verlassen
        ' Closes the form when the base form raises its Verlassen event.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs both from the base form's Save event and from the save button.
    ''' </summary>
    Private Sub Spreichern(sender As Object, e As EventArgs)
        Try


            ' Commits the grid's current row edit into the DataTable. Without this, the row still
            ' being edited is not sent by Update.
            OfmitarbeiterarbeitszeitBindingSource.EndEdit()

            ' Update writes every added, changed or deleted row in the dataset's tables that this
            ' adapter handles.
            Ofmitarbeiter_arbeitszeitTableAdapter.Update(DsArbeitszeiterfassung)

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub
    ''' <summary>
    ''' Refills the grid table for the selected employee, year and month, and does nothing while any
    ''' of the three is not numeric.
    ''' </summary>
    Public Sub LadeDaten()

        Try


            '----- auf gültige Werte prüfen
            If Not IsNumeric(cbMitarbeiter.SelectedValue) Then Exit Sub
            ' An empty or partly typed year leaves the grid as it is instead of raising an error.
            If Not IsNumeric(cbJahr.Text) Then Exit Sub
            If Not IsNumeric(cbMonat.Text) Then Exit Sub

            ' The employee id stays an Object and is passed to the adapter as the combo gives it.
            Dim idnrmitarbeiter = cbMitarbeiter.SelectedValue
            ' The text is converted to Decimal implicitly, and the IsNumeric checks above make
            ' that conversion succeed.
            Dim jahr As Decimal = cbJahr.Text
            Dim monat As Decimal = cbMonat.Text

            '----- Werte lesen
            Ofmitarbeiter_arbeitszeitTableAdapter.Connection = FunctionsDB.CurrentDB
            ' The adapter uses the connection opened on load. The fill replaces the table's rows
            ' with the matching ones, so edits that were not saved are lost.
            Ofmitarbeiter_arbeitszeitTableAdapter.Fill(DsArbeitszeiterfassung._ofmitarbeiter_arbeitszeit, jahr, monat, idnrmitarbeiter)


        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Makes sure a row exists for each day of the selected month. It has no Try block, so errors
    ''' go to the calling handler's catch.
    ''' </summary>
    Public Sub MonatVorbereiten()

        '----- auf gültige Werte prüfen
        If Not IsNumeric(cbMitarbeiter.SelectedValue) Then Exit Sub
        ' Invalid input means no rows are created, which matches the early exit in LadeDaten.
        If Not IsNumeric(cbJahr.Text) Then Exit Sub
        If Not IsNumeric(cbMonat.Text) Then Exit Sub

        Dim idnrmitarbeiter = cbMitarbeiter.SelectedValue
        Dim jahr As Decimal = cbJahr.Text
        Dim monat As Decimal = cbMonat.Text
        '----- jeden Tag prüfen und ggf. anlegen
        Dim dDatum As Date = New Date(Convert.ToInt32(jahr), Convert.ToInt32(monat), 1)
        ' The loop ends before the first day of the next month. For month 2 that gives 28 or 29
        ' inserts, and for month 12 AddMonths moves into January of the next year.
        Dim dDatumEnd = dDatum.AddMonths(1)
        While dDatum < dDatumEnd

            ' INSERT IGNORE makes MySQL skip a row that breaks a key instead of failing, so
            ' running this again for a month already prepared does not stop with an error.
            Dim sql = "INSERT IGNORE into `ofMitarbeiter-Arbeitszeit` (MitarbeiterIdnr, Datum) Values (@Idnr, @Datum)"


            Dim cmd As New MySqlCommand(sql)
            cmd.Parameters.AddWithValue("Idnr", idnrmitarbeiter)
            cmd.Parameters.AddWithValue("Datum", dDatum)
            ' Each day is a separate statement, so about 30 round trips for each change of
            ' selection.
            RunSQL(cmd)

            dDatum = dDatum.AddDays(1)
        End While



    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Try


            ' Spreichern catches its own errors, so control always reaches the change check below.
            Spreichern(sender, e)
            ' The reload clears the table before filling it, so it shows what the database now
            ' holds. After a failed save rows are still changed, and the reload is left out so
            ' that the edits stay.
            If Not DsArbeitszeiterfassung.HasChanges() Then LadeDaten()

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Selecting an employee prepares and loads the month, then remembers the employee for the next
    ''' time the form opens.
    ''' </summary>
    Private Sub cbMitarbeiter_SelectedValueChanged(sender As Object, e As EventArgs) Handles cbMitarbeiter.SelectedValueChanged
        Try


            ' The day rows must be inserted before the fill, or missing days would not appear in
            ' the grid.
            MonatVorbereiten()
            LadeDaten()
            ' Only a numeric id is stored, because the load code converts it with CInt.
            If IsNumeric(cbMitarbeiter.SelectedValue) Then
                SetVarValue("ARBEITSZEIT_IDNR", cbMitarbeiter.SelectedValue)
            End If

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub cbJahr_TextChanged(sender As Object, e As EventArgs) Handles cbJahr.TextChanged
        Try


            MonatVorbereiten()
            LadeDaten()
            ' The year text is stored as typed, even when it is not numeric.
            SetVarValue("ARBEITSZEIT_JAHR", cbJahr.Text)

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub cbMonat_TextChanged(sender As Object, e As EventArgs) Handles cbMonat.TextChanged
        Try


            MonatVorbereiten()
            LadeDaten()
            SetVarValue("ARBEITSZEIT_MONAT", cbMonat.Text)

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Runs for each cell being painted and shades whole rows by weekday.
    ''' </summary>
    Private Sub dgvArbeitszeit_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles dgvArbeitszeit.CellFormatting
        Try


            ' Only rows bound to a data item are shaded.
            If dgvArbeitszeit.Rows(e.RowIndex).DataBoundItem IsNot Nothing Then
                ' DataBoundItem is a DataRowView, and its row is reached through late binding.
                Dim row As TorraRa.dsArbeitszeiterfassung._ofmitarbeiter_arbeitszeitRow = dgvArbeitszeit.Rows(e.RowIndex).DataBoundItem.row

                ' Saturday rows are light gray and Sunday rows darker gray, and the other days
                ' keep the grid's default color.
                If row.Datum.DayOfWeek = DayOfWeek.Saturday Then e.CellStyle.BackColor = Color.LightGray
                If row.Datum.DayOfWeek = DayOfWeek.Sunday Then e.CellStyle.BackColor = Color.Gray
            End If

        Catch ex As Exception
            ' This is the only handler here that passes True to HandleAppError.
            ModuleMessages.HandleAppError(ex, Nothing, True)
        End Try



    End Sub

    ''' <summary>
    ''' Builds the monthly time report for the selected employee and month in a new viewer window.
    ''' </summary>
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Try


            Dim rViewer As New IntraSell_Net_Reports.ReportViewer()
            Dim ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer

            ReportViewer1 = rViewer.GetReportViewer()

            ShowReport_AZNachweis(ReportViewer1, "AZNachweis.rdlc")

            rViewer.Show()

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the weekly plan form, the same as ButtonWochenplan_Click does.
    ''' </summary>
    Private Sub WochenplanToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WochenplanToolStripMenuItem.Click
        Try


            Dim wochenplanAlle As New AZWochenplanAlle
            wochenplanAlle.Show()

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Fills every day row in the grid from the employee's weekly plan. The changes stay in the
    ''' dataset until they are saved.
    ''' </summary>
    Private Sub btnWochenplanAusfüllen_Click(sender As Object, e As EventArgs) Handles btnWochenplanAusfüllen.Click
        Try
            Dim connStr As String
            connStr = settings.Read("intrasell_daten_2_ConnectionString")

            ' Each row is an untyped DataGridViewRow here, so DataboundItem and Row are resolved
            ' at run time.
            For Each row In dgvArbeitszeit.Rows

                Dim dbnew As TorraRa.dsArbeitszeiterfassung._ofmitarbeiter_arbeitszeitRow

                If row.DataboundItem IsNot Nothing Then
                    dbnew = row.DataboundItem.Row

                    ' With Monday as the first day of the week, Weekday returns 1 for Monday
                    ' through 7 for Sunday, matching the plan's weekday numbering. Each row costs
                    ' one query.
                    Dim wochenplan As TorraRa.dsArbeitszeiterfassung._ofmitarbeiter_wochenplanRow = WochenplanLaden(connStr, dbnew.MitarbeiterIdnr, Weekday(dbnew.Datum, FirstDayOfWeek.Monday))
                    If Not wochenplan Is Nothing Then
                        ' A plan field that is null leaves the day's existing value unchanged.
                        If Not wochenplan.IsStartNull Then dbnew.Start = wochenplan.Start
                        If Not wochenplan.IsEndeNull Then dbnew.Ende = wochenplan.Ende
                        If Not wochenplan.IsPauseNull Then dbnew.Pause = wochenplan.Pause
                        If Not wochenplan.IsStart2Null Then dbnew.Start2 = wochenplan.Start2
                        If Not wochenplan.IsEnde2Null Then dbnew.Ende2 = wochenplan.Ende2
                        If Not wochenplan.IsPause2Null Then dbnew.Pause2 = wochenplan.Pause2
                        ' The target hours are built up again from zero, so any earlier value is
                        ' dropped.
                        dbnew.SollStunden = 0
                        If (Not wochenplan.IsStartNull() AndAlso Not wochenplan.IsEndeNull()) Then
                            ' Start and end are time spans and are converted to hours. For
                            ' example, a start at 8:00 and an end at 16:30 give (59400 − 28800) /
                            ' 3600 = 8.5.
                            dbnew.SollStunden += (wochenplan.Ende.TotalSeconds - wochenplan.Start.TotalSeconds) / 60 / 60
                        End If
                        If (Not wochenplan.IsPauseNull()) Then
                            ' The pause is in minutes. A 30‑minute pause turns 8.5 into 8.0.
                            dbnew.SollStunden -= wochenplan.Pause / 60

                        End If

                        If (Not wochenplan.IsStart2Null AndAlso Not wochenplan.IsEnde2Null()) Then
                            ' The second block adds its own hours in the same way as the first.
                            dbnew.SollStunden += (wochenplan.Ende2.TotalSeconds - wochenplan.Start2.TotalSeconds) / 60 / 60

                        End If
                        If (Not wochenplan.IsPause2Null()) Then
                            dbnew.SollStunden -= wochenplan.Pause2 / 60

                        End If
                        ' Rounds to two decimals, so a 20‑minute pause leaves .33 of an hour, not
                        ' a repeating fraction.
                        dbnew.SollStunden = Math.Round(dbnew.SollStunden, 2)
                        ' Art is set only for days that have a plan row, and days without one are
                        ' left untouched.
                        dbnew.Art = "AZ"
                    End If
                End If

            Next
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' The employee's plan row for that weekday (1 Monday to 7 Sunday), or Nothing where there is none.
    ''' </summary>
    Private Function WochenplanLaden(connStr As String, mitarbeiterIdnr As Integer, wochentag As Integer) As TorraRa.dsArbeitszeiterfassung._ofmitarbeiter_wochenplanRow
        ' Uses a new dataset and adapter on every call, so nothing is shared with the grid's
        ' table.
        Dim ds As New dsArbeitszeiterfassung
        Dim taWochenplan As New dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_wochenplanTableAdapter
        taWochenplan.Connection.ConnectionString = connStr
        taWochenplan.FillBy(ds._ofmitarbeiter_wochenplan, mitarbeiterIdnr, wochentag)
        If ds._ofmitarbeiter_wochenplan.Rows.Count = 0 Then Return Nothing
        ' If several plan rows match, only the first is used.
        Return ds._ofmitarbeiter_wochenplan.Rows(0)
    End Function

    Private Sub ButtonDruckenWochenplan_Click(sender As Object, e As EventArgs) Handles ButtonDruckenWochenplan.Click
        Try


            Dim rViewer As New IntraSell_Net_Reports.ReportViewer()
            Dim ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer

            ReportViewer1 = rViewer.GetReportViewer()

            ShowReport_Wochenplan(ReportViewer1, "Wochenplan.rdlc")

            rViewer.Show()

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub ButtonWochenplan_Click(sender As Object, e As EventArgs) Handles ButtonWochenplan.Click
        Try


            Dim wochenplanAlle As New AZWochenplanAlle
            wochenplanAlle.Show()

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub


    ''' <summary>
    ''' Loads the month into a separate dataset, so the report does not depend on what is shown or
    ''' unsaved in the grid.
    ''' </summary>
    Public Sub ShowReport_AZNachweis(ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer, reportName As String)
        Try
            'get values 

            Dim idnrmitarbeiter = cbMitarbeiter.SelectedValue
            Dim jahr As Decimal = cbJahr.Text
            Dim monat As Decimal = cbMonat.Text

            Dim ds As New TorraRa.dsArbeitszeiterfassung
            Dim tbl As New TorraRa.dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_arbeitszeitTableAdapter
            tbl.Connection.ConnectionString = FunctionsDB.CurrentDB.ConnectionString

            ' Turning off constraints lets the fill succeed even if the rows do not meet the typed
            ' dataset's keys or required columns.
            ds.EnforceConstraints = False
            tbl.Fill(ds._ofmitarbeiter_arbeitszeit, jahr, monat, idnrmitarbeiter)
            ' The report is read from the assembly's embedded resources under the TorraRa
            ' namespace.
            ReportViewer1.LocalReport.ReportEmbeddedResource = "TorraRa." & reportName
            ' The data source name must match the dataset name inside the report file.
            Dim rdsDatasource As New ReportDataSource("dsArbeitszeit", ds._ofmitarbeiter_arbeitszeit)

            Dim firma As String = FunctionsVars.VarValue("FIRMA")
            ' The full name is formed as first name, a space, then last name, with an empty first
            ' name when it is null.
            Dim mitarbeiterName = FunctionsVars.FirstRow("select concat(ifnull(vorname,''), ' ', name) as namen from ofmitarbeiter where idnr=" & idnrmitarbeiter)
            ReportViewer1.LocalReport.DataSources.Add(rdsDatasource)
            ' The report must declare the parameters Mitarbeiter and Firma, because SetParameters
            ' fails on a name it does not know.
            ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("Mitarbeiter", mitarbeiterName))
            ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("Firma", firma))
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try

    End Sub

    ''' <summary>
    ''' Builds the weekly plan report, filtered by year, month and the position chosen in
    ''' cbPosition.
    ''' </summary>
    Public Sub ShowReport_Wochenplan(ReportViewer1 As Microsoft.Reporting.WinForms.ReportViewer, reportName As String)
        Try
            'get values 

            Dim idnrmitarbeiter = cbMitarbeiter.SelectedValue
            Dim jahr As Decimal = cbJahr.Text
            Dim monat As Decimal = cbMonat.Text
            Dim position As String = cbPosition.Text

            Dim ds As New TorraRa.dsArbeitszeiterfassung
            Dim tbl As New TorraRa.dsArbeitszeiterfassungTableAdapters.WochenplanTableAdapter
            tbl.Connection.ConnectionString = FunctionsDB.CurrentDB.ConnectionString

            ds.EnforceConstraints = False
            ' The plan rows are selected by position, not by employee.
            tbl.Fill(ds.Wochenplan, jahr, monat, position)
            ReportViewer1.LocalReport.ReportEmbeddedResource = "TorraRa." & reportName
            Dim rdsDatasource As New ReportDataSource("DataSetWochenplan", ds.Wochenplan)

            Dim firma As String = FunctionsVars.VarValue("FIRMA")
            ' Unlike the monthly report, only the last name is looked up here.
            Dim mitarbeiterName = FunctionsVars.FirstRow("select name from ofmitarbeiter where idnr=" & idnrmitarbeiter)
            ReportViewer1.LocalReport.DataSources.Add(rdsDatasource)
            ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("Mitarbeiter", mitarbeiterName))
            ReportViewer1.LocalReport.SetParameters(New Microsoft.Reporting.WinForms.ReportParameter("Firma", firma))
            ReportViewer1.RefreshReport()
        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try

    End Sub

    ''' <summary>
    ''' Opens the import form without a modal wait, so this form stays usable.
    ''' </summary>
    Private Sub ImportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ImportierenToolStripMenuItem.Click
        Try


            Dim fImportieren As New AZImportieren
            fImportieren.Show()

        Catch ex As Exception
            ModuleMessages.HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Does the same as the import menu item.
        ImportierenToolStripMenuItem_Click(Nothing, Nothing)
    End Sub
End Class
