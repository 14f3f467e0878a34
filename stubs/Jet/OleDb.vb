' Stand-in for System.Data.OleDb with the Microsoft.Jet.OLEDB.4.0 provider, which Mono does not
' implement (OleDbConnection.Open throws NotImplementedException) and for which there is no Jet
' engine here. These classes, compiled into the program, take the place of System.Data's classes of
' the same names and hand the work to SQLite through Mono.Data.Sqlite. JetSql.vb turns Jet's SQL
' into SQLite's. Only the members the program calls are here.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        ''' <summary>The table where the file keeps its database password.</summary>
        Friend Const PASSWORDTABLE As String = "JetDatabasePassword"
        Friend Const DUPLICATEMESSAGE As String = "The changes you requested to the table were not successful because they would create duplicate values in the index, primary key, or relationship. Change the data in the field or fields that contain duplicate data, remove the index, or redefine the index to permit duplicate entries and try again."
        Public Property ConnectionString As String
        Friend connSqlite As SqliteConnection

        Public Sub New(ByVal strConnectionString As String)
            ConnectionString = strConnectionString
        End Sub

        ''' <summary>Data Source, its "\" mapped to this system's separator.</summary>
        Friend ReadOnly Property strFilePath As String
            Get
                Return fcnSetting("Data Source").Replace("\"c, IO.Path.DirectorySeparatorChar)
            End Get
        End Property
        Friend ReadOnly Property strPassword As String
            Get
                Return fcnSetting("Jet OLEDB:Database Password")
            End Get
        End Property
        ''' <summary>
        ''' Values are split at each ';' with no quoting and are not trimmed, and Provider is never
        ''' read, unlike ADO.NET's connection-string parsing, which honours quoted values and trims
        ''' them.
        ''' </summary>
        Private Function fcnSetting(ByVal strName As String) As String
            For Each strPart As String In ConnectionString.Split(";"c)
                Dim iEquals As Integer = strPart.IndexOf("="c)
                If iEquals > 0 AndAlso String.Equals(strPart.Substring(0, iEquals).Trim, strName, StringComparison.OrdinalIgnoreCase) Then
                    Return strPart.Substring(iEquals + 1)
                End If
            Next
            Return ""
        End Function

        Public ReadOnly Property State As ConnectionState
            Get
                Return If(connSqlite Is Nothing, ConnectionState.Closed, connSqlite.State)
            End Get
        End Property

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetIsNumeric))
        End Sub

        Friend Sub subOpenFile()
            connSqlite = New SqliteConnection("Data Source=" & strFilePath & ";Version=3")
            connSqlite.Open()
        End Sub

        ''' <summary>
        ''' Opens an existing file. A file with a password opens only with that password.
        ''' </summary>
        Public Sub Open()
            ' A missing file gives FileNotFoundException here, where the Jet provider raises an
            ' OleDbException.
            If Not IO.File.Exists(strFilePath) Then Throw New IO.FileNotFoundException("Could not find file '" & strFilePath & "'.")
            ' There is no check for a connection that is already open, where ADO.NET's Open throws
            ' InvalidOperationException.
            subOpenFile()
            Dim strStoredPassword As String = fcnStoredPassword()
            If strStoredPassword <> "" AndAlso strStoredPassword <> strPassword Then
                Close()
                ' The real provider raises an OleDbException with this message.
                Throw New InvalidOperationException("Not a valid password.")
            End If
        End Sub

        Friend Function fcnStoredPassword() As String
            If fcnQuerySqlite("SELECT name FROM sqlite_master WHERE name=?", PASSWORDTABLE).Rows.Count = 0 Then Return ""
            Return fcnQuerySqlite("SELECT Password FROM " & PASSWORDTABLE).Rows(0)(0).ToString
        End Function

        Public Sub Close()
            If connSqlite IsNot Nothing Then connSqlite.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub

        ''' <summary>Runs SQLite's own SQL with positional values.</summary>
        Friend Function fcnExecuteSqlite(ByVal strSql As String, ByVal ParamArray objValues() As Object) As Integer
            Using cmdSqlite As SqliteCommand = fcnNewSqliteCommand(strSql, objValues)
                Return fcnRunSqlite(AddressOf cmdSqlite.ExecuteNonQuery)
            End Using
        End Function

        Friend Function fcnQuerySqlite(ByVal strSql As String, ByVal ParamArray objValues() As Object) As DataTable
            Dim datatblResult As New DataTable
            Using cmdSqlite As SqliteCommand = fcnNewSqliteCommand(strSql, objValues), adapterSqlite As New SqliteDataAdapter(cmdSqlite)
                adapterSqlite.Fill(datatblResult)
            End Using
            Return datatblResult
        End Function

        Friend Function fcnNewSqliteCommand(ByVal strSql As String, ByVal objValues As IEnumerable(Of Object)) As SqliteCommand
            Dim cmdSqlite As New SqliteCommand(strSql, connSqlite)
            For Each objValue As Object In objValues
                cmdSqlite.Parameters.Add(New SqliteParameter With {.Value = If(objValue, DBNull.Value)})
            Next
            Return cmdSqlite
        End Function

        ''' <summary>Runs a change in SQLite, a duplicate key reported in Jet's words.</summary>
        Friend Shared Function fcnRunSqlite(ByVal fcnChange As Func(Of Integer)) As Integer
            Try
                Return fcnChange()
            Catch ex As SqliteException When ex.Message.Contains("UNIQUE")
                ' Jet reports this message as an OleDbException, not an InvalidOperationException.
                Throw New InvalidOperationException(DUPLICATEMESSAGE, ex)
            End Try
        End Function

        ''' <summary>
        ''' Fills the table with the query's rows, its columns named as Jet names them: by the field's
        ''' own name, and where two columns share it, each as Table.Field. A name the query gave
        ''' itself stays.
        ''' </summary>
        Friend Function fcnFill(ByVal cmdJet As OleDbCommand, ByVal datatblFill As DataTable) As Integer
            Dim lstAliases As New List(Of String)
            Dim iRows As Integer = 0
            Using cmdSqlite As SqliteCommand = JetSql.fcnCommand(Me, cmdJet, lstAliases), readerSqlite As SqliteDataReader = cmdSqlite.ExecuteReader()
                Dim datatblSchema As DataTable = readerSqlite.GetSchemaTable()
                Dim strOwnNames(readerSqlite.FieldCount - 1) As String
                For i As Integer = 0 To readerSqlite.FieldCount - 1
                    strOwnNames(i) = readerSqlite.GetName(i)
                    If Not lstAliases.Contains(strOwnNames(i)) Then strOwnNames(i) = strOwnNames(i).Substring(strOwnNames(i).LastIndexOf("."c) + 1)
                Next
                Dim strNames() As String = CType(strOwnNames.Clone, String())
                For i As Integer = 0 To readerSqlite.FieldCount - 1
                    Dim strOwnName As String = strOwnNames(i)
                    If Not lstAliases.Contains(readerSqlite.GetName(i)) AndAlso strOwnNames.Count(Function(strName) strName = strOwnName) > 1 Then
                        strNames(i) = If(readerSqlite.GetName(i).Contains("."), readerSqlite.GetName(i), datatblSchema.Rows(i)("BaseTableName").ToString & "." & strOwnName)
                    End If
                Next
                For i As Integer = 0 To readerSqlite.FieldCount - 1
                    If Not datatblFill.Columns.Contains(strNames(i)) Then datatblFill.Columns.Add(strNames(i), readerSqlite.GetFieldType(i))
                Next
                Do While readerSqlite.Read()
                    Dim datarowNew As DataRow = datatblFill.NewRow
                    For i As Integer = 0 To readerSqlite.FieldCount - 1
                        datarowNew(strNames(i)) = readerSqlite.GetValue(i)
                    Next
                    ' Rows are always appended: ADO.NET's Fill instead refreshes an existing row
                    ' whose primary key matches, whereas here such a row fails the table's key
                    ' constraint.
                    datatblFill.Rows.Add(datarowNew)
                    datarowNew.AcceptChanges()
                    iRows += 1
                Loop
            End Using
            Return iRows
        End Function
    End Class

    Public Class OleDbParameter
        Public Property Value As Object
    End Class

    ''' <summary>Jet binds parameters by position; their names are not used.</summary>
    Public Class OleDbParameterCollection
        Inherits List(Of OleDbParameter)

        Public Function AddWithValue(ByVal parameterName As String, ByVal value As Object) As OleDbParameter
            Dim paramNew As New OleDbParameter With {.Value = value}
            Add(paramNew)
            Return paramNew
        End Function
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Public Property CommandText As String
        Public Property Connection As OleDbConnection
        Public ReadOnly Property Parameters As New OleDbParameterCollection

        Public Sub New()
        End Sub
        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            CommandText = cmdText
            Me.Connection = connection
        End Sub

        Public Function ExecuteNonQuery() As Integer
            Return JetSql.fcnExecute(Connection, Me)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub
        Public Sub New(ByVal selectCommandText As String, ByVal selectConnection As OleDbConnection)
            SelectCommand = New OleDbCommand(selectCommandText, selectConnection)
        End Sub
        Public Sub New(ByVal selectCommand As OleDbCommand)
            Me.SelectCommand = selectCommand
        End Sub

        ''' <summary>A closed connection is opened for the fill and closed again, as ADO.NET does.</summary>
        Public Function Fill(ByVal dataTable As DataTable) As Integer
            Dim bClosed As Boolean = SelectCommand.Connection.State <> ConnectionState.Open
            If bClosed Then SelectCommand.Connection.Open()
            Try
                Return SelectCommand.Connection.fcnFill(SelectCommand, dataTable)
            Finally
                If bClosed Then SelectCommand.Connection.Close()
            End Try
        End Function
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            If Not dataSet.Tables.Contains(srcTable) Then dataSet.Tables.Add(srcTable)
            Return Fill(dataSet.Tables(srcTable))
        End Function

        ''' <summary>
        ''' Writes the table's added, changed and deleted rows to the select's table, found by its
        ''' primary key.
        ''' </summary>
        Public Function Update(ByVal dataTable As DataTable) As Integer
            Using cmdSqlite As SqliteCommand = JetSql.fcnCommand(SelectCommand.Connection, SelectCommand, New List(Of String)),
                  adapterSqlite As New SqliteDataAdapter(cmdSqlite), builderSqlite As New SqliteCommandBuilder(adapterSqlite)
                ' Rows are matched by key alone and overwrite what the database holds, whereas
                ' OleDbCommandBuilder by default also compares the old values and throws
                ' DBConcurrencyException when the row was changed meanwhile.
                builderSqlite.ConflictOption = ConflictOption.OverwriteChanges
                Return OleDbConnection.fcnRunSqlite(Function() adapterSqlite.Update(dataTable))
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>The adapter builds its insert, update and delete commands itself.</summary>
    Public Class OleDbCommandBuilder
        Implements IDisposable

        Public Sub New()
        End Sub
        Public Sub New(ByVal adapter As OleDbDataAdapter)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
