Imports MySql.Data.MySqlClient
Imports IntraSell_DLL

''' <summary>
''' Typed DataSet of the working-time recording, in the shape of the generator's code, with the
''' tables, rows and members that the forms use.
''' </summary>
Partial Public Class dsArbeitszeiterfassung
    Inherits DataSet

    ''' <summary>
    ''' The four tables are added under the TableNames given to their base constructors, and the
    ''' properties below find them again by those names, which use hyphens where the class names use
    ''' underscores.
    ''' </summary>
    Public Sub New()
        DataSetName = "dsArbeitszeiterfassung"
        Tables.Add(New _ofmitarbeiter_arbeitszeitDataTable)
        Tables.Add(New _ofmitarbeiter_wochenplanDataTable)
        Tables.Add(New ofmitarbeiterDataTable)
        Tables.Add(New WochenplanDataTable)
    End Sub

    Public ReadOnly Property _ofmitarbeiter_arbeitszeit As _ofmitarbeiter_arbeitszeitDataTable
        Get
            ' Tables(name) returns a plain DataTable, which is converted to the typed table on
            ' return; this works because the instance added in New is of that type.
            Return Tables("ofmitarbeiter-arbeitszeit")
        End Get
    End Property

    Public ReadOnly Property _ofmitarbeiter_wochenplan As _ofmitarbeiter_wochenplanDataTable
        Get
            Return Tables("ofmitarbeiter-wochenplan")
        End Get
    End Property

    Public ReadOnly Property ofmitarbeiter As ofmitarbeiterDataTable
        Get
            Return Tables("ofmitarbeiter")
        End Get
    End Property

    Public ReadOnly Property Wochenplan As WochenplanDataTable
        Get
            Return Tables("Wochenplan")
        End Get
    End Property

    ''' <summary>Base of the typed tables: their name and columns, given as pairs of name and type.</summary>
    Public MustInherit Class TypedTable(Of TRow As DataRow)
        Inherits TypedTableBase(Of TRow)

        ''' <summary>
        ''' The columns come as pairs of name and type: ("Id", GetType(Integer), "Datum",
        ''' GetType(Date)) gives i = 0 and i = 2. An odd count makes columns(i + 1) run past the end
        ''' of the array.
        ''' </summary>
        Protected Sub New(name As String, ParamArray columns As Object())
            TableName = name
            For i = 0 To columns.Length - 1 Step 2
                Me.Columns.Add(columns(i), columns(i + 1))
            Next
        End Sub

        ''' <summary>
        ''' GetRowType and each table's NewRowFromBuilder together make the table create the typed
        ''' row class, so its Rows can be cast to that class.
        ''' </summary>
        Protected Overrides Function GetRowType() As Type
            Return GetType(TRow)
        End Function
    End Class

    ''' <summary>Base of the typed rows: a column's value, which throws on a null value as generated rows do.</summary>
    Public MustInherit Class TypedRow
        Inherits DataRow

        Protected Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' The typed properties read their columns through here. A null column throws rather than
        ''' returning a default, so callers check the IsXNull functions first where a column may be
        ''' empty. The Object returned is converted to the property's type when the property returns
        ''' it.
        ''' </summary>
        Protected Function Wert(column As String) As Object
            If IsNull(column) Then Throw New StrongTypingException("The value for column '" & column & "' in table '" & Table.TableName & "' is DBNull.", Nothing)
            Return Me(column)
        End Function
    End Class

    ''' <summary>One row per employee and day; IstStunden is worked out by the query.</summary>
    Public Class _ofmitarbeiter_arbeitszeitDataTable
        Inherits TypedTable(Of _ofmitarbeiter_arbeitszeitRow)

        Public Sub New()
            ' IstStunden is not stored in the table. Fill computes it in its SELECT, and Spalten
            ' leaves it out, so Update never writes it.
            MyBase.New("ofmitarbeiter-arbeitszeit", "Id", GetType(Integer), "MitarbeiterIdnr", GetType(Integer), "Datum", GetType(Date),
                       "Start", GetType(TimeSpan), "Ende", GetType(TimeSpan), "Pause", GetType(Integer),
                       "Start2", GetType(TimeSpan), "Ende2", GetType(TimeSpan), "Pause2", GetType(Integer),
                       "Art", GetType(String), "SollStunden", GetType(Decimal), "IstStunden", GetType(Decimal),
                       "ErfasstAm", GetType(Date), "Notiz", GetType(String))
            ' Read-only, so that the form cannot edit a value that only the query computes.
            Columns("IstStunden").ReadOnly = True
        End Sub

        ''' <summary>
        ''' This is called by the DataTable whenever it builds a row, whether for NewRow or for an
        ''' adapter's Fill.
        ''' </summary>
        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New _ofmitarbeiter_arbeitszeitRow(builder)
        End Function
    End Class

    Public Class _ofmitarbeiter_arbeitszeitRow
        Inherits TypedRow

        ''' <summary>
        ''' The constructor is Friend, so rows are created only through their table's
        ''' NewRowFromBuilder.
        ''' </summary>
        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' MitarbeiterIdnr and Datum have no setter here, but Update still writes them from the
        ''' row's columns.
        ''' </summary>
        Public ReadOnly Property MitarbeiterIdnr As Integer
            Get
                Return Wert("MitarbeiterIdnr")
            End Get
        End Property

        Public ReadOnly Property Datum As Date
            Get
                Return Wert("Datum")
            End Get
        End Property

        ''' <summary>
        ''' The setters write the column directly. None of them can set a column back to DBNull;
        ''' that needs the row's indexer.
        ''' </summary>
        Public Property Start As TimeSpan
            Get
                Return Wert("Start")
            End Get
            Set(value As TimeSpan)
                Me("Start") = value
            End Set
        End Property

        Public Property Ende As TimeSpan
            Get
                Return Wert("Ende")
            End Get
            Set(value As TimeSpan)
                Me("Ende") = value
            End Set
        End Property

        Public Property Pause As Integer
            Get
                Return Wert("Pause")
            End Get
            Set(value As Integer)
                Me("Pause") = value
            End Set
        End Property

        Public Property Start2 As TimeSpan
            Get
                Return Wert("Start2")
            End Get
            Set(value As TimeSpan)
                Me("Start2") = value
            End Set
        End Property

        Public Property Ende2 As TimeSpan
            Get
                Return Wert("Ende2")
            End Get
            Set(value As TimeSpan)
                Me("Ende2") = value
            End Set
        End Property

        Public Property Pause2 As Integer
            Get
                Return Wert("Pause2")
            End Get
            Set(value As Integer)
                Me("Pause2") = value
            End Set
        End Property

        Public Property Art As String
            Get
                Return Wert("Art")
            End Get
            Set(value As String)
                Me("Art") = value
            End Set
        End Property

        Public Property SollStunden As Decimal
            Get
                Return Wert("SollStunden")
            End Get
            Set(value As Decimal)
                Me("SollStunden") = value
            End Set
        End Property
    End Class

    ''' <summary>One row per employee and weekday (1 Monday to 7 Sunday).</summary>
    Public Class _ofmitarbeiter_wochenplanDataTable
        Inherits TypedTable(Of _ofmitarbeiter_wochenplanRow)

        ''' <summary>
        ''' Unlike the working-time table, this one has no computed IstStunden. Its rows are read
        ''' only, through the ReadOnly properties below.
        ''' </summary>
        Public Sub New()
            MyBase.New("ofmitarbeiter-wochenplan", "Id", GetType(Integer), "MitarbeiterIdnr", GetType(Integer), "Wochentag", GetType(Integer),
                       "Start", GetType(TimeSpan), "Ende", GetType(TimeSpan), "Pause", GetType(Integer),
                       "Start2", GetType(TimeSpan), "Ende2", GetType(TimeSpan), "Pause2", GetType(Integer),
                       "Art", GetType(String), "SollStunden", GetType(Decimal), "ErfasstAm", GetType(Date), "Notiz", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New _ofmitarbeiter_wochenplanRow(builder)
        End Function
    End Class

    Public Class _ofmitarbeiter_wochenplanRow
        Inherits TypedRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        ''' <summary>
        ''' Any of these getters throws StrongTypingException on an empty field. A weekday plan may
        ''' leave the second shift or a pause empty, which is why the IsXNull functions follow.
        ''' </summary>
        Public ReadOnly Property Start As TimeSpan
            Get
                Return Wert("Start")
            End Get
        End Property

        Public ReadOnly Property Ende As TimeSpan
            Get
                Return Wert("Ende")
            End Get
        End Property

        Public ReadOnly Property Pause As Integer
            Get
                Return Wert("Pause")
            End Get
        End Property

        Public ReadOnly Property Start2 As TimeSpan
            Get
                Return Wert("Start2")
            End Get
        End Property

        Public ReadOnly Property Ende2 As TimeSpan
            Get
                Return Wert("Ende2")
            End Get
        End Property

        Public ReadOnly Property Pause2 As Integer
            Get
                Return Wert("Pause2")
            End Get
        End Property

        ''' <summary>
        ''' These functions let a caller test a column before reading its property, which would
        ''' throw on DBNull.
        ''' </summary>
        Public Function IsStartNull() As Boolean
            Return IsNull("Start")
        End Function

        Public Function IsEndeNull() As Boolean
            Return IsNull("Ende")
        End Function

        Public Function IsPauseNull() As Boolean
            Return IsNull("Pause")
        End Function

        Public Function IsStart2Null() As Boolean
            Return IsNull("Start2")
        End Function

        Public Function IsEnde2Null() As Boolean
            Return IsNull("Ende2")
        End Function

        Public Function IsPause2Null() As Boolean
            Return IsNull("Pause2")
        End Function
    End Class

    Public Class ofmitarbeiterDataTable
        Inherits TypedTable(Of ofmitarbeiterRow)

        ''' <summary>
        ''' The employee table has only the four columns that both ofmitarbeiterTableAdapter queries
        ''' select.
        ''' </summary>
        Public Sub New()
            MyBase.New("ofmitarbeiter", "IDNR", GetType(Integer), "Name", GetType(String), "Vorname", GetType(String), "Position", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New ofmitarbeiterRow(builder)
        End Function
    End Class

    Public Class ofmitarbeiterRow
        Inherits TypedRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub

        Public ReadOnly Property IDNR As Integer
            Get
                Return Wert("IDNR")
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return Wert("Name")
            End Get
        End Property

        Public ReadOnly Property Vorname As String
            Get
                Return Wert("Vorname")
            End Get
        End Property
    End Class

    ''' <summary>The roster: the working-time rows of one month of the employees of one position, with their names.</summary>
    Public Class WochenplanDataTable
        Inherits TypedTable(Of WochenplanRow)

        ''' <summary>
        ''' The columns follow the select list of WochenplanTableAdapter.Fill, so the JOIN's result
        ''' fills them by name.
        ''' </summary>
        Public Sub New()
            MyBase.New("Wochenplan", "Datum", GetType(Date), "Name", GetType(String), "Vorname", GetType(String),
                       "Start", GetType(TimeSpan), "Ende", GetType(TimeSpan), "Pause", GetType(Integer),
                       "Start2", GetType(TimeSpan), "Ende2", GetType(TimeSpan), "Pause2", GetType(Integer), "Art", GetType(String))
        End Sub

        Protected Overrides Function NewRowFromBuilder(builder As DataRowBuilder) As DataRow
            Return New WochenplanRow(builder)
        End Function
    End Class

    ''' <summary>
    ''' This row type has no typed properties, so its values are read through the indexer or by
    ''' binding.
    ''' </summary>
    Public Class WochenplanRow
        Inherits TypedRow

        Friend Sub New(builder As DataRowBuilder)
            MyBase.New(builder)
        End Sub
    End Class

End Class

Namespace dsArbeitszeiterfassungTableAdapters

    ''' <summary>Base of the TableAdapters: the connection, ClearBeforeFill and the fill of a query.</summary>
    Public MustInherit Class TableAdapterBase
        Inherits ComponentModel.Component

        ''' <summary>
        ''' This stays Nothing until the Connection getter first runs or a caller sets a connection.
        ''' </summary>
        Private _connection As MySqlConnection

        ''' <summary>
        ''' With True, FillTable empties the table before each fill. With False, rows are appended,
        ''' and because these tables define no primary key, a second fill of the same query
        ''' duplicates them.
        ''' </summary>
        Public Property ClearBeforeFill As Boolean = True

        ''' <summary>Until a caller sets another, a connection to the intrasell_daten_2_ConnectionString setting.</summary>
        Public Property Connection As MySqlConnection
            Get
                ' A new connection is created on first use from the settings file, apart from
                ' FunctionsDB.CurrentDB. It is not opened here; the data adapter opens and closes
                ' a closed connection around Fill and Update.
                If _connection Is Nothing Then _connection = New MySqlConnection(New ClassSettings().Read("intrasell_daten_2_ConnectionString"))
                Return _connection
            End Get
            Set(value As MySqlConnection)
                _connection = value
            End Set
        End Property

        ''' <summary>Fills the table with the query's rows; parameters come as pairs of name and value.</summary>
        Protected Function FillTable(table As DataTable, sql As String, ParamArray parameters As Object()) As Integer
            ' The parameters come as pairs of name and value, named without the @ that the SQL
            ' uses, for example ("Jahr", 2, "Monat", 5).
            Dim command As New MySqlCommand(sql, Connection)
            For i = 0 To parameters.Length - 1 Step 2
                command.Parameters.AddWithValue(parameters(i), parameters(i + 1))
            Next
            ' The table is cleared only after the parameters are bound, so a missing value in the
            ' pairs throws before the table loses its rows.
            If ClearBeforeFill Then table.Clear()
            Using adapter As New MySqlDataAdapter(command)
                ' The count returned is the number of rows that Fill added.
                Return adapter.Fill(table)
            End Using
        End Function
    End Class

    Public Class ofmitarbeiter_arbeitszeitTableAdapter
        Inherits TableAdapterBase

        ''' <summary>The columns that Update writes.</summary>
        Private Shared ReadOnly Spalten As String() = {"MitarbeiterIdnr", "Datum", "Start", "Ende", "Pause", "Start2", "Ende2", "Pause2", "Art", "SollStunden", "Notiz"}

        ''' <summary>One employee's rows of one month by date; IstStunden by the rule of the weekly plan's SollStunden.</summary>
        Public Function Fill(table As dsArbeitszeiterfassung._ofmitarbeiter_arbeitszeitDataTable, jahr As Integer, monat As Integer, mitarbeiterIdnr As Integer) As Integer
            ' IstStunden works out as hours of the first shift minus its pause in minutes, plus
            ' the same for the second shift, rounded to two places. For example, 08:00–12:00 with
            ' a 30-minute pause plus 13:00–17:00 with no pause gives 4 − 0.5 + 4 − 0 = 7.5. If
            ' Start or Ende is null, that shift's span counts as 0; an empty second shift gives 4
            ' − 0.5 = 3.5.
            Return FillTable(table, "SELECT *, ROUND(IFNULL(TIME_TO_SEC(Ende) - TIME_TO_SEC(Start), 0) / 3600 - IFNULL(Pause, 0) / 60
                + IFNULL(TIME_TO_SEC(Ende2) - TIME_TO_SEC(Start2), 0) / 3600 - IFNULL(Pause2, 0) / 60, 2) AS IstStunden
                FROM `ofmitarbeiter-arbeitszeit` WHERE YEAR(Datum) = @Jahr AND MONTH(Datum) = @Monat AND MitarbeiterIdnr = @Idnr ORDER BY Datum",
                "Jahr", jahr, "Monat", monat, "Idnr", mitarbeiterIdnr)
        End Function

        ''' <summary>Writes the rows changed, added and deleted since the last fill.</summary>
        Public Function Update(dataSet As dsArbeitszeiterfassung) As Integer
            ' The adapter sends each row by its RowState: Added rows go through InsertCommand,
            ' Modified rows through UpdateCommand and Deleted rows through DeleteCommand.
            ' Unchanged rows are skipped.
            Using adapter As New MySqlDataAdapter
                ' This builds "INSERT INTO … (MitarbeiterIdnr, Datum, …) VALUES (@MitarbeiterIdnr,
                ' @Datum, …)". The join uses ", @" and the SQL adds the first @ itself. Id is not
                ' sent, so the database supplies it.
                adapter.InsertCommand = Befehl("INSERT INTO `ofmitarbeiter-arbeitszeit` (" & String.Join(", ", Spalten) & ") VALUES (@" & String.Join(", @", Spalten) & ")", Spalten)
                ' This builds "SET MitarbeiterIdnr = @MitarbeiterIdnr, …" and appends Id to the
                ' parameters, so that the WHERE clause matches the row's own Id.
                adapter.UpdateCommand = Befehl("UPDATE `ofmitarbeiter-arbeitszeit` SET " & String.Join(", ", Spalten.Select(Function(s) s & " = @" & s)) & " WHERE Id = @Id", Spalten.Concat({"Id"}))
                adapter.DeleteCommand = Befehl("DELETE FROM `ofmitarbeiter-arbeitszeit` WHERE Id = @Id", {"Id"})
                ' Only the working-time table is written. The return value is the adapter's count
                ' of rows changed, and afterwards the adapter accepts the rows' changes, so a
                ' second Update sends nothing.
                Return adapter.Update(dataSet._ofmitarbeiter_arbeitszeit)
            End Using
        End Function

        ''' <summary>A command whose parameters take the values of the row's columns.</summary>
        Private Function Befehl(sql As String, spaltenNamen As IEnumerable(Of String)) As MySqlCommand
            ' Every command uses the same lazily created Connection as the fills.
            Dim command As New MySqlCommand(sql, Connection)
            For Each spalte In spaltenNamen
                ' A parameter carries no value of its own. At Update time the adapter copies it
                ' from the row's column named in SourceColumn, which is why these names must match
                ' the DataTable's columns.
                command.Parameters.Add(New MySqlParameter With {.ParameterName = "@" & spalte, .SourceColumn = spalte})
            Next
            Return command
        End Function
    End Class

    Public Class ofmitarbeiter_wochenplanTableAdapter
        Inherits TableAdapterBase

        Public Function Fill(table As dsArbeitszeiterfassung._ofmitarbeiter_wochenplanDataTable) As Integer
            ' This loads every employee's weekday plans, grouped by employee and then in weekday
            ' order.
            Return FillTable(table, "SELECT * FROM `ofmitarbeiter-wochenplan` ORDER BY MitarbeiterIdnr, Wochentag")
        End Function

        Public Function FillBy(table As dsArbeitszeiterfassung._ofmitarbeiter_wochenplanDataTable, mitarbeiterIdnr As Integer, wochentag As Integer) As Integer
            ' This loads the plan of one employee for one weekday (1 for Monday to 7 for Sunday).
            ' With ClearBeforeFill left True, the table then holds only that employee's entry.
            Return FillTable(table, "SELECT * FROM `ofmitarbeiter-wochenplan` WHERE MitarbeiterIdnr = @Idnr AND Wochentag = @Wochentag",
                             "Idnr", mitarbeiterIdnr, "Wochentag", wochentag)
        End Function
    End Class

    Public Class ofmitarbeiterTableAdapter
        Inherits TableAdapterBase

        Public Function Fill(table As dsArbeitszeiterfassung.ofmitarbeiterDataTable) As Integer
            ' This loads all employees ordered by name.
            Return FillTable(table, "SELECT idnr, Name, Vorname, Position FROM ofmitarbeiter ORDER BY Name")
        End Function

        Public Function FillBy(table As dsArbeitszeiterfassung.ofmitarbeiterDataTable, position As String) As Integer
            ' This loads only the employees whose Position equals the given text, ordered by name.
            Return FillTable(table, "SELECT idnr, Name, Vorname, Position FROM ofmitarbeiter WHERE Position = @Position ORDER BY Name", "Position", position)
        End Function
    End Class

    Public Class WochenplanTableAdapter
        Inherits TableAdapterBase

        Public Function Fill(table As dsArbeitszeiterfassung.WochenplanDataTable, jahr As Integer, monat As Integer, position As String) As Integer
            ' Because this is an inner join, a working-time row whose MitarbeiterIdnr has no
            ' matching employee is left out of the roster. Rows are sorted by day first, then by
            ' name.
            Return FillTable(table, "SELECT a.Datum, m.Name, m.Vorname, a.Start, a.Ende, a.Pause, a.Start2, a.Ende2, a.Pause2, a.Art
                FROM `ofmitarbeiter-arbeitszeit` a JOIN ofmitarbeiter m ON m.idnr = a.MitarbeiterIdnr
                WHERE YEAR(a.Datum) = @Jahr AND MONTH(a.Datum) = @Monat AND m.Position = @Position ORDER BY a.Datum, m.Name",
                "Jahr", jahr, "Monat", monat, "Position", position)
        End Function
    End Class

End Namespace
