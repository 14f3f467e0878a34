' Stand-in for ADOX (Microsoft ADO Extensions), which is not to be had here. Catalog.Create makes
' the database file through the Jet stand-in (OleDb.vb), over SQLite.
Namespace Global.ADOX

    Public Class Catalog
        ''' <summary>
        ''' Creates an empty database file at the connection string's Data Source, guarded by its
        ''' Jet OLEDB:Database Password (none when the string gives none).
        ''' </summary>
        Public Function Create(ByVal ConnectString As String) As Object
            Dim connNew As New System.Data.OleDb.OleDbConnection(ConnectString)
            If IO.File.Exists(connNew.strFilePath) Then Throw New InvalidOperationException("Database already exists.")
            connNew.subOpenFile()
            connNew.fcnExecuteSqlite("CREATE TABLE " & System.Data.OleDb.OleDbConnection.PASSWORDTABLE & " (Password TEXT)")
            connNew.fcnExecuteSqlite("INSERT INTO " & System.Data.OleDb.OleDbConnection.PASSWORDTABLE & " VALUES (?)", connNew.strPassword)
            connNew.Close()
            Return connNew
        End Function
    End Class
End Namespace
