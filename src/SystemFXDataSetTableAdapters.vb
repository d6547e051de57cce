Imports System.IO
Imports Mono.Data.Sqlite

Namespace SystemFXDataSetTableAdapters

    ''' <summary>
    ''' What the table adapters share: each fills its table of SystemFXDataSet from the database
    ''' that My.Settings.SystemFXConnectionString names, and saves the table's changes back.
    ''' </summary>
    Public MustInherit Class SystemFXTableAdapter
        Inherits System.ComponentModel.Component

        ''' <summary>
        ''' tableName serves twice: it builds the SELECT that the command builder turns into INSERT,
        ''' UPDATE and DELETE, and it finds the table inside a dataset in Update(dataSet). keyColumn
        ''' names the column that RowUpdated and NumberNewRows work on.
        ''' </summary>
        Private ReadOnly tableName As String
        Private ReadOnly keyColumn As String
        ''' <summary>
        ''' The default of True makes Fill replace the table's rows rather than merge the database
        ''' rows into those already there.
        ''' </summary>
        Private _clearBeforeFill As Boolean = True

        Protected Sub New(ByVal tableName As String, ByVal keyColumn As String)
            Me.tableName = tableName
            Me.keyColumn = keyColumn
        End Sub

        Public Property ClearBeforeFill() As Boolean
            Get
                Return _clearBeforeFill
            End Get
            Set(ByVal value As Boolean)
                _clearBeforeFill = value
            End Set
        End Property

        ''' <summary>Opens the database, creating it from the schema SystemFX.sql when the file is not there yet.</summary>
        Private Shared Function OpenConnection() As SqliteConnection
            Dim connection As New SqliteConnection(My.Settings.SystemFXConnectionString)
            ' The file is checked before Open because opening an SQLite connection creates a
            ' missing database file. After Open, the check could no longer tell a new database
            ' from an existing one.
            Dim isNew As Boolean = Not File.Exists(DatabaseFile(connection.ConnectionString))
            connection.Open()
            If isNew Then
                ' The schema script runs only for a file that this call has just created. The
                ' resource name must match exactly: GetManifestResourceStream gives Nothing for an
                ' unknown name, and the StreamReader then throws.
                Using schema As New StreamReader(GetType(SystemFXTableAdapter).Assembly.GetManifestResourceStream("SystemFX.sql"))
                    Using command As SqliteCommand = connection.CreateCommand()
                        command.CommandText = schema.ReadToEnd()
                        command.ExecuteNonQuery()
                    End Using
                End Using
            End If
            Return connection
        End Function

        Private Shared Function DatabaseFile(ByVal connectionString As String) As String
            ' The DbConnectionStringBuilder indexer throws when the connection string has no Data
            ' Source key, so the setting must name the file that way.
            Dim builder As New System.Data.Common.DbConnectionStringBuilder()
            builder.ConnectionString = connectionString
            ' |DataDirectory| is swapped for the program's base directory. For example,
            ' "|DataDirectory|SystemFX.db" becomes that directory followed by SystemFX.db, since
            ' BaseDirectory normally ends with a separator.
            Return Replace(CStr(builder("Data Source")), "|DataDirectory|", AppDomain.CurrentDomain.BaseDirectory)
        End Function

        Private Function NewAdapter(ByVal connection As SqliteConnection) As SqliteDataAdapter
            ' The command builder derives its UPDATE and DELETE commands from the key of this
            ' SELECT's result. A table without a primary key makes GetUpdateCommand and
            ' GetDeleteCommand throw.
            Dim adapter As New SqliteDataAdapter("SELECT * FROM [" & tableName & "]", connection)
            Dim builder As New SqliteCommandBuilder(adapter)
            ' OverwriteChanges puts only the key in the WHERE clause. An update therefore
            ' overwrites the stored row instead of failing when other columns changed in the
            ' database meanwhile.
            builder.ConflictOption = ConflictOption.OverwriteChanges
            ' The commands are built now, while the connection is open, because the builder reads
            ' the table's schema through it.
            adapter.InsertCommand = builder.GetInsertCommand()
            adapter.UpdateCommand = builder.GetUpdateCommand()
            adapter.DeleteCommand = builder.GetDeleteCommand()
            ' RowUpdated runs after each row is sent, on the same open connection. That is what
            ' lets it read the key the insert produced.
            AddHandler adapter.RowUpdated, AddressOf RowUpdated
            Return adapter
        End Function

        ''' <summary>A new row receives the key the database gave it.</summary>
        Private Sub RowUpdated(ByVal sender As Object, ByVal e As System.Data.Common.RowUpdatedEventArgs)
            ' Only successful inserts have a new key to read; updates, deletes and failed rows are
            ' left alone.
            If e.StatementType <> StatementType.Insert OrElse e.Errors IsNot Nothing Then Return
            Using command As SqliteCommand = CType(e.Command.Connection, SqliteConnection).CreateCommand()
                ' last_insert_rowid() is kept per connection. It gives the rowid of the insert
                ' just run on this connection, which is why the command is created on
                ' e.Command.Connection.
                command.CommandText = "SELECT last_insert_rowid()"
                ' The key column may be read-only in the typed table, so the flag is lifted for
                ' the assignment and put back as it was.
                Dim readOnlyKey As Boolean = e.Row.Table.Columns(keyColumn).ReadOnly
                e.Row.Table.Columns(keyColumn).ReadOnly = False
                e.Row(keyColumn) = command.ExecuteScalar()
                e.Row.Table.Columns(keyColumn).ReadOnly = readOnlyKey
            End Using
        End Sub

        ''' <summary>New rows are numbered down from -1 until the database gives them their key.</summary>
        Private Sub NumberNewRows(ByVal dataTable As DataTable)
            ' With seed and step at -1, new rows get keys -1, -2, -3 and so on, which cannot clash
            ' with the positive keys loaded from the database. RowUpdated later overwrites them
            ' with the real keys. Fill and Update both set this, since either may see the table
            ' first.
            dataTable.Columns(keyColumn).AutoIncrementStep = -1
            dataTable.Columns(keyColumn).AutoIncrementSeed = -1
        End Sub

        ''' <summary>Fills the adapter's table with the rows of the database.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            NumberNewRows(dataTable)
            If ClearBeforeFill Then dataTable.Clear()
            Using connection As SqliteConnection = OpenConnection()
                ' A new adapter and connection are made for each call, and the connection closes
                ' when the Using ends. Fill returns the number of rows it loaded.
                Return NewAdapter(connection).Fill(dataTable)
            End Using
        End Function

        ''' <summary>Saves the changes of the adapter's table.</summary>
        Public Function Update(ByVal dataTable As DataTable) As Integer
            NumberNewRows(dataTable)
            Using connection As SqliteConnection = OpenConnection()
                ' Rows are sent in the adapter's order, and RowUpdated fixes each inserted row's
                ' key as it goes. The result is the number of rows the database changed.
                Return NewAdapter(connection).Update(dataTable)
            End Using
        End Function

        ''' <summary>Saves the changes of this adapter's table in the dataset.</summary>
        Public Function Update(ByVal dataSet As SystemFXDataSet) As Integer
            ' The dataset table must bear exactly the name given to the constructor. The
            ' DataTableCollection indexer gives Nothing for an unknown name.
            Return Update(dataSet.Tables(tableName))
        End Function
    End Class

    ''' <summary>
    ''' Each adapter below differs only in the table it reads and the column that holds that table's
    ''' database-assigned key.
    ''' </summary>
    Public Class TickersTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("Tickers", "RecID")
        End Sub
    End Class

    Public Class HistoryTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("History", "ID")
        End Sub
    End Class

    Public Class FXHistoryTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("FXHistory", "ID")
        End Sub
    End Class

    Public Class SettingsTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("Settings", "RecID")
        End Sub
    End Class

    Public Class SysSetupTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("SysSetup", "ID")
        End Sub
    End Class

    Public Class DrawingSettingsTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("DrawingSettings", "RecID")
        End Sub
    End Class

    Public Class SavedSettingsTableAdapter
        Inherits SystemFXTableAdapter

        Public Sub New()
            MyBase.New("SavedSettings", "RecID")
        End Sub
    End Class

End Namespace
