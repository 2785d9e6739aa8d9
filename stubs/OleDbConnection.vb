' Stand-in for System.Data.OleDb (Jet / Access through OLE DB) over SQLite, built into the program
' only off Windows (src/CYTELIO.vbproj), because Mono has no OLE DB. Same class names and members
' as the framework's, so no line of the program changes. The file named by "Data Source=" in the
' connection string is a SQLite database, opened through Mono.Data.Sqlite; Provider= and the
' other Jet keywords are ignored. The Jet SQL the program sends is translated in JetSql.vb.
' This file: OleDbConnection (with the linked tables of msyslinks), OleDbTransaction,
' OleDbException and the SQLite functions that make LIKE and NOCASE compare as Jet does.
Imports System.Data.Common
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    ''' <summary>
    ''' Opens the SQLite file named by Data Source, after mapping a Windows path to the name on
    ''' disk, then attaches the files listed in msyslinks so their tables can be queried by name.
    ''' Commands and transactions reach the same SqliteConnection through the Friend Sqlite field.
    ''' The shared constructor registers the LIKE and NOCASE replacements before the first
    ''' connection is made, so every connection compares with them.
    ''' </summary>
    Public NotInheritable Class OleDbConnection
        Inherits DbConnection
        Implements ICloneable

        Private _cs As String = ""
        Friend Sqlite As SqliteConnection

        Shared Sub New()
            SqliteFunction.RegisterFunction(GetType(JetLike2))
            SqliteFunction.RegisterFunction(GetType(JetLike3))
            SqliteFunction.RegisterFunction(GetType(JetNoCase))
        End Sub

        Public Sub New()
        End Sub

        Public Sub New(connectionString As String)
            _cs = connectionString
        End Sub

        Public Overrides Property ConnectionString As String
            Get
                Return _cs
            End Get
            Set(value As String)
                _cs = If(value, "")
            End Set
        End Property

        ''' <summary>The "Data Source=" value as written in the connection string.</summary>
        Public Overrides ReadOnly Property DataSource As String
            Get
                Dim m = Regex.Match(_cs, "data\s+source\s*=\s*(""([^""]*)""|'([^']*)'|([^;]*))", RegexOptions.IgnoreCase)
                If Not m.Success Then Return ""
                Return (m.Groups(2).Value & m.Groups(3).Value & m.Groups(4).Value).Trim()
            End Get
        End Property

        Public Overrides ReadOnly Property Database As String
            Get
                Return ""
            End Get
        End Property

        Public ReadOnly Property Provider As String
            Get
                Dim m = Regex.Match(_cs, "provider\s*=\s*([^;]*)", RegexOptions.IgnoreCase)
                Return If(m.Success, m.Groups(1).Value.Trim(), "")
            End Get
        End Property

        ''' <summary>
        ''' A fixed value, given even while closed. The framework's ServerVersion throws
        ''' InvalidOperationException on a closed connection.
        ''' </summary>
        Public Overrides ReadOnly Property ServerVersion As String
            Get
                Return "04.00.0000"
            End Get
        End Property

        Public Overrides ReadOnly Property State As ConnectionState
            Get
                If Sqlite Is Nothing Then Return ConnectionState.Closed
                Return Sqlite.State
            End Get
        End Property

        ''' <summary>
        ''' A path as written for Windows, made usable here: "/" for "\", and each name as it is on
        ''' disk when only its case differs (Windows names ignore case; SQLite opens exact names).
        ''' </summary>
        Friend Shared Function LocalPath(p As String) As String
            If Path.DirectorySeparatorChar = "\"c OrElse p = "" Then Return p
            p = Path.GetFullPath(p.Replace("\"c, "/"c))
            Dim dir = "/"
            For Each part In p.Split({"/"c}, StringSplitOptions.RemoveEmptyEntries)
                Dim names = If(Directory.Exists(dir), Directory.GetFileSystemEntries(dir).Select(Function(f) Path.GetFileName(f)).ToList(), New List(Of String))
                If Not names.Contains(part) Then part = If(names.FirstOrDefault(Function(n) String.Equals(n, part, StringComparison.OrdinalIgnoreCase)), part)
                dir = Path.Combine(dir, part)
            Next
            Return dir
        End Function

        Public Overrides Sub Open()
            If State = ConnectionState.Open Then Throw New InvalidOperationException("The connection is already open.")
            Dim file = LocalPath(DataSource)
            If file = "" OrElse Not IO.File.Exists(file) Then
                Throw New OleDbException("Could not find file '" & DataSource & "'.", Nothing)
            End If
            Sqlite = New SqliteConnection("Data Source=" & file & ";Default Timeout=5")
            Sqlite.Open()
            AttachLinks(file)
        End Sub

        ''' <summary>
        ''' Jet keeps linked tables inside the database; here OD.MDB holds msyslinks (ime, pot), one row
        ''' per linked table with pot = ";DATABASE=path" (see contracts). Each linked file is attached
        ''' and a temporary view of the table's name is made over it. Missing files or tables are skipped.
        ''' </summary>
        Private Sub AttachLinks(file As String)
            Dim links As New List(Of String())
            Using c As New SqliteCommand("SELECT ime, pot FROM msyslinks WHERE EXISTS (SELECT 1 FROM sqlite_master WHERE type='table' AND name='msyslinks')", Sqlite)
                Try
                    Using r = c.ExecuteReader()
                        While r.Read()
                            links.Add({Convert.ToString(r(0)), Convert.ToString(r(1))})
                        End While
                    End Using
                Catch ex As SqliteException
                    Return ' no msyslinks table
                End Try
            End Using
            Dim attached As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each link In links
                Dim target = Regex.Replace(link(1), "^\s*;?\s*DATABASE\s*=", "", RegexOptions.IgnoreCase).Trim().Replace("\"c, Path.DirectorySeparatorChar)
                If target = "" OrElse link(0) = "" Then Continue For
                If Not Path.IsPathRooted(target) Then target = Path.Combine(Path.GetDirectoryName(file), target)
                target = LocalPath(target)
                If Not IO.File.Exists(target) Then Continue For
                Dim schema As String = Nothing
                Try
                    If Not attached.TryGetValue(target, schema) Then
                        schema = "link" & attached.Count
                        Using c As New SqliteCommand("ATTACH DATABASE @f AS " & schema, Sqlite)
                            c.Parameters.AddWithValue("@f", target)
                            c.ExecuteNonQuery()
                        End Using
                        attached.Add(target, schema)
                    End If
                    Using c As New SqliteCommand("CREATE TEMP VIEW [" & link(0) & "] AS SELECT * FROM " & schema & ".[" & link(0) & "]", Sqlite)
                        c.ExecuteNonQuery()
                    End Using
                Catch ex As SqliteException
                End Try
            Next
        End Sub

        Public Overrides Sub Close()
            If Sqlite IsNot Nothing Then
                Sqlite.Dispose()
                Sqlite = Nothing
            End If
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Close()
            MyBase.Dispose(disposing)
        End Sub

        Public Overrides Sub ChangeDatabase(databaseName As String)
            Throw New NotSupportedException()
        End Sub

        Public Shadows Function BeginTransaction() As OleDbTransaction
            Return BeginTransaction(IsolationLevel.Unspecified)
        End Function

        Public Shadows Function BeginTransaction(isolationLevel As IsolationLevel) As OleDbTransaction
            Return DirectCast(BeginDbTransaction(isolationLevel), OleDbTransaction)
        End Function

        Protected Overrides Function BeginDbTransaction(isolationLevel As IsolationLevel) As DbTransaction
            If State <> ConnectionState.Open Then Throw New InvalidOperationException("The connection is closed.")
            Return New OleDbTransaction(Me, Sqlite.BeginTransaction())
        End Function

        Public Shadows Function CreateCommand() As OleDbCommand
            Return New OleDbCommand("", Me)
        End Function

        Protected Overrides Function CreateDbCommand() As DbCommand
            Return CreateCommand()
        End Function

        Public Function Clone() As Object Implements ICloneable.Clone
            Return New OleDbConnection(_cs)
        End Function

        ''' <summary>
        ''' "Tables" (TABLE_NAME, TABLE_TYPE: TABLE, VIEW, LINK for the linked tables, SYSTEM TABLE) and
        ''' "Columns" (TABLE_NAME, COLUMN_NAME, ORDINAL_POSITION, DATA_TYPE as OleDbType,
        ''' CHARACTER_MAXIMUM_LENGTH, IS_NULLABLE) as the OleDb provider gives them; the third
        ''' restriction is the table name.
        ''' </summary>
        Public Overrides Function GetSchema(collectionName As String, restrictionValues() As String) As DataTable
            ' Only "Tables" and "Columns" are served here. Any other name reaches
            ' DbConnection.GetSchema, which throws NotSupportedException, where the framework's
            ' provider serves many more collections. Each collection has only some of the
            ' framework's columns, and restrictions past the third are ignored. A declared type
            ' that matches none of the words below, or no declared type at all, gets DATA_TYPE 0
            ' (Empty), which the framework does not give.
            Dim only = If(restrictionValues IsNot Nothing AndAlso restrictionValues.Length > 2, restrictionValues(2), Nothing)
            Dim tables As New DataTable("Tables")
            For Each c In {"TABLE_CATALOG", "TABLE_SCHEMA", "TABLE_NAME", "TABLE_TYPE"}
                tables.Columns.Add(c, GetType(String))
            Next
            Using c As New SqliteCommand("SELECT name, CASE WHEN name LIKE 'msys%' OR name LIKE 'sqlite%' THEN 'SYSTEM TABLE' ELSE upper(type) END FROM sqlite_master WHERE type IN ('table','view') UNION ALL SELECT name, 'LINK' FROM sqlite_temp_master WHERE type='view' ORDER BY 1", Sqlite)
                Using r = c.ExecuteReader()
                    While r.Read()
                        If only Is Nothing OrElse String.Equals(only, r.GetString(0), StringComparison.OrdinalIgnoreCase) Then tables.Rows.Add(Nothing, Nothing, r.GetString(0), r.GetString(1))
                    End While
                End Using
            End Using
            If String.Equals(collectionName, "Tables", StringComparison.OrdinalIgnoreCase) Then Return tables
            If Not String.Equals(collectionName, "Columns", StringComparison.OrdinalIgnoreCase) Then Return MyBase.GetSchema(collectionName, restrictionValues)
            Dim cols As New DataTable("Columns")
            cols.Columns.Add("TABLE_NAME", GetType(String))
            cols.Columns.Add("COLUMN_NAME", GetType(String))
            cols.Columns.Add("ORDINAL_POSITION", GetType(Long))
            cols.Columns.Add("DATA_TYPE", GetType(Integer))
            cols.Columns.Add("CHARACTER_MAXIMUM_LENGTH", GetType(Long))
            cols.Columns.Add("IS_NULLABLE", GetType(Boolean))
            cols.Columns.Add("COLUMN_DEFAULT", GetType(String))
            For Each t As DataRow In tables.Rows
                Using c As New SqliteCommand("PRAGMA table_info([" & CStr(t("TABLE_NAME")) & "])", Sqlite)
                    Using r = c.ExecuteReader()
                        While r.Read()
                            Dim decl = Convert.ToString(r("type")).ToUpperInvariant()
                            Dim size = Regex.Match(decl, "\((\d+)")
                            Dim type = OleDbType.Empty
                            For Each m In {({"CHAR", "TEXT", "CLOB"}, OleDbType.WChar), ({"INT"}, OleDbType.Integer), ({"BIT", "BOOL"}, OleDbType.Boolean),
                                           ({"DATE", "TIME"}, OleDbType.Date), ({"DEC", "NUM", "CURR"}, OleDbType.Numeric), ({"REAL", "FLOA", "DOUB"}, OleDbType.Double)}
                                If type = OleDbType.Empty AndAlso m.Item1.Any(Function(w) decl.Contains(w)) Then type = m.Item2
                            Next
                            cols.Rows.Add(t("TABLE_NAME"), r("name"), Convert.ToInt64(r("cid")) + 1, CInt(type),
                                          If(type = OleDbType.WChar, CObj(If(size.Success, CLng(size.Groups(1).Value), 0L)), DBNull.Value), Convert.ToInt64(r("notnull")) = 0, r("dflt_value"))
                        End While
                    End Using
                End Using
            Next
            Return cols
        End Function

        Public Overrides Function GetSchema(collectionName As String) As DataTable
            Return GetSchema(collectionName, Nothing)
        End Function
    End Class

    Public NotInheritable Class OleDbTransaction
        Inherits DbTransaction

        Private ReadOnly _cn As OleDbConnection
        Friend Sqlite As SqliteTransaction

        Friend Sub New(cn As OleDbConnection, tr As SqliteTransaction)
            _cn = cn
            Sqlite = tr
        End Sub

        Public Shadows ReadOnly Property Connection As OleDbConnection
            Get
                Return _cn
            End Get
        End Property

        Protected Overrides ReadOnly Property DbConnection As DbConnection
            Get
                Return _cn
            End Get
        End Property

        ''' <summary>
        ''' Always ReadCommitted, whatever level was passed to BeginTransaction, unlike the
        ''' framework's transaction, which reports the level requested.
        ''' </summary>
        Public Overrides ReadOnly Property IsolationLevel As IsolationLevel
            Get
                Return IsolationLevel.ReadCommitted
            End Get
        End Property

        Public Overrides Sub Commit()
            Sqlite.Commit()
        End Sub

        Public Overrides Sub Rollback()
            Sqlite.Rollback()
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then Sqlite.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>
    ''' Carries only a message and an inner exception. The framework's OleDbException also has an
    ''' Errors collection of provider errors.
    ''' </summary>
    <Serializable>
    Public NotInheritable Class OleDbException
        Inherits DbException

        Public Sub New(message As String, inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>x LIKE pattern as Jet compares: % and _, letters (also Č, Š, Ž) in any case.</summary>
    <SqliteFunction(Name:="like", Arguments:=2, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike2
        Inherits SqliteFunction

        Private Shared ReadOnly Cache As New Dictionary(Of String, Regex)

        Public Overrides Function Invoke(args() As Object) As Object
            If IsDBNull(args(0)) OrElse IsDBNull(args(1)) Then Return DBNull.Value
            Dim esc As String = If(args.Length > 2 AndAlso Not IsDBNull(args(2)), Convert.ToString(args(2), CultureInfo.InvariantCulture), "")
            Dim pattern = Convert.ToString(args(0), CultureInfo.InvariantCulture)
            Dim rx As Regex = Nothing
            SyncLock Cache
                If Cache.Count > 1000 Then Cache.Clear()
                If Not Cache.TryGetValue(esc & ChrW(0) & pattern, rx) Then
                    Dim sb As New Text.StringBuilder("^")
                    Dim i = 0
                    While i < pattern.Length
                        Dim ch = pattern(i)
                        If esc <> "" AndAlso ch = esc(0) AndAlso i + 1 < pattern.Length Then
                            i += 1
                            sb.Append(Regex.Escape(pattern(i)))
                        ElseIf ch = "%"c Then
                            sb.Append(".*")
                        ElseIf ch = "_"c Then
                            sb.Append(".")
                        Else
                            sb.Append(Regex.Escape(ch))
                        End If
                        i += 1
                    End While
                    rx = New Regex(sb.Append("$").ToString(), RegexOptions.IgnoreCase Or RegexOptions.CultureInvariant Or RegexOptions.Singleline)
                    Cache(esc & ChrW(0) & pattern) = rx
                End If
            End SyncLock
            Return If(rx.IsMatch(Convert.ToString(args(1), CultureInfo.InvariantCulture)), 1L, 0L)
        End Function
    End Class

    <SqliteFunction(Name:="like", Arguments:=3, FuncType:=FunctionType.Scalar)>
    Friend Class JetLike3
        Inherits JetLike2
    End Class

    ''' <summary>
    ''' NOCASE folds every letter, not only A-Z, so that columns declared COLLATE NOCASE compare
    ''' Č/č as Jet does. ASCII keeps SQLite's own order (lower-case fold, ordinal).
    ''' </summary>
    <SqliteFunction(Name:="NOCASE", FuncType:=FunctionType.Collation)>
    Friend Class JetNoCase
        Inherits SqliteFunction

        Public Overrides Function Compare(param1 As String, param2 As String) As Integer
            Return String.CompareOrdinal(param1.ToLowerInvariant(), param2.ToLowerInvariant())
        End Function
    End Class

End Namespace
