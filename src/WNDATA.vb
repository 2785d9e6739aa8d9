Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
''' <summary>
''' Data access for OLE DB (Access) and SQL Server connections alike: the provider is taken from the
''' runtime type of the connection, and so is the SQL dialect of the helpers that write SQL text.
''' A closed connection is opened for the call and closed again; a pending transaction from
''' BeginTrans is joined by every command on its connection.
''' </summary>
Public Module WNDATA
    ''' <summary>Connections: payroll, company data, partners, ledger, their change logs and shape twins.</summary>
    Public ocnod, ocnwis, ocnPART, ocngk, ocnODlog, ocnPARTlog, ocnWISlog, ocngklog, ocnodshape, ocngkshape As Object
    ''' <summary>Connection strings as read from the ini and derived from it.</summary>
    Public cnod, cnodshape, CNpart, CNwis, cngkshape, cnODlog, cnPARTlog, cnWISlog As String
    ''' <summary>True when the connection string has no "provider", i.e. SQL Server.</summary>
    Public jeCNodsql, jeCNgksql, JeCNpartSQL, JeCNwisSQL, jeCNgkshapesql, jeCNodshapesql As Boolean
    ''' <summary>Windows user name.</summary>
    Public M_username As String
    ''' <summary>User name for registration when there is no login table.</summary>
    Public MUporabnik As String

    Private ReadOnly transakcije As New Dictionary(Of Object, Object)
    Private ReadOnly odprteZaTransakcijo As New List(Of Object)

#Region "Ukazi"
    Private Function JeSql(ByVal cn As Object) As Boolean
        Return TypeOf cn Is SqlConnection
    End Function

    ''' <summary>Opens a closed connection; True when this call opened it.</summary>
    Private Function Odpri(ByVal cn As Object) As Boolean
        If cn.State = ConnectionState.Open Then Return False
        cn.Open()
        Return True
    End Function

    ''' <summary>
    ''' Command for cn from SQL text or from a Sqlpar command; parameters come from the Sqlpar
    ''' command (as sql or as par), the transaction from tr or from the one pending on cn.
    ''' </summary>
    Private Function Ukaz(ByVal cn As Object, ByVal sql As Object, Optional ByVal par As Object = Nothing, Optional ByVal tr As Object = Nothing) As Object
        Dim cmd As Object
        If TypeOf sql Is IDbCommand Then
            par = sql
            sql = sql.CommandText
        End If
        If JeSql(cn) Then cmd = New SqlCommand(sql, cn) Else cmd = New OleDbCommand(sql, cn)
        If TypeOf par Is IDbCommand Then
            Dim vrednosti As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
            For Each p As Object In par.Parameters
                If Not vrednosti.ContainsKey(p.ParameterName) Then vrednosti.Add(p.ParameterName, p.Value)
            Next
            Parametri(cmd, vrednosti)
        End If
        If tr Is Nothing Then transakcije.TryGetValue(cn, tr)
        If tr IsNot Nothing Then cmd.Transaction = tr
        Return cmd
    End Function

    ''' <summary>
    ''' Adds a parameter for each @name of the command text: OLE DB binds by position, so each
    ''' occurrence gets one; SQL Server binds by name, so each name gets one.
    ''' </summary>
    Private Sub Parametri(ByVal cmd As Object, ByVal vrednosti As Dictionary(Of String, Object))
        For Each m As Match In Regex.Matches(cmd.CommandText, "(?<![@\w])@\w+")
            If TypeOf cmd Is SqlCommand AndAlso cmd.Parameters.Contains(m.Value) Then Continue For
            Dim v As Object = Nothing
            vrednosti.TryGetValue(m.Value, v)
            DodajParameter(cmd, m.Value, v)
        Next
    End Sub

    Private Sub DodajParameter(ByVal cmd As Object, ByVal ime As String, ByVal v As Object)
        If v Is Nothing Then v = DBNull.Value
        ' Jet refuses date parameters with fractions of a second.
        If TypeOf v Is Date AndAlso TypeOf cmd Is OleDbCommand Then v = CDate(v).AddTicks(-(CDate(v).Ticks Mod TimeSpan.TicksPerSecond))
        cmd.Parameters.AddWithValue(ime, v)
    End Sub

    Private Function Adapter(ByVal cmd As Object) As Object
        If TypeOf cmd Is SqlCommand Then Return New SqlDataAdapter(cmd)
        Return New OleDbDataAdapter(cmd)
    End Function

    ''' <summary>Runs a non-query command, opening the connection for it when closed.</summary>
    Private Function Izvedi(ByVal cn As Object, ByVal cmd As Object) As Integer
        Dim odprl As Boolean = Odpri(cn)
        Try
            Return cmd.ExecuteNonQuery()
        Finally
            If odprl Then cn.Close()
        End Try
    End Function

    ''' <summary>
    ''' A command with values bound in order to the @name placeholders of sql ("where
    ''' oznaka=@oznaka"). Najdiv, NajdivDR, getDR and getdt bind it to the connection they get.
    ''' </summary>
    Public Function Sqlpar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim cmd As Object
        If JeSql(ocnod) Then cmd = New SqlCommand(sql) Else cmd = New OleDbCommand(sql)
        Dim vrednosti As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
        For Each m As Match In Regex.Matches(sql, "(?<![@\w])@\w+")
            If Not vrednosti.ContainsKey(m.Value) AndAlso vrednosti.Count < values.Length Then vrednosti.Add(m.Value, values(vrednosti.Count))
        Next
        Parametri(cmd, vrednosti)
        Return cmd
    End Function

    ''' <summary>Executes a statement that returns no rows (UPDATE, DELETE, CREATE/DROP VIEW ...), from SQL text or a Sqlpar command.</summary>
    Public Sub CNexecute(ByVal cn As Object, ByVal sql As Object)
        Izvedi(cn, Ukaz(cn, sql))
    End Sub

    ''' <summary>Opens cn and begins a transaction, which every later command on cn joins until CommitTrans.</summary>
    Public Function BeginTrans(ByVal cn As Object) As Object
        If Odpri(cn) Then odprteZaTransakcijo.Add(cn)
        Dim tr As Object = cn.BeginTransaction()
        transakcije(cn) = tr
        Return tr
    End Function

    Public Sub CommitTrans(ByVal tr As Object)
        KoncajTrans(tr, True)
    End Sub

    ''' <summary>Undoes the transaction from BeginTrans after a failed command.</summary>
    Public Sub RollbackTrans(ByVal tr As Object)
        KoncajTrans(tr, False)
    End Sub

    ''' <summary>Commits or rolls back tr; later commands on its connection run without it, and a connection that BeginTrans opened is closed.</summary>
    Private Sub KoncajTrans(ByVal tr As Object, ByVal potrdi As Boolean)
        Dim cn As Object = tr.Connection
        If potrdi Then tr.Commit() Else tr.Rollback()
        transakcije.Remove(cn)
        If odprteZaTransakcijo.Remove(cn) Then cn.Close()
    End Sub
#End Region

#Region "Branje"
    ''' <summary>
    ''' The rows of the query. p3 = True reads only the columns (no rows); p3 = a Sqlpar command
    ''' gives the parameters of the sql.
    ''' </summary>
    Public Function getdt(ByVal cn As Object, ByVal sql As Object, Optional ByVal p3 As Object = Nothing) As DataTable
        Dim da As Object = Adapter(Ukaz(cn, sql, p3))
        Dim dt As New DataTable
        If TypeOf p3 Is Boolean AndAlso p3 Then da.FillSchema(dt, SchemaType.Source) Else da.Fill(dt)
        DaNePrivzeto(dt)
        Return dt
    End Function

    ''' <summary>A yes/no column that the database keeps from NULL (NOT NULL DEFAULT 0) reads False in a new row.</summary>
    Private Sub DaNePrivzeto(ByVal dt As DataTable)
        For Each c As DataColumn In dt.Columns
            If c.DataType Is GetType(Boolean) AndAlso Not c.AllowDBNull Then c.DefaultValue = False
        Next
    End Sub

    ''' <summary>The first row of the query, or Nothing.</summary>
    Public Function getDR(ByVal cn As Object, ByVal sql As Object, Optional ByVal par As Object = Nothing) As DataRow
        Dim dt As New DataTable
        Adapter(Ukaz(cn, sql, par)).Fill(0, 1, New DataTable() {dt})
        If dt.Rows.Count = 0 Then Return Nothing
        Return dt.Rows(0)
    End Function

    ''' <summary>True when the query finds a row; row receives it.</summary>
    Public Function NajdivDR(ByVal cn As Object, ByVal sql As Object, ByRef row As DataRow) As Boolean
        row = getDR(cn, sql)
        Return row IsNot Nothing
    End Function

    ''' <summary>
    ''' True when the query finds a row. The outputs receive its values: a one-column query fills
    ''' v1 with that column; with more columns the first is a key and v1..vn receive columns 1..n.
    ''' A Sqlpar command in place of v1 gives the parameters of sql, and the outputs follow it.
    ''' Outputs stay as they are when no row is found; NULL comes back as Nothing.
    ''' </summary>
    Public Function Najdiv(ByVal cn As Object, ByVal sql As Object, Optional ByRef v1 As Object = Nothing, Optional ByRef v2 As Object = Nothing,
                           Optional ByRef v3 As Object = Nothing, Optional ByRef v4 As Object = Nothing, Optional ByRef v5 As Object = Nothing,
                           Optional ByRef v6 As Object = Nothing) As Boolean
        Dim par As Object = Nothing
        If TypeOf v1 Is IDbCommand Then par = v1
        Dim r As DataRow = getDR(cn, sql, par)
        If r Is Nothing Then Return False
        Dim izhodi() As Object = {v1, v2, v3, v4, v5, v6}
        Dim prvi As Integer = If(r.Table.Columns.Count = 1, 0, 1)
        Dim zamik As Integer = If(par Is Nothing, 0, 1)
        For i As Integer = 0 To izhodi.Length - 1 - zamik
            If prvi + i >= r.Table.Columns.Count Then Exit For
            izhodi(zamik + i) = If(IsDBNull(r(prvi + i)), Nothing, r(prvi + i))
        Next
        v1 = izhodi(0) : v2 = izhodi(1) : v3 = izhodi(2) : v4 = izhodi(3) : v5 = izhodi(4) : v6 = izhodi(5)
        Return True
    End Function

    ''' <summary>
    ''' Fills a new DataSet from selectSql and hands back its adapter through da. With posodobljiv
    ''' the adapter gets insert, update and delete commands for updateSql (a plain "select * from
    ''' table" beside a join) or for selectSql.
    ''' </summary>
    Public Function getds(ByVal cn As Object, ByVal selectSql As String, ByRef da As Object, ByVal posodobljiv As Boolean,
                          Optional ByRef ds As DataSet = Nothing, Optional ByVal updateSql As String = "") As DataSet
        Return Napolni(cn, selectSql, da, posodobljiv, ds, updateSql, False)
    End Function

    ''' <summary>As getds, but only the columns are read, no rows.</summary>
    Public Function getdsSchema(ByVal cn As Object, ByVal selectSql As String, ByRef da As Object, ByVal posodobljiv As Boolean,
                                Optional ByRef ds As DataSet = Nothing, Optional ByVal updateSql As String = "") As DataSet
        Return Napolni(cn, selectSql, da, posodobljiv, ds, updateSql, True)
    End Function

    Private Function Napolni(ByVal cn As Object, ByVal selectSql As String, ByRef da As Object, ByVal posodobljiv As Boolean,
                             ByRef ds As DataSet, ByVal updateSql As String, ByVal samoShema As Boolean) As DataSet
        da = Adapter(Ukaz(cn, selectSql))
        da.MissingSchemaAction = MissingSchemaAction.AddWithKey
        If posodobljiv Then
            Dim daU As Object = If(updateSql > "", Adapter(Ukaz(cn, updateSql)), da)
            Dim cb As Object
            If JeSql(cn) Then
                cb = New SqlCommandBuilder(daU)
            Else
                cb = New OleDbCommandBuilder(daU)
                cb.QuotePrefix = "["
                cb.QuoteSuffix = "]"
            End If
            cb.ConflictOption = ConflictOption.OverwriteChanges
            If daU IsNot da Then
                Dim odprl As Boolean = Odpri(cn)
                Try
                    da.InsertCommand = cb.GetInsertCommand()
                    da.UpdateCommand = cb.GetUpdateCommand()
                    da.DeleteCommand = cb.GetDeleteCommand()
                Finally
                    If odprl Then cn.Close()
                End Try
            End If
        End If
        ds = New DataSet
        If samoShema Then da.FillSchema(ds, SchemaType.Source) Else da.Fill(ds)
        For Each dt As DataTable In ds.Tables
            DaNePrivzeto(dt)
        Next
        Return ds
    End Function

    ''' <summary>Attaches to an adapter from getds the handler that reads a new autonumber key back after each insert.</summary>
    Public Sub daaddhanlerwod(ByVal da As Object)
        If TypeOf da Is SqlDataAdapter Then
            RemoveHandler CType(da, SqlDataAdapter).RowUpdated, AddressOf sqlPoVstavljanju
            AddHandler CType(da, SqlDataAdapter).RowUpdated, AddressOf sqlPoVstavljanju
        Else
            RemoveHandler CType(da, OleDbDataAdapter).RowUpdated, AddressOf olePoVstavljanju
            AddHandler CType(da, OleDbDataAdapter).RowUpdated, AddressOf olePoVstavljanju
        End If
    End Sub

    Private Sub olePoVstavljanju(ByVal sender As Object, ByVal e As OleDbRowUpdatedEventArgs)
        VpisiKljuc(e)
    End Sub

    Private Sub sqlPoVstavljanju(ByVal sender As Object, ByVal e As SqlRowUpdatedEventArgs)
        VpisiKljuc(e)
    End Sub

    Private Sub VpisiKljuc(ByVal e As Object)
        If e.StatementType <> StatementType.Insert OrElse e.Status <> UpdateStatus.Continue Then Exit Sub
        For Each c As DataColumn In e.Row.Table.Columns
            If c.AutoIncrement Then
                Dim cmd As Object = Ukaz(e.Command.Connection, "SELECT @@IDENTITY", , e.Command.Transaction)
                c.ReadOnly = False
                e.Row(c) = cmd.ExecuteScalar()
            End If
        Next
    End Sub
#End Region

#Region "Pisanje"
    ''' <summary>
    ''' INSERT INTO table (cols) VALUES (vals), values as parameters. tr is an open transaction;
    ''' kljuc receives the new autonumber key.
    ''' </summary>
    Public Sub INSERTDR(ByVal cn As Object, ByVal table As String, ByVal cols() As String, ByVal vals() As Object,
                        Optional ByVal tr As Object = Nothing, Optional ByRef kljuc As Object = Nothing)
        Dim imena(cols.Length - 1), mesta(cols.Length - 1) As String
        For i As Integer = 0 To cols.Length - 1
            imena(i) = "[" & cols(i) & "]"
            mesta(i) = "@p" & i
        Next
        Dim cmd As Object = Ukaz(cn, "insert into " & table & " (" & String.Join(",", imena) & ") values (" & String.Join(",", mesta) & ")", , tr)
        For i As Integer = 0 To cols.Length - 1
            DodajParameter(cmd, mesta(i), vals(i))
        Next
        Dim odprl As Boolean = Odpri(cn)
        Try
            cmd.ExecuteNonQuery()
            Dim id As Object = Ukaz(cn, "SELECT @@IDENTITY", , cmd.Transaction).ExecuteScalar()
            kljuc = If(IsDBNull(id), Nothing, id)
        Finally
            If odprl Then cn.Close()
        End Try
    End Sub

    ''' <summary>Inserts the row's values (columns that are not autonumber and not NULL).</summary>
    Public Sub INSERTDR(ByVal cn As Object, ByVal table As String, ByVal row As DataRow)
        Vstavi(cn, table, row, Nothing)
    End Sub

    Private Sub Vstavi(ByVal cn As Object, ByVal table As String, ByVal row As DataRow, ByVal tr As Object)
        Dim cols As New List(Of String), vals As New List(Of Object)
        For Each c As DataColumn In row.Table.Columns
            If Not c.AutoIncrement AndAlso Not IsDBNull(row(c)) Then
                cols.Add(c.ColumnName)
                vals.Add(row(c))
            End If
        Next
        INSERTDR(cn, table, cols.ToArray, vals.ToArray, tr)
    End Sub

    ''' <summary>
    ''' UPDATE table SET cols = vals whereSql. Values come as parameters; given as a String() they
    ''' are SQL expressions ("letnidopust + 16").
    ''' </summary>
    Public Sub updateDR(ByVal cn As Object, ByVal table As String, ByVal cols() As String, ByVal vals() As Object,
                        Optional ByVal whereSql As String = "", Optional ByVal tr As Object = Nothing)
        Dim izrazi As Boolean = TypeOf vals Is String()
        Dim nastavi(cols.Length - 1) As String
        For i As Integer = 0 To cols.Length - 1
            nastavi(i) = "[" & cols(i) & "]=" & If(izrazi, vals(i), "@p" & i)
        Next
        Dim cmd As Object = Ukaz(cn, "update " & table & " set " & String.Join(",", nastavi) & " " & whereSql, , tr)
        If Not izrazi Then
            For i As Integer = 0 To cols.Length - 1
                DodajParameter(cmd, "@p" & i, vals(i))
            Next
        End If
        Izvedi(cn, cmd)
    End Sub

    ''' <summary>
    ''' Writes the row back as its state says: an added row is inserted, a deleted one deleted by
    ''' whereSql, a modified one updated in its changed columns. celo = True updates the whole row
    ''' (all but autonumber columns) whatever its state.
    ''' </summary>
    Public Sub updateDR(ByVal cn As Object, ByVal table As String, ByVal row As DataRow, Optional ByVal whereSql As String = "",
                        Optional ByVal tr As Object = Nothing, Optional ByVal celo As Boolean = False)
        If Not celo AndAlso row.RowState = DataRowState.Added Then
            Vstavi(cn, table, row, tr)
        ElseIf Not celo AndAlso row.RowState = DataRowState.Deleted Then
            Izvedi(cn, Ukaz(cn, "delete from " & table & " " & whereSql, , tr))
        Else
            Dim samoSpremenjeni As Boolean = Not celo AndAlso row.HasVersion(DataRowVersion.Original)
            Dim cols As New List(Of String), vals As New List(Of Object)
            For Each c As DataColumn In row.Table.Columns
                If Not c.AutoIncrement AndAlso Not (samoSpremenjeni AndAlso row(c, DataRowVersion.Original).Equals(row(c))) Then
                    cols.Add(c.ColumnName)
                    vals.Add(row(c))
                End If
            Next
            If cols.Count > 0 Then updateDR(cn, table, cols.ToArray, vals.ToArray, whereSql, tr)
        End If
    End Sub

    ''' <summary>Adds amount to a numeric column: column = column + amount (NULL counts as 0).</summary>
    Public Sub updatevsota(ByVal cn As Object, ByVal table As String, ByVal column As String, ByVal amount As Object, ByVal whereSql As String, Optional ByVal tr As Object = Nothing)
        Dim cmd As Object = Ukaz(cn, "update " & table & " set [" & column & "]=" & IIFISNULL(cn, column, "0") & " + @znesek " & whereSql, , tr)
        DodajParameter(cmd, "@znesek", amount)
        Izvedi(cn, cmd)
    End Sub

    ''' <summary>Increments the number in table.column of the row found by whereSql and returns it.</summary>
    Public Function updatestevec(ByVal cn As Object, ByVal table As String, ByVal column As String, ByVal whereSql As String) As Object
        Dim v As Object = Nothing
        Najdiv(cn, "select " & column & " from " & table & " " & whereSql, v)
        Dim nova As Object = Val(CStr(v)) + 1
        updateDR(cn, table, New String() {column}, New Object() {nova}, whereSql)
        Return nova
    End Function

    ''' <summary>As updatestevec for a text counter; leading zeros keep the counter's width ("0099" -> "0100").</summary>
    Public Function updatestevecString(ByVal cn As Object, ByVal table As String, ByVal column As String, ByVal whereSql As String) As String
        Dim v As Object = Nothing
        Najdiv(cn, "select " & column & " from " & table & " " & whereSql, v)
        Dim staro As String = Trim(CStr(v))
        Dim nova As String = CStr(Val(staro) + 1).PadLeft(staro.Length, "0"c)
        updateDR(cn, table, New String() {column}, New Object() {nova}, whereSql)
        Return nova
    End Function
#End Region

#Region "Dnevnik sprememb"
    ''' <summary>
    ''' Writes a row of the change log: table, event (Update/Delete/Insert), user, time and the
    ''' row's values before the change as XML. Nothing is written when logCn is Nothing.
    ''' </summary>
    Public Sub Pisi_DBlog(ByVal logCn As Object, ByVal table As String, ByVal stmtType As StatementType, ByVal row As DataRow, Optional ByVal flag As Boolean = False)
        If logCn Is Nothing Then Exit Sub
        Dim verzija As DataRowVersion = DataRowVersion.Default
        If row.HasVersion(DataRowVersion.Original) AndAlso (row.RowState = DataRowState.Modified OrElse row.RowState = DataRowState.Deleted) Then verzija = DataRowVersion.Original
        Dim vsebina As New XElement("row")
        For Each c As DataColumn In row.Table.Columns
            If Not IsDBNull(row(c, verzija)) Then vsebina.Add(New XElement(Xml.XmlConvert.EncodeLocalName(c.ColumnName), row(c, verzija)))
        Next
        INSERTDR(logCn, "dblog", New String() {"tabela", "dogodek", "uporabnik", "datum", "vsebina"},
                 New Object() {table, stmtType.ToString, vbmir.m_userlog, Now, vsebina.ToString(SaveOptions.DisableFormatting)})
    End Sub

    ''' <summary>Logs the row found by whereSql as an Update before column is written with newValue.</summary>
    Public Sub UPdatelog(ByVal cn As Object, ByVal logCn As Object, ByVal table As String, ByVal whereSql As String, ByVal column As String, ByVal newValue As Object)
        Dim r As DataRow = Nothing
        If logCn IsNot Nothing AndAlso NajdivDR(cn, "select * from " & table & " " & whereSql, r) Then Pisi_DBlog(logCn, table, StatementType.Update, r)
    End Sub

    ''' <summary>Tries the log connection; when it can't be opened it becomes Nothing and logging is skipped.</summary>
    Public Sub TESTLOGCN(ByRef logCn As Object)
        If logCn Is Nothing Then Exit Sub
        Try
            If Odpri(logCn) Then logCn.Close()
        Catch ex As Exception
            logCn = Nothing
        End Try
    End Sub
#End Region

#Region "SQL besedilo"
    ''' <summary>value as an SQL string literal, quotes doubled; vNarekovajih = False leaves out the outer quotes.</summary>
    Public Function SqlStr(ByVal value As Object, Optional ByVal vNarekovajih As Boolean = True) As String
        Dim s As String = Replace(If(IsDBNull(value), "", CStr(value)), "'", "''")
        Return If(vNarekovajih, "'" & s & "'", s)
    End Function

    ''' <summary>" where cond" when whereSoFar is empty, else whereSoFar & " and cond".</summary>
    Public Function SqlWHEREand(ByVal whereSoFar As String, ByVal condition As String) As String
        If Trim(whereSoFar) = "" Then Return " where " & condition
        Return whereSoFar & " and " & condition
    End Function

    ''' <summary>Date literal: #mm/dd/yyyy# for Access, 'yyyymmdd' for SQL Server.</summary>
    Public Function sqlDatevalue(ByVal cn As Object, ByVal dateValue As Object) As String
        Dim d As Date = CDate(dateValue)
        If JeSql(cn) Then Return "'" & d.ToString("yyyyMMdd", Globalization.CultureInfo.InvariantCulture) & "'"
        Return d.ToString("\#MM\/dd\/yyyy\#", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Condition "field is NULL" in the dialect of cn.</summary>
    Public Function sqlISNULL(ByVal cn As Object, ByVal field As String) As String
        If JeSql(cn) Then Return " (" & field & " is null) "
        Return " isnull(" & field & ") "
    End Function

    ''' <summary>field, or default when it is NULL, in the dialect of cn.</summary>
    Public Function IIFISNULL(ByVal cn As Object, ByVal field As String, Optional ByVal [default] As String = "0") As String
        If JeSql(cn) Then Return "isnull(" & field & "," & [default] & ")"
        Return "iif(isnull(" & field & ")," & [default] & "," & field & ")"
    End Function

    ''' <summary>Conditional expression in the dialect of ocnod.</summary>
    Public Function SQLIIF(ByVal condition As String, ByVal whenTrue As String, ByVal whenFalse As String) As String
        If JeSql(ocnod) Then Return "(case when " & condition & " then " & whenTrue & " else " & whenFalse & " end)"
        Return "iif(" & condition & "," & whenTrue & "," & whenFalse & ")"
    End Function

    ''' <summary>Database name (Initial Catalog) of an SQL Server connection string; "" when it has none.</summary>
    Public Function izloci_sqlime(ByVal connString As String) As String
        Return Vrednost(connString, "Initial Catalog", "Database")
    End Function

    ''' <summary>The SQL Server connection string of the change-log database: the same server and login, the database name plus "_log".</summary>
    Public Function Sql_dnevnik(ByVal connString As String) As String
        Return New SqlConnectionStringBuilder(connString) With {.InitialCatalog = izloci_sqlime(connString) & "_log"}.ConnectionString
    End Function

    ''' <summary>File name without extension of the Access database in an OLE DB connection string ("OD").</summary>
    Public Function izloci_DB(ByVal connString As String) As String
        Dim pot As String = Vrednost(connString, "Data Source")
        pot = pot.Substring(pot.LastIndexOfAny({"\"c, "/"c}) + 1)
        If pot.Contains(".") Then pot = pot.Substring(0, pot.LastIndexOf("."))
        Return pot
    End Function

    Private Function Vrednost(ByVal connString As String, ByVal ParamArray kljuci() As String) As String
        Dim b As New Common.DbConnectionStringBuilder
        b.ConnectionString = connString
        Dim v As Object = Nothing
        For Each k As String In kljuci
            If b.TryGetValue(k, v) Then Return CStr(v)
        Next
        Return ""
    End Function
#End Region

#Region "Shema"
    ''' <summary>True when the table exists in the database of cn.</summary>
    Public Function jetable(ByVal cn As Object, ByVal tableName As String) As Boolean
        Try
            getdt(cn, "select * from " & tableName, True)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>True when the SQL server of cn has a database of that name.</summary>
    Public Function EXISTSDB(ByVal cn As Object, ByVal dbName As String) As Boolean
        Return Najdiv(cn, Sqlpar("select name from master.sys.databases where name=@ime", dbName))
    End Function

    ''' <summary>True when the table (of a DataTable, DataRow or DataRowView) has that column.</summary>
    Public Function Jefield(ByVal tableOrRow As Object, ByVal column As String) As Boolean
        Dim t As DataTable = Nothing
        If TypeOf tableOrRow Is DataTable Then
            t = tableOrRow
        ElseIf TypeOf tableOrRow Is DataRow Then
            t = CType(tableOrRow, DataRow).Table
        ElseIf TypeOf tableOrRow Is DataRowView Then
            t = CType(tableOrRow, DataRowView).Row.Table
        End If
        Return t IsNot Nothing AndAlso t.Columns.Contains(column)
    End Function

    ''' <summary>Maximum length of a text column of the table (32767, the TextBox default, when it has none).</summary>
    Public Function DTFieldssize(ByVal table As DataTable, ByVal column As String) As Integer
        If Not table.Columns.Contains(column) OrElse table.Columns(column).MaxLength < 0 Then Return 32767
        Return table.Columns(column).MaxLength
    End Function

    ''' <summary>True when the row has changes not yet saved (added, modified or being edited).</summary>
    Public Function ISDRchanged(ByVal row As DataRow) As Boolean
        Return row.RowState = DataRowState.Added OrElse row.RowState = DataRowState.Modified OrElse row.HasVersion(DataRowVersion.Proposed)
    End Function

    ''' <summary>Sets every yes/no column of the row that is NULL to False.</summary>
    Public Sub SETDEFtofalse(ByVal row As DataRow)
        For Each c As DataColumn In row.Table.Columns
            If c.DataType Is GetType(Boolean) AndAlso IsDBNull(row(c)) Then row(c) = False
        Next
    End Sub
#End Region

#Region "Vezave"
    ''' <summary>
    ''' Binds the control's value to field of source: Checked for check boxes and radio buttons,
    ''' Value for controls that have one (UCdate, NumericTextbox), Text for the rest.
    ''' </summary>
    Public Sub Bind(ByVal ctl As Control, ByVal source As Object, ByVal field As String)
        Dim lastnost As String = "Text"
        If TypeOf ctl Is CheckBox OrElse TypeOf ctl Is RadioButton Then
            lastnost = "Checked"
        ElseIf ctl.GetType.GetProperty("Value") IsNot Nothing Then
            lastnost = "Value"
        End If
        Dim b As Binding = ctl.DataBindings(lastnost)
        ' Mono's Remove leaves the binding on the control's Validating, where it would still write
        ' the value shown into the row bound before (a card re-pointed at another row).
        If b IsNot Nothing Then b.DataSourceUpdateMode = DataSourceUpdateMode.Never : ctl.DataBindings.Remove(b)
        b = New Binding(lastnost, source, field, True)
        If lastnost = "Checked" Then b.NullValue = False
        If lastnost = "Value" AndAlso TypeOf ctl Is NumericTextbox Then b.NullValue = 0D
        ctl.DataBindings.Add(b)
    End Sub

    ''' <summary>Sets the control's text and writes it through its bindings to the data source.</summary>
    Public Sub SetText(ByVal ctl As Control, ByVal value As Object)
        ctl.Text = If(IsDBNull(value), "", CStr(value))
        For Each b As Binding In ctl.DataBindings
            b.WriteValue()
        Next
    End Sub

    ''' <summary>Sets Checked and writes it through the bindings to the data source.</summary>
    Public Sub Setchecked(ByVal chk As CheckBox, ByVal value As Boolean)
        chk.Checked = value
        For Each b As Binding In chk.DataBindings
            b.WriteValue()
        Next
    End Sub
#End Region
End Module
