Imports System.Data.SQLite
Imports Database

Friend Module DataAccess

    ''' <summary>
    ''' The database file sits beside the executable, and this one connection is shared by every
    ''' query in the module.
    ''' </summary>
    Public Connection As New SQLiteConnection("Data Source=" & IO.Path.Combine(IO.Path.GetDirectoryName(GetType(DataAccess).Assembly.Location), "db_Icons.db") & ";Version=3")

    ''' <summary>
    ''' The connection is opened once, when the module is first used, and stays open: every query,
    ''' save and transaction runs on this one open connection.
    ''' </summary>
    Sub New()
        Connection.Open()
    End Sub

#Region " Saving  "

    Public dtPacks As New DataTable With {
           .TableName = "tblPacks"
        }

    Public dtBackgrounds As New DataTable With {
           .TableName = "tblBackgrounds"
        }

    Public dtHistory As New DataTable With {
       .TableName = "tblHistory"
    }

    Public dtIconMerge As New DataTable With {
   .TableName = "tblIconMerge"
}

    Public dtColors As New DataTable With {
           .TableName = "tblColors"
        }

    Public dtIconDetails As New DataTable With {
           .TableName = "tblIconDetails"
        }

    Public dtImages As New DataTable With {
           .TableName = "tblImages"
        }

    Public dtProject As New DataTable With {
           .TableName = "tblProject"
        }

    Public dtProjectDetails As New DataTable With {
           .TableName = "tblProjectDetails"
        }

    Public Adapter0 As New SQLiteDataAdapter

    Public Adapter1 As New SQLiteDataAdapter

    Public Adapter2 As New SQLiteDataAdapter

    Public Adapter3 As New SQLiteDataAdapter

    Public Adapter4 As New SQLiteDataAdapter

    Public Adapter5 As New SQLiteDataAdapter

    Public Adapter6 As New SQLiteDataAdapter

    Public Adapter7 As New SQLiteDataAdapter

    Public Adapter8 As New SQLiteDataAdapter

#End Region

#Region " Methods "

    ''' <summary>
    ''' Get table from the Database.
    ''' <para>Example: Dim dt As DataTable = GetData(New DataTable With {.TableName = "tblPacks"})</para>
    ''' </summary>
    ''' <param name="table">DataTable turned to the database table.</param>
    Public Function GetData(table As DataTable) As DataTable

        ' Only the name is kept from the argument. The caller's table stays empty, so callers must
        ' use the returned table.
        table = New DataTable With {.TableName = table.TableName}

        Dim adapter As New SQLiteDataAdapter("Select * From " & table.TableName, Connection)

        Transactions.OpenConnection()

        ' Fill opens a closed connection itself and closes it again afterwards. A connection that
        ' is already open stays open.
        adapter.Fill(table)

        adapter.Dispose()

        Return table

    End Function

    ''' <summary>
    ''' Get table from the Database with the specified value.
    ''' <para>Example: Dim dt2 As DataTable = GetData(New DataTable With {.TableName = "tblPacks"}, "ID <> -1")</para>
    ''' </summary>
    ''' <param name="table">DataTable turned to the database table.</param>
    ''' <param name="condition">Where Condition. Example: ID=1</param>
    Public Function GetData(table As DataTable, condition As String) As DataTable

        table = New DataTable With {.TableName = table.TableName}

        ' The condition goes into the SQL text unchanged, so it must be a valid SQLite expression.
        ' An empty string leaves a bare Where and the query fails.
        Dim adapter As New SQLiteDataAdapter("Select * From " & table.TableName & " Where " & condition, Connection)

        adapter.Fill(table)

        adapter.Dispose()

        Return table

    End Function

    ''' <summary>
    ''' Get table from the Database with the specified value.
    ''' <para>Example: Dim dt3 As DataTable = GetData(New DataTable With {.TableName = "tblPacks"}, "ID <> -1", "Title")</para>
    ''' </summary>
    ''' <param name="table">DataTable turned to the database table.</param>
    ''' <param name="condition">Where Condition. Example: ID=1</param>
    ''' <param name="columns">Column Name</param>
    Public Function GetData(table As DataTable, condition As String, columns As String) As DataTable

        table = New DataTable With {.TableName = table.TableName}

        ' The columns string is a comma-separated list such as "ID, Title", used as given.
        Dim adapter As New SQLiteDataAdapter("Select " & columns & " From " & table.TableName & " Where " & condition, Connection)

        adapter.Fill(table)

        adapter.Dispose()

        Return table

    End Function

    ''' <summary>
    ''' Get table from the Database with the specified value, Column Name and Sort.
    ''' <para>Example: Dim dt4 As DataTable = GetData(New DataTable With {.TableName = "tblPacks"}, "ID <> -1", "Title", "Title Asc")</para>
    ''' </summary>
    ''' <param name="table">DataTable turned to the database table.</param>
    ''' <param name="condition">Where Condition. Example: ID=1</param>
    ''' <param name="columns">Column Name</param>
    ''' <param name="sort">Sort. Example: Title Asc</param>
    Public Function GetData(table As DataTable, condition As String, columns As String, sort As String) As DataTable

        table = New DataTable With {.TableName = table.TableName}

        Dim adapter As New SQLiteDataAdapter("Select " & columns & " From " & table.TableName & " Where " & condition & " Order By " & sort, Connection)

        adapter.Fill(table)

        adapter.Dispose()

        Return table

    End Function

    ''' <summary>
    ''' Get table from the Database with the specified value, Column Name, Sort and Limit.
    ''' <para>Example: Dim dt5 As DataTable = GetData(New DataTable With {.TableName = "tblPacks"}, "ID <> -1", "Title", "ID Desc", 1)</para>
    ''' </summary>
    ''' <param name="table">DataTable turned to the database table.</param>
    ''' <param name="condition">Where Condition. Example: ID=1</param>
    ''' <param name="columns">Column Name</param>
    ''' <param name="sort">Sort. Example: Title Asc</param>
    ''' <param name="limit">Limit</param>
    Public Function GetData(table As DataTable, condition As String, columns As String, sort As String, limit As Integer) As DataTable

        table = New DataTable With {.TableName = table.TableName}

        ' In SQLite a negative limit means no upper bound, and zero returns no rows.
        Dim adapter As New SQLiteDataAdapter("Select " & columns & " From " & table.TableName & " Where " & condition & " Order By " & sort & " Limit " & limit, Connection)

        adapter.Fill(table)

        adapter.Dispose()

        Return table

    End Function

    ''' <summary>
    ''' Save the table to the database.
    ''' <para>Example: SaveData(dt4, daTable)</para>
    ''' </summary>
    ''' <param name="table">DataTable has changes and wants to save to the database.</param>
    ''' <param name="adapter">Adapter the DataTable linked to the database table.</param>
    Public Sub SaveData(table As DataTable, adapter As SQLiteDataAdapter)

        ' The builder derives the commands from the adapter's select. That select must return a
        ' primary key or unique column, or the update and delete commands cannot be built.
        Dim builder As New SQLiteCommandBuilder(adapter)

        adapter.InsertCommand = builder.GetInsertCommand
        adapter.DeleteCommand = builder.GetDeleteCommand
        adapter.UpdateCommand = builder.GetUpdateCommand

        ' Each row is inserted, updated or deleted according to its RowState, and the changes are
        ' then accepted.
        adapter.Update(table)

        builder.Dispose()

        ' The adapter and table are disposed here, so load them again through GetDataRowByID
        ' before saving a second time.
        adapter.Dispose()

        table.Dispose()

    End Sub

    ''' <summary>
    ''' Get a row from the database table by ID.
    ''' <para>Example: GetDataRowByID(dtTable, daTable, 1)</para>
    ''' </summary>
    ''' <param name="table">DataTable turned to the database table.</param>
    ''' <param name="adapter">Adapter the DataTable linked to the database table.</param>
    ''' <param name="id">ID</param>
    Public Sub GetDataRowByID(ByRef table As DataTable, ByRef adapter As SQLiteDataAdapter, id As Integer)

        ' Both are ByRef so the caller gets an adapter whose select matches this table, ready for
        ' SaveData. The adapter is not disposed for that reason.
        table = New DataTable With {.TableName = table.TableName}

        ' An ID with no row leaves the table empty without an error.
        adapter = New SQLiteDataAdapter("Select * From " & table.TableName & " Where ID=" & id, Connection)

        adapter.Fill(table)

    End Sub

    ''' <summary>
    ''' Get a row from the database table by ID.
    ''' <para>Example: GetDataRowByID("tblPacks", pack_id)</para>
    ''' </summary>
    ''' <param name="tableName">Table's Name in the database</param>
    ''' <param name="id">ID</param>
    Public Function GetDataRowByID(tableName As String, id As Integer) As DataRow

        Dim table As New DataTable With {.TableName = tableName}

        table = GetData(table, "ID=" & id)

        ' Nothing when no row has this ID. If IDs repeat, it returns the first row read.
        If table.Rows.Count = 0 Then Return Nothing

        Return table.Rows(0)

    End Function

    ''' <summary>
    ''' Get a value of a cell from the database table by ID.
    ''' <para>Example: GetDataCellByID("tblPacks", pack_id, "Title")</para>
    ''' </summary>
    ''' <param name="tableName">Table's Name in the database</param>
    ''' <param name="id">ID</param>
    ''' <param name="columnName">Column name</param>
    Public Function GetDataCellByID(tableName As String, id As Integer, columnName As String) As Object

        Dim table As New DataTable With {.TableName = tableName}

        table = GetData(table, "ID=" & id)

        ' A null cell comes back as DBNull.Value, and an unknown column name throws.
        Return table.Rows(0)(columnName)

    End Function

#End Region

End Module
