' A Windows Forms user control that edits one weekday of an employee's work plan: two shifts, each
' with a start, an end and a break. LadeDaten reads the stored row through a typed table adapter
' and fills the six text boxes. Each text box then writes only its own column back to
' `ofmitarbeiter-wochenplan` as soon as it is validated. The rows are keyed by the MitarbeiterIDNR
' and Wochentag properties. Both the load and every save read these properties, so they must be
' set before LadeDaten runs and before the user edits anything. Times go through ToTimeSpan, while
' breaks are stored as the text typed.
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL
Public Class ucWochenTag
    ''' <summary>
    ''' Employee key for both the load query and every save, so it must be set before LadeDaten is
    ''' called.
    ''' </summary>
    Property MitarbeiterIDNR As Integer
    ''' <summary>
    ''' Weekday key read only by the save handlers. LadeDaten filters by its wochentagNr argument
    ''' instead, so both must hold the same day, or edits land in a different row than the one
    ''' shown.
    ''' </summary>
    Property Wochentag As Integer
    ''' <summary>
    ''' Copies only the first returned row into the text boxes. If no row exists, the fields keep
    ''' whatever text they already had.
    ''' </summary>
    Friend Sub LadeDaten(ByVal connString As String, mitarbeiter As dsArbeitszeiterfassung.ofmitarbeiterRow, wochentagNr As Integer)
        Try
            Dim ds As New dsArbeitszeiterfassung
            Dim taWochenplan As New dsArbeitszeiterfassungTableAdapters.ofmitarbeiter_wochenplanTableAdapter
            ' The connection string is set before FillBy, so the query runs against the database
            ' the caller names.
            taWochenplan.Connection.ConnectionString = connString
            taWochenplan.FillBy(ds._ofmitarbeiter_wochenplan, MitarbeiterIDNR, wochentagNr)
            If ds._ofmitarbeiter_wochenplan.Rows.Count > 0 Then
                Dim row As dsArbeitszeiterfassung._ofmitarbeiter_wochenplanRow = ds._ofmitarbeiter_wochenplan.Rows(0)
                ' A stored time prints as "08:30:00". Keeping the first five characters shows
                ' "08:30", which ToTimeSpan parses back to the same value on save.
                If Not row.IsStartNull Then txtStart.Text = row.Start.ToString.Substring(0, 5)
                If Not row.IsEndeNull Then txtEnde.Text = row.Ende.ToString.Substring(0, 5)
                ' Breaks are shown unshortened, in the same text form the Pause handlers write.
                If Not row.IsPauseNull Then txtPause.Text = row.Pause.ToString

                If Not row.IsStart2Null Then txtStart2.Text = row.Start2.ToString.Substring(0, 5)
                If Not row.IsEnde2Null Then txtEnde2.Text = row.Ende2.ToString.Substring(0, 5)
                If Not row.IsPause2Null Then txtPause2.Text = row.Pause2.ToString
            End If
        Catch ex As Exception
            ' A load error goes to HandleAppError instead of propagating, so any fields filled
            ' before the failure stay filled.
            HandleAppError(ex, Nothing, False)
        End Try
    End Sub

    ''' <summary>
    ''' Validated fires when the box loses focus, so each edit is saved at once. Setting Text from
    ''' LadeDaten does not cause a save.
    ''' </summary>
    Private Sub txtStart_Validated(sender As Object, e As EventArgs) Handles txtStart.Validated
        Try
            ' Only this one column is written. On a duplicate key the other fields of the row stay
            ' as they are, and a new row gets only this column. An empty field only clears the column
            ' of an existing row, so it makes no row.
            Dim SQLInsert = "Insert into `ofmitarbeiter-wochenplan` (MitarbeiterIDNR, Wochentag, Start) 
values(@MitarbeiterIDNR, @Wochentag, @Start)
ON DUPLICATE KEY UPDATE Start=@Start"
            If txtStart.Text = "" Then SQLInsert = "Update `ofmitarbeiter-wochenplan` set Start=@Start where MitarbeiterIDNR=@MitarbeiterIDNR and Wochentag=@Wochentag"
            Dim cmd As New MySqlCommand(SQLInsert)
            cmd.Parameters.AddWithValue("MitarbeiterIDNR", MitarbeiterIDNR)
            cmd.Parameters.AddWithValue("Wochentag", Wochentag)
            cmd.Parameters.AddWithValue("Start", ToTimeSpan(txtStart.Text))
            RunSQL(cmd)
        Catch ex As Exception
            ' The typed text stays in the box even when nothing was stored, so the field and the
            ' database can then differ.
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as txtStart_Validated, for the Ende column.
    ''' </summary>
    Private Sub txtEnde_Validated(sender As Object, e As EventArgs) Handles txtEnde.Validated
        Try
            Dim SQLInsert = "Insert into `ofmitarbeiter-wochenplan` (MitarbeiterIDNR, Wochentag, Ende) 
values(@MitarbeiterIDNR, @Wochentag, @Ende)
ON DUPLICATE KEY UPDATE Ende=@Ende"
            If txtEnde.Text = "" Then SQLInsert = "Update `ofmitarbeiter-wochenplan` set Ende=@Ende where MitarbeiterIDNR=@MitarbeiterIDNR and Wochentag=@Wochentag"
            Dim cmd As New MySqlCommand(SQLInsert)
            cmd.Parameters.AddWithValue("MitarbeiterIDNR", MitarbeiterIDNR)
            cmd.Parameters.AddWithValue("Wochentag", Wochentag)
            cmd.Parameters.AddWithValue("Ende", ToTimeSpan(txtEnde.Text))
            RunSQL(cmd)
        Catch ex As Exception
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    Private Sub txtPause_Validated(sender As Object, e As EventArgs) Handles txtPause.Validated
        Try
            Dim SQLInsert = "Insert into `ofmitarbeiter-wochenplan` (MitarbeiterIDNR, Wochentag, Pause) 
values(@MitarbeiterIDNR, @Wochentag, @Pause)
ON DUPLICATE KEY UPDATE Pause=@Pause"
            If txtPause.Text = "" Then SQLInsert = "Update `ofmitarbeiter-wochenplan` set Pause=@Pause where MitarbeiterIDNR=@MitarbeiterIDNR and Wochentag=@Wochentag"
            Dim cmd As New MySqlCommand(SQLInsert)
            cmd.Parameters.AddWithValue("MitarbeiterIDNR", MitarbeiterIDNR)
            cmd.Parameters.AddWithValue("Wochentag", Wochentag)
            ' The break goes to the database as typed text, without parsing; an empty field clears it.
            cmd.Parameters.AddWithValue("Pause", If(txtPause.Text = "", DBNull.Value, CObj(txtPause.Text)))
            RunSQL(cmd)
        Catch ex As Exception
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    Private Sub txtStart2_Validated(sender As Object, e As EventArgs) Handles txtStart2.Validated
        Try
            Dim SQLInsert = "Insert into `ofmitarbeiter-wochenplan` (MitarbeiterIDNR, Wochentag, Start2) 
values(@MitarbeiterIDNR, @Wochentag, @Start)
ON DUPLICATE KEY UPDATE Start2=@Start"
            If txtStart2.Text = "" Then SQLInsert = "Update `ofmitarbeiter-wochenplan` set Start2=@Start where MitarbeiterIDNR=@MitarbeiterIDNR and Wochentag=@Wochentag"
            Dim cmd As New MySqlCommand(SQLInsert)
            cmd.Parameters.AddWithValue("MitarbeiterIDNR", MitarbeiterIDNR)
            cmd.Parameters.AddWithValue("Wochentag", Wochentag)
            cmd.Parameters.AddWithValue("Start", ToTimeSpan(txtStart2.Text))
            RunSQL(cmd)
        Catch ex As Exception
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    Private Sub txtEnde2_Validated(sender As Object, e As EventArgs) Handles txtEnde2.Validated
        Try
            Dim SQLInsert = "Insert into `ofmitarbeiter-wochenplan` (MitarbeiterIDNR, Wochentag, Ende2) 
values(@MitarbeiterIDNR, @Wochentag, @Ende)
ON DUPLICATE KEY UPDATE Ende2=@Ende"
            If txtEnde2.Text = "" Then SQLInsert = "Update `ofmitarbeiter-wochenplan` set Ende2=@Ende where MitarbeiterIDNR=@MitarbeiterIDNR and Wochentag=@Wochentag"
            Dim cmd As New MySqlCommand(SQLInsert)
            cmd.Parameters.AddWithValue("MitarbeiterIDNR", MitarbeiterIDNR)
            cmd.Parameters.AddWithValue("Wochentag", Wochentag)
            cmd.Parameters.AddWithValue("Ende", ToTimeSpan(txtEnde2.Text))
            RunSQL(cmd)
        Catch ex As Exception
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    ''' <summary>
    ''' Like txtPause_Validated: the second break is stored as typed text, or as NULL when the field
    ''' is empty.
    ''' </summary>
    Private Sub txtPause2_Validated(sender As Object, e As EventArgs) Handles txtPause2.Validated
        Try
            Dim SQLInsert = "Insert into `ofmitarbeiter-wochenplan` (MitarbeiterIDNR, Wochentag, Pause2) 
values(@MitarbeiterIDNR, @Wochentag, @Pause)
ON DUPLICATE KEY UPDATE Pause2=@Pause"
            If txtPause2.Text = "" Then SQLInsert = "Update `ofmitarbeiter-wochenplan` set Pause2=@Pause where MitarbeiterIDNR=@MitarbeiterIDNR and Wochentag=@Wochentag"
            Dim cmd As New MySqlCommand(SQLInsert)
            cmd.Parameters.AddWithValue("MitarbeiterIDNR", MitarbeiterIDNR)
            cmd.Parameters.AddWithValue("Wochentag", Wochentag)
            cmd.Parameters.AddWithValue("Pause", If(txtPause2.Text = "", DBNull.Value, CObj(txtPause2.Text)))
            RunSQL(cmd)
        Catch ex As Exception
            HandleAppError(ex, Nothing, True)
        End Try
    End Sub

    ''' <summary>
    ''' Returns Object so that AddWithValue can receive either DBNull or a TimeSpan.
    ''' </summary>
    Function ToTimeSpan(s As String) As Object
        ' "8:30" parses as 8 h 30 min and a bare "8" as 8 h. An empty field gives DBNull, which
        ' clears the stored time. Unparseable text throws, so nothing is stored and the exception
        ' goes to HandleAppError.
        If s = "" Then Return DBNull.Value
        ' The integer check comes first because TimeSpan.Parse alone would read "8" as 8 days. The
        ' string converts implicitly to a Double here, so "25" becomes 1 day 1 hour instead of
        ' failing.
        If Integer.TryParse(s, Nothing) Then Return TimeSpan.FromHours(s)
        ' Text such as "8:30" or "08:30:00" reaches this call, while text like "abc" throws a
        ' FormatException.
        Return TimeSpan.Parse(s)
    End Function
End Class
