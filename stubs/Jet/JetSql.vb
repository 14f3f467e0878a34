' Part of the Jet stand-in (see OleDb.vb): turns the Jet SQL the program writes into SQLite's and
' runs Jet's data definition (COUNTER, Yes/No, WITH Primary, views, ALTER DATABASE PASSWORD).
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Module JetSql
        Private ReadOnly regexLiteral As New Regex("('(?:[^']|'')*')")
        Private ReadOnly regexDate As New Regex("#([0-9/: APMapm]+)#")
        Private ReadOnly regexTop As New Regex("^(\s*select\s+(?:distinct\s+)?)top\s+(\d+)\s+", RegexOptions.IgnoreCase)
        Private ReadOnly regexBracketedQualified As New Regex("\[(\w+)\.(\w+)\]")
        Private ReadOnly regexQualified As New Regex("(?<![\[\w.])(\w+)\.(\w+)\b(?!\])")
        Private ReadOnly regexFrom As New Regex("\b(?:from|join)\s+\(*\s*\[?(\w+)", RegexOptions.IgnoreCase)
        Private ReadOnly regexSelectListEnd As New Regex("\bfrom\b", RegexOptions.IgnoreCase)
        Private ReadOnly regexCreateTable As New Regex("^\s*create\s+table\s+\[?(\w+)", RegexOptions.IgnoreCase)
        Private ReadOnly regexTextType As New Regex("\b(text\s*\(\s*\d+\s*\)|memo)", RegexOptions.IgnoreCase)
        Private ReadOnly regexCreateIndex As New Regex("^\s*create\s+(unique\s+)?index\s+\[?(\w+)\]?\s+on\s+\[?(\w+)\]?\s*\(([^)]*)\)\s*(with\s+primary)?", RegexOptions.IgnoreCase)
        Private ReadOnly regexCreateView As New Regex("^\s*create\s+view\s+\[?(\w+)\]?\s+as\s+(select\s+(.*?)\s+from\s.*)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
        Private ReadOnly regexPassword As New Regex("^\s*alter\s+database\s+password\s+\[(.*?)\]\s*\[(.*?)\]", RegexOptions.IgnoreCase)

        ''' <summary>Runs a Jet statement that returns no rows.</summary>
        Function fcnExecute(ByVal connJet As OleDbConnection, ByVal cmdJet As OleDbCommand) As Integer
            Dim strSql As String = cmdJet.CommandText
            Dim matchStatement As Match

            matchStatement = regexCreateTable.Match(strSql)
            If matchStatement.Success Then
                ' SQLite takes COUNTER only as a type name, so unless subMakePrimaryKey later
                ' makes the column the key, a new row given no value there stores Null, where Jet
                ' numbers every COUNTER column.
                connJet.fcnExecuteSqlite(regexTextType.Replace(strSql, "$1 COLLATE NOCASE"))
                subAddLogicalTriggers(connJet, matchStatement.Groups(1).Value)
                Return 0
            End If
            matchStatement = regexCreateIndex.Match(strSql)
            If matchStatement.Success Then
                If matchStatement.Groups(5).Success Then
                    subMakePrimaryKey(connJet, matchStatement.Groups(3).Value, matchStatement.Groups(4).Value.Trim("[]".ToCharArray))
                Else
                    ' Jet index names belong to their table; SQLite's to the whole file.
                    connJet.fcnExecuteSqlite("CREATE " & matchStatement.Groups(1).Value & "INDEX [" & matchStatement.Groups(3).Value & "_" & matchStatement.Groups(2).Value & "] ON [" & matchStatement.Groups(3).Value & "] (" & matchStatement.Groups(4).Value & ")")
                End If
                Return 0
            End If
            matchStatement = regexCreateView.Match(strSql)
            If matchStatement.Success Then
                connJet.fcnExecuteSqlite("CREATE VIEW [" & matchStatement.Groups(1).Value & "] (" & String.Join(",", fcnViewColumnNames(connJet, matchStatement.Groups(3).Value).Select(Function(strName) "[" & strName & "]")) & ") AS " & matchStatement.Groups(2).Value)
                Return 0
            End If
            matchStatement = regexPassword.Match(strSql)
            If matchStatement.Success Then
                ' The password is checked and changed on whatever connection runs this, with no
                ' exclusive open required, unlike Jet, which refuses to change the password of a
                ' database opened shared.
                If connJet.fcnStoredPassword() <> matchStatement.Groups(2).Value Then Throw New InvalidOperationException("Not a valid password.")
                connJet.fcnExecuteSqlite("DELETE FROM " & OleDbConnection.PASSWORDTABLE)
                connJet.fcnExecuteSqlite("INSERT INTO " & OleDbConnection.PASSWORDTABLE & " VALUES (?)", matchStatement.Groups(1).Value)
                Return 0
            End If
            Return connJet.fcnExecuteSqlite(fcnTranslate(connJet, strSql, New List(Of String)), cmdJet.Parameters.Select(Function(paramEach) paramEach.Value).ToArray)
        End Function

        ''' <summary>
        ''' The SQLite command for a Jet query, its parameters bound by position. Names the query
        ''' gives its columns itself are added to lstAliases.
        ''' </summary>
        Function fcnCommand(ByVal connJet As OleDbConnection, ByVal cmdJet As OleDbCommand, ByVal lstAliases As List(Of String)) As SqliteCommand
            Return connJet.fcnNewSqliteCommand(fcnTranslate(connJet, cmdJet.CommandText, lstAliases), cmdJet.Parameters.Select(Function(paramEach) paramEach.Value))
        End Function

        ''' <summary>
        ''' Outside quoted text: #m/d/yyyy# dates become SQLite's date text, TOP n becomes LIMIT n,
        ''' [Table.Field] in the select list is that field named "Table.Field", and over a view,
        ''' Table.Field is the view's column of that name, or else of the field's own name.
        ''' </summary>
        Function fcnTranslate(ByVal connJet As OleDbConnection, ByVal strJetSql As String, ByVal lstAliases As List(Of String)) As String
            Dim strParts() As String = regexLiteral.Split(strJetSql)
            Dim bInSelectList As Boolean = True
            Dim lstViewColumns As New List(Of String)
            Dim strLimit As String = ""

            For Each matchFrom As Match In regexFrom.Matches(strJetSql)
                If connJet.fcnQuerySqlite("SELECT name FROM sqlite_master WHERE type='view' AND name=?", matchFrom.Groups(1).Value).Rows.Count > 0 Then
                    For Each datarowColumn As DataRow In connJet.fcnQuerySqlite("PRAGMA table_info([" & matchFrom.Groups(1).Value & "])").Rows
                        lstViewColumns.Add(datarowColumn("name").ToString)
                    Next
                End If
            Next
            Dim matchTop As Match = regexTop.Match(strParts(0))
            If matchTop.Success Then
                strParts(0) = matchTop.Groups(1).Value & strParts(0).Substring(matchTop.Length)
                ' LIMIT gives exactly n rows, whereas Jet's TOP n with ORDER BY also returns the
                ' rows tied with the nth.
                strLimit = " LIMIT " & matchTop.Groups(2).Value
            End If
            ' Even parts are SQL; odd parts are quoted text.
            For iPart As Integer = 0 To strParts.Length - 1 Step 2
                ' Date literals become quoted text, whereas Jet treats them as date values, which
                ' it stores as numbers.
                strParts(iPart) = regexDate.Replace(strParts(iPart), Function(matchDate) "'" & Date.Parse(matchDate.Groups(1).Value, Globalization.CultureInfo.InvariantCulture).ToString("yyyy-MM-dd HH:mm:ss") & "'")
                Dim matchListEnd As Match = regexSelectListEnd.Match(strParts(iPart))
                Dim iSelectListEnd As Integer = If(Not bInSelectList, 0, If(matchListEnd.Success, matchListEnd.Index, strParts(iPart).Length))
                If matchListEnd.Success Then bInSelectList = False
                strParts(iPart) = regexBracketedQualified.Replace(strParts(iPart), Function(matchName)
                                                                                   If matchName.Index >= iSelectListEnd Then Return matchName.Groups(1).Value & ".[" & matchName.Groups(2).Value & "]"
                                                                                   lstAliases.Add(matchName.Groups(1).Value & "." & matchName.Groups(2).Value)
                                                                                   Return matchName.Groups(1).Value & ".[" & matchName.Groups(2).Value & "] AS [" & matchName.Groups(1).Value & "." & matchName.Groups(2).Value & "]"
                                                                               End Function)
                If lstViewColumns.Count > 0 Then
                    strParts(iPart) = regexQualified.Replace(strParts(iPart), Function(matchName)
                                                                               If lstViewColumns.Contains(matchName.Value) Then Return "[" & matchName.Value & "]"
                                                                               If lstViewColumns.Contains(matchName.Groups(2).Value) Then Return "[" & matchName.Groups(2).Value & "]"
                                                                               Return matchName.Value
                                                                           End Function)
                End If
            Next
            Return String.Concat(strParts) & strLimit
        End Function

        ''' <summary>
        ''' A view's columns by Jet's rule: each field by its own name, and where two share a name,
        ''' each as Table.Field. Table.* stands for all of that table's fields.
        ''' </summary>
        Private Function fcnViewColumnNames(ByVal connJet As OleDbConnection, ByVal strSelectList As String) As List(Of String)
            Dim lstFields As New List(Of String())
            For Each strItem As String In strSelectList.Split(","c)
                Dim strQualified() As String = strItem.Trim.Replace("[", "").Replace("]", "").Split("."c)
                If strQualified(1) = "*" Then
                    For Each datarowColumn As DataRow In connJet.fcnQuerySqlite("PRAGMA table_info([" & strQualified(0) & "])").Rows
                        lstFields.Add({strQualified(0), datarowColumn("name").ToString})
                    Next
                Else
                    lstFields.Add(strQualified)
                End If
            Next
            Return lstFields.Select(Function(strField) If(lstFields.Where(Function(strOther) strOther(1) = strField(1)).Count > 1, strField(0) & "." & strField(1), strField(1))).ToList
        End Function

        ''' <summary>
        ''' Jet's Yes/No fields are never Null: Null written to one is stored as False.
        ''' </summary>
        Private Sub subAddLogicalTriggers(ByVal connJet As OleDbConnection, ByVal strTable As String)
            Dim lstSets As New List(Of String)
            For Each datarowColumn As DataRow In connJet.fcnQuerySqlite("PRAGMA table_info([" & strTable & "])").Rows
                ' Only Null is mapped, to 0; no trigger turns True into Jet's -1, so SQL that
                ' compares a Yes/No field with -1 may match differently here.
                If datarowColumn("type").ToString.ToUpper = "LOGICAL" Then lstSets.Add("[" & datarowColumn("name").ToString & "]=IFNULL([" & datarowColumn("name").ToString & "],0)")
            Next
            If lstSets.Count = 0 Then Return
            For Each strEvent As String In {"INSERT", "UPDATE"}
                connJet.fcnExecuteSqlite("CREATE TRIGGER [" & strTable & "_Logical" & strEvent & "] AFTER " & strEvent & " ON [" & strTable & "] BEGIN UPDATE [" & strTable & "] SET " & String.Join(",", lstSets) & " WHERE rowid=NEW.rowid; END")
            Next
        End Sub

        ''' <summary>
        ''' WITH Primary makes the column the table's primary key (a COUNTER one numbers new rows
        ''' above the last). SQLite sets a key only when the table is made, so the table is made again.
        ''' </summary>
        Private Sub subMakePrimaryKey(ByVal connJet As OleDbConnection, ByVal strTable As String, ByVal strColumn As String)
            Dim lstColumns As New List(Of String)
            For Each datarowColumn As DataRow In connJet.fcnQuerySqlite("PRAGMA table_info([" & strTable & "])").Rows
                Dim strType As String = datarowColumn("type").ToString
                If String.Equals(datarowColumn("name").ToString, strColumn, StringComparison.OrdinalIgnoreCase) Then
                    strType = If(strType.ToUpper = "COUNTER", "INTEGER PRIMARY KEY AUTOINCREMENT", strType & " PRIMARY KEY")
                End If
                lstColumns.Add("[" & datarowColumn("name").ToString & "] " & regexTextType.Replace(strType, "$1 COLLATE NOCASE"))
            Next
            connJet.fcnExecuteSqlite("CREATE TABLE [" & strTable & "_Keyed] (" & String.Join(", ", lstColumns) & ")")
            connJet.fcnExecuteSqlite("INSERT INTO [" & strTable & "_Keyed] SELECT * FROM [" & strTable & "]")
            connJet.fcnExecuteSqlite("DROP TABLE [" & strTable & "]")
            connJet.fcnExecuteSqlite("ALTER TABLE [" & strTable & "_Keyed] RENAME TO [" & strTable & "]")
            subAddLogicalTriggers(connJet, strTable)
        End Sub
    End Module
End Namespace

Namespace Global.System.Data.OleDb
    ''' <summary>Jet's IsNumeric, for the SQL that calls it.</summary>
    <SqliteFunction(Name:="ISNUMERIC", Arguments:=1, FuncType:=FunctionType.Scalar)>
    Friend Class JetIsNumeric
        Inherits SqliteFunction

        Public Overrides Function Invoke(ByVal args() As Object) As Object
            ' VB's IsNumeric stands in for Jet's here, and the results are 1 and 0, where Jet's
            ' True is -1.
            Return If(IsNumeric(args(0)), 1, 0)
        End Function
    End Class
End Namespace
