' Stand-in for the Access database engine behind System.Data.OleDb (provider
' Microsoft.ACE.OLEDB.12.0), which Mono does not implement. It has only the members that
' clsDataAccess calls and hands the work on to SQLite (Mono.Data.Sqlite): the .mdb and the
' workgroup .mdw are SQLite files. As the Access engine does for these callers, it opens the files
' named with "\" and in any case, signs in against the workgroup file, runs their Jet SQL
' ("Delete * from", "Select Top N", #date# literals, @@identity) and stores text written into
' Date/Time columns as dates.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable

        Friend Database As SqliteConnection
        Friend DateColumns As New List(Of String)

        Public Property ConnectionString() As String = ""

        Public Sub Open()
            Dim settings As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each sPart As String In ConnectionString.Split(";"c)
                Dim i As Integer = sPart.IndexOf("="c)
                If i > 0 Then settings(sPart.Substring(0, i).Trim()) = sPart.Substring(i + 1).Trim()
            Next

            Dim sFile As String = FindFile(settings("Data Source"))
            If sFile Is Nothing Then
                Throw New IO.FileNotFoundException("Could not find file '" & settings("Data Source") & "'.")
            End If
            If settings.ContainsKey("Jet OLEDB:System Database") Then
                SignIn(settings("Jet OLEDB:System Database"), settings("User ID"), settings("Password"))
            End If

            Database = New SqliteConnection("Data Source=" & sFile & ";FailIfMissing=True;Default Timeout=30")
            Database.Open()
            Using cmd As New SqliteCommand("Select m.name, p.name, p.type from sqlite_master m join pragma_table_info(m.name) p where m.type = 'table'", Database)
                Using rdr As SqliteDataReader = cmd.ExecuteReader()
                    While rdr.Read()
                        If rdr.GetString(2).ToUpperInvariant() = "DATETIME" Then DateColumns.Add(rdr.GetString(1).ToLowerInvariant())
                    End While
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' The workgroup file must exist and hold the account with its password.
        ''' </summary>
        Private Sub SignIn(ByVal sWorkgroup As String, ByVal sUser As String, ByVal sPassword As String)
            Dim sFile As String = FindFile(sWorkgroup)
            If sFile Is Nothing Then
                Throw New IO.FileNotFoundException("The workgroup information file is missing or opened exclusively by another user.")
            End If
            Using mdw As New SqliteConnection("Data Source=" & sFile & ";FailIfMissing=True;Read Only=True")
                mdw.Open()
                Using cmd As New SqliteCommand("Select count(*) from MSysAccounts where Name = @name and Password = @password", mdw)
                    cmd.Parameters.AddWithValue("@name", sUser)
                    cmd.Parameters.AddWithValue("@password", sPassword)
                    If Convert.ToInt32(cmd.ExecuteScalar()) = 0 Then
                        Throw New UnauthorizedAccessException("Not a valid account name or password.")
                    End If
                End Using
            End Using
        End Sub

        ''' <summary>
        ''' Finds a file as Windows would: "\" and "/" both separate folders, and each name matches
        ''' whatever its case on disk. Returns Nothing when there is no such file.
        ''' </summary>
        Friend Shared Function FindFile(ByVal sPath As String) As String
            Dim sFound As String = If(sPath.StartsWith("/") OrElse sPath.StartsWith("\"), "/", IO.Directory.GetCurrentDirectory())
            For Each sName As String In sPath.Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
                If Not IO.Directory.Exists(sFound) Then Return Nothing
                Dim sMatch As String = Nothing
                For Each sEntry As String In IO.Directory.GetFileSystemEntries(sFound)
                    If String.Equals(IO.Path.GetFileName(sEntry), sName, StringComparison.OrdinalIgnoreCase) Then
                        sMatch = sEntry
                        If IO.Path.GetFileName(sEntry) = sName Then Exit For
                    End If
                Next
                If sMatch Is Nothing Then Return Nothing
                sFound = sMatch
            Next
            If IO.File.Exists(sFound) Then Return sFound
            Return Nothing
        End Function

        Public Sub Close()
            If Database IsNot Nothing Then Database.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
            If Database IsNot Nothing Then Database.Dispose()
            Database = Nothing
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable

        Public Property CommandText() As String = ""
        Public Property CommandType() As CommandType = CommandType.Text
        Public Property Connection() As OleDbConnection

        ''' <summary>
        ''' Reads the whole result at once, so that no statement stays open on the database.
        ''' </summary>
        Public Function ExecuteReader() As IDataReader
            Using cmd As SqliteCommand = SqliteCommandFor()
                Using rdr As SqliteDataReader = cmd.ExecuteReader()
                    Dim dt As New DataTable
                    dt.Load(rdr)
                    If dt.Rows.Count = 0 Then JetSql.TypeLiteralColumns(CommandText, dt)
                    Return dt.CreateDataReader()
                End Using
            End Using
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cmd As SqliteCommand = SqliteCommandFor()
                Return cmd.ExecuteNonQuery()
            End Using
        End Function

        Private Function SqliteCommandFor() As SqliteCommand
            If Connection Is Nothing OrElse Connection.Database Is Nothing Then
                Throw New InvalidOperationException("ExecuteReader requires an open and available Connection.")
            End If
            Return New SqliteCommand(JetSql.ToSqlite(CommandText, Connection.DateColumns), Connection.Database)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    ''' <summary>
    ''' Rewrites the Jet SQL that the program sends into SQLite's dialect.
    ''' </summary>
    Friend Class JetSql
        Private Shared ReadOnly TokenPattern As New Regex("'(?:[^']|'')*'|#[^#]*#|\[[^\]]*\]|@@\w+|\d+(?:\.\d+)?(?:[eE][-+]?\d+)?|\w+|\s+|<>|<=|>=|.", RegexOptions.Compiled)
        Private Const IsoDate As String = "yyyy-MM-dd HH:mm:ss"

        Public Shared Function ToSqlite(ByVal sSql As String, ByVal dateColumns As List(Of String)) As String
            ' All tokens are kept, spaces included, so the statement keeps its own spacing; w holds
            ' the positions of the others, so that a token's neighbours are w(i - 1) and w(i + 1).
            Dim tokens As New List(Of String)
            Dim w As New List(Of Integer)
            For Each m As Match In TokenPattern.Matches(sSql)
                If m.Value.Trim() <> "" Then w.Add(tokens.Count)
                tokens.Add(m.Value)
            Next

            Dim sLimit As String = ""
            Dim insertColumns As New List(Of String)
            For i As Integer = 0 To w.Count - 1
                Dim sWord As String = tokens(w(i)).ToLowerInvariant()
                Dim sBefore As String = If(i > 0, tokens(w(i - 1)).ToLowerInvariant(), "")
                If sWord = "*" AndAlso sBefore = "delete" Then
                    tokens(w(i)) = ""
                ElseIf sWord = "top" AndAlso sBefore = "select" AndAlso i + 1 < w.Count Then
                    sLimit = " LIMIT " & tokens(w(i + 1))
                    tokens(w(i)) = ""
                    tokens(w(i + 1)) = ""
                ElseIf sWord = "@@identity" Then
                    tokens(w(i)) = "last_insert_rowid()"
                ElseIf sWord.StartsWith("#") AndAlso sWord.Length > 1 Then
                    ' Jet reads a #date# literal in the US form month/day/year.
                    tokens(w(i)) = "'" & DateTime.Parse(sWord.Trim("#"c), CultureInfo.InvariantCulture).ToString(IsoDate) & "'"
                ElseIf sWord.StartsWith("'") AndAlso i >= 2 AndAlso IsComparison(sBefore) AndAlso dateColumns.Contains(Unbracket(tokens(w(i - 2)))) Then
                    tokens(w(i)) = ToDateLiteral(tokens(w(i)))
                ElseIf sWord = "(" AndAlso i >= 2 AndAlso tokens(w(i - 2)).ToLowerInvariant() = "into" Then
                    ' Insert into table (columns): remember the columns to match them with the values.
                    For j As Integer = i + 1 To w.Count - 1
                        If tokens(w(j)) = ")" Then Exit For
                        If tokens(w(j)) <> "," Then insertColumns.Add(Unbracket(tokens(w(j))))
                    Next
                ElseIf sWord = "(" AndAlso sBefore = "values" Then
                    Dim nColumn As Integer = 0
                    For j As Integer = i + 1 To w.Count - 1
                        Dim sValue As String = tokens(w(j))
                        If sValue = ")" Then Exit For
                        If sValue = "," Then
                            nColumn += 1
                        ElseIf sValue.StartsWith("'") AndAlso nColumn < insertColumns.Count AndAlso dateColumns.Contains(insertColumns(nColumn)) Then
                            tokens(w(j)) = ToDateLiteral(sValue)
                        End If
                    Next
                End If
            Next
            Return String.Concat(tokens) & sLimit
        End Function

        ''' <summary>
        ''' Access types a column selected as a number literal ("0 as Score3") by the literal, with
        ''' or without rows; SQLite can tell its type only from a row, so an empty result gets it here.
        ''' </summary>
        Public Shared Sub TypeLiteralColumns(ByVal sSql As String, ByVal dt As DataTable)
            For Each m As Match In Regex.Matches(sSql, "[\s,](\d+(\.\d+)?)\s+as\s+\[?(\w+)\]?", RegexOptions.IgnoreCase)
                If dt.Columns.Contains(m.Groups(3).Value) Then
                    dt.Columns(m.Groups(3).Value).DataType = If(m.Groups(2).Success, GetType(Double), GetType(Long))
                End If
            Next
        End Sub

        Private Shared Function IsComparison(ByVal sWord As String) As Boolean
            Return sWord = "=" OrElse sWord = "<" OrElse sWord = ">" OrElse sWord = "<=" OrElse sWord = ">=" OrElse sWord = "<>"
        End Function

        Private Shared Function Unbracket(ByVal sName As String) As String
            Return sName.Trim("["c, "]"c).ToLowerInvariant()
        End Function

        ''' <summary>
        ''' Text written into a Date/Time column is read as a date in the system's format, as
        ''' Access does; text that is no date is left for SQLite to store as it is.
        ''' </summary>
        Private Shared Function ToDateLiteral(ByVal sLiteral As String) As String
            Dim dValue As DateTime
            If DateTime.TryParse(sLiteral.Substring(1, sLiteral.Length - 2).Replace("''", "'"), CultureInfo.CurrentCulture, DateTimeStyles.None, dValue) Then
                Return "'" & dValue.ToString(IsoDate, CultureInfo.InvariantCulture) & "'"
            End If
            Return sLiteral
        End Function
    End Class
End Namespace
