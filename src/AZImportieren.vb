' Fetches one month of worktime sheets from the VIP service for the restaurant id in settings,
' shows them in a grid and writes their entries into the employee worktime table. Loading fills
' year and month with today's date. Fetching binds WorktimeSheet objects to the grid, and
' importing reads them back from each row's DataBoundItem, so an import needs a fetch first. Each
' sheet resolves its person to an employee idnr before its entries are upserted.
Imports IntraSell_DLL
Imports IntraSell_DLL.ModuleMessages
Imports IntraSell_DLL.BasicFactory
Imports IntraSell_DLL.FunctionsDB
Imports MySql.Data.MySqlClient
Imports IntraSell_DLL.ClassSettings
Imports Newtonsoft.Json.Linq
Imports VIPSync

Public Class AZImportieren

    Private Sub ButtonDatenholen_Click(sender As Object, e As EventArgs) Handles ButtonDatenholen.Click
        Try
            Cursor = Cursors.WaitCursor


            Dim VIP_restaurant_id = (New ClassSettings).Read("VIP_restaurant_id")

            ' CInt throws on non-numeric year or month text; the Catch reports it through
            ' HandleAppError.
            Dim response = VIPClientAZ.GetWorktimes(CInt(TextBoxJahr.Text), CInt(TextBoxMonat.Text), VIP_restaurant_id)

            Dim docsJToken = response.ResponseObject("docs")

            ' The query is lazy; ToList builds the list of sheets that the grid binds to.
            Dim docs = From d In docsJToken Select New WorktimeSheet(d)

            DataGridViewWebOrderZeiten.DataSource = docs.ToList

        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub ButtonDatenImportieren_Click(sender As Object, e As EventArgs) Handles ButtonDatenImportieren.Click
        Try
            Cursor = Cursors.WaitCursor

            ' Each entry is written with its own command, so if one sheet fails, the loop stops
            ' and earlier sheets stay saved.
            For Each row In DataGridViewWebOrderZeiten.Rows
                Dim sheet As WorktimeSheet = row.DataBoundItem
                Save(sheet)
            Next
        Catch ex As Exception
            HandleAppError(ex, Nothing, False)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Save(sheet As WorktimeSheet)
        ' The idnr is resolved once per sheet, so all of its entries share it.
        Dim MitarbeiterIdnr = GetOrSelectMitarbeiter(sheet.person)
        For Each e As WorktimeEntry In sheet.entries


            ' If an insert hits an existing key, Start, Ende, Pause and Notiz are overwritten
            ' while MitarbeiterIdnr, Datum and Art keep their values.
            Dim befzeit As New MySqlCommand(
     "INSERT INTO `ofmitarbeiter-arbeitszeit` (MitarbeiterIdnr, Datum, Start, Ende, Pause, Art, Notiz) 
VALUES (@MitarbeiterIdnr, @Datum, @Start, @Ende, @Pause, @Art, @Notiz)  
ON DUPLICATE KEY UPDATE Start=@Start, Ende=@Ende, Pause=@Pause, Notiz=@Notiz
")

            ' Only a case-insensitive "true" gives "ÜN"; Nothing or any other text leaves the slot
            ' empty.
            Dim overnight = ""
            If e.overnight IsNot Nothing Then
                If e.overnight.ToLower = "true" Then
                    overnight = "ÜN"
                End If
            End If
            ' Five fields are joined with "|", and empty slots are kept. For example, "A", "B",
            ' overnight, "n", "c" gives "A|B|ÜN|n|c".
            Dim Notiz = e.customer + "|" + e.place + "|" + overnight + "|" + e.note + "|" + e.comment
            befzeit.Connection = IntraSell_DLL.FunctionsDB.CurrentDB
            befzeit.Parameters.AddWithValue("MitarbeiterIdnr", MitarbeiterIdnr)
            befzeit.Parameters.AddWithValue("Datum", e.date_)
            befzeit.Parameters.AddWithValue("Start", e.start_)
            befzeit.Parameters.AddWithValue("Ende", e.end_)
            befzeit.Parameters.AddWithValue("Pause", e.pause)
            befzeit.Parameters.AddWithValue("Art", "AZ")
            befzeit.Parameters.AddWithValue("Notiz", Notiz)
            befzeit.ExecuteNonQuery()
        Next
    End Sub
    Private Function GetOrSelectMitarbeiter(azPerson As Person) As Integer
        ' The name is used as a LIKE pattern, so % or _ in it match other names. ExecuteScalar
        ' returns the first matching idnr, or Nothing if no row matches.
        Dim mitarbeiterQuery As New MySqlCommand("select idnr from `ofmitarbeiter` where Name like @Name")
        mitarbeiterQuery.Connection = IntraSell_DLL.FunctionsDB.CurrentDB
        mitarbeiterQuery.Parameters.AddWithValue("Name", azPerson.name)
        Dim MitarbeiterIdnr = mitarbeiterQuery.ExecuteScalar
        ' IsNumeric is false for Nothing, so an unknown name falls through to the insert.
        If IsNumeric(MitarbeiterIdnr) Then Return CInt(MitarbeiterIdnr)

        '''''''neuen Mitarbeiter anlegen'''
        Dim mitarbeiterInsert As New MySqlCommand("Insert into `ofmitarbeiter` (Name) values(@Name) ")
        mitarbeiterInsert.Connection = IntraSell_DLL.FunctionsDB.CurrentDB
        mitarbeiterInsert.Parameters.AddWithValue("Name", azPerson.name)
        mitarbeiterInsert.ExecuteNonQuery()

        ' The new idnr comes from the insert, as the LIKE lookup above may not match every name.
        Return CInt(mitarbeiterInsert.LastInsertedId)
    End Function

    Private Sub AZImportieren_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            Cursor = Cursors.WaitCursor

            Dim aktDatum = Now
            TextBoxJahr.Text = aktDatum.Year
            TextBoxMonat.Text = aktDatum.Month

            Dim VIP_restaurant_id = (New ClassSettings).Read("VIP_restaurant_id")
            LabelMandant.Text = VIP_restaurant_id

        Catch ex As Exception
            ' Load errors are not reported; the cursor is reset here and again after the Try.
            Cursor = Cursors.Default
        End Try
        Cursor = Cursors.Default
    End Sub
End Class
