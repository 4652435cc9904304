' Shows one weekly work-time plan per employee row in a flow panel, optionally filtered by the
' position picked in the combo box. On load, the combo box is filled with the distinct positions
' and then every employee is loaded. Any later change of selection reloads the panel for that
' position. Errors in each handler go to HandleAppError instead of propagating.
Imports VIPSync
Imports IntraSell_DLL.ModuleMessages
Imports IntraSell_DLL
Public Class AZWochenplanAlle

    Private Sub AZWochenplanAlle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            ModuleCommons.FillComboBox(cbRolle, "select distinct Position from ofmitarbeiter", "Position", Nothing)
            LadeAlleMitarbeiter(Nothing)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub


    Private Sub LadeAlleMitarbeiter(position As String)
        Try

            Dim ConnectionString As String =
                            New ClassSettings() _
                                .Read("intrasell_daten_2_ConnectionString")

            '--- Connection herstellen
            Dim Data As New dsArbeitszeiterfassung
            Dim taMitarbeiter As New dsArbeitszeiterfassungTableAdapters.ofmitarbeiterTableAdapter
            taMitarbeiter.Connection.ConnectionString = ConnectionString
            ' An empty or missing position uses Fill and loads every row, while any other text
            ' uses FillBy and loads only that position.
            If position Is Nothing OrElse position = "" Then
                taMitarbeiter.Fill(Data.ofmitarbeiter)
            Else
                taMitarbeiter.FillBy(Data.ofmitarbeiter, position)
            End If

            ' Clearing first also removes the designer's placeholder plan, so the panel holds
            ' exactly one plan per loaded row.
            ' The removed plans are disposed, so that their window handles are released.
            Dim altePlaene = FlowLayoutPanel1.Controls.Cast(Of Control).ToList()
            FlowLayoutPanel1.Controls.Clear()
            altePlaene.ForEach(Sub(plan) plan.Dispose())

            ' Each row gets a new plan control that receives the same connection string, so it can
            ' load its own data.
            For Each row As dsArbeitszeiterfassung.ofmitarbeiterRow In Data.ofmitarbeiter.Rows
                Dim mitarbeiterPlan As New ucMitarbeiterWochenPlan()
                mitarbeiterPlan.LadeDaten(ConnectionString, row)
                FlowLayoutPanel1.Controls.Add(mitarbeiterPlan)
            Next

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    Private Sub cbRolle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbRolle.SelectedIndexChanged
        Try
            ' The combo text is passed through as typed, so empty text shows all employees again.
            LadeAlleMitarbeiter(cbRolle.Text)
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub
End Class
