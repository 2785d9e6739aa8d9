Imports System.Data.OleDb
''' <summary>
''' Brings the open databases up to the program's schema: the tables and columns that the
''' templates in ODMDB beside the program have and a database lacks are added to it.
''' </summary>
Public Class FrmDBsync
    ''' <summary>
    ''' Runs Uskladi over three databases in turn and lists what each one gained, indented under its
    ''' file name.
    ''' </summary>
    Private Sub GumbUskladi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbUskladi.Click
        Porocilo.Items.Clear()
        SetHourglass()
        Try
            ' Each pair is a connection and the file name of its template; a connection that is
            ' not an OleDbConnection, for example one never set, is skipped with no line in the
            ' list.
            For Each par As Object() In New Object()() {New Object() {ocnod, "OD.MDB"}, New Object() {ocnPART, "PARTNER.MDB"}, New Object() {ocnwis, "WISSIF.MDB"}}
                If TypeOf par(0) Is OleDbConnection Then
                    Porocilo.Items.Add(par(1))
                    ' The template has the same file name as the database, in ODMDB under the
                    ' program's folder.
                    For Each s As String In Uskladi(par(0), Application.StartupPath & "\ODMDB\" & par(1))
                        Porocilo.Items.Add("   " & s)
                    Next
                End If
            Next
            Porocilo.Items.Add("Končano.")
        Catch ex As Exception
            Porocilo.Items.Add(ex.Message)
        End Try
        ' Reached after success and after a caught error alike, so the hourglass is reset either
        ' way.
        Setnormal()
    End Sub

    ''' <summary>Adds to the database of cn what the template has and it lacks; returns what was added.</summary>
    Public Function Uskladi(ByVal cn As OleDbConnection, ByVal predloga As String) As List(Of String)
        Dim dodano As New List(Of String)
        Dim stolpci As DataTable
        ' The template is opened only to read its column schema, and it is closed again before the
        ' target is touched.
        Using cnp As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & predloga)
            cnp.Open()
            stolpci = cnp.GetSchema("Columns")
        End Using
        ' The target connection is opened if it is closed, and it is left open afterwards.
        If cn.State = ConnectionState.Closed Then cn.Open()
        Dim obstojeci As DataTable = cn.GetSchema("Columns")
        For Each t As String In stolpci.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("TABLE_NAME"))).Distinct
            Dim tabela As String = t
            ' Template columns of this table with no same-named column in the target, with names
            ' compared without case; for a table the target lacks entirely, nothing matches, so
            ' novi holds all its columns.
            Dim novi = stolpci.Rows.Cast(Of DataRow).Where(Function(r) String.Compare(r("TABLE_NAME"), tabela, True) = 0 AndAlso
                Not obstojeci.Rows.Cast(Of DataRow).Any(Function(o) String.Compare(o("TABLE_NAME"), tabela, True) = 0 AndAlso String.Compare(o("COLUMN_NAME"), r("COLUMN_NAME"), True) = 0)).ToList
            ' A table whose columns all exist already is left as it is, even if their types
            ' differ.
            If novi.Count = 0 Then Continue For
            If Not WNDATA.jetable(cn, tabela) Then
                ' A new table gets the template's full definition, with its key, counter, defaults
                ' and NOT NULL.
                WNDATA.CNexecute(cn, "CREATE TABLE [" & tabela & "] (" & Definicija(predloga, tabela, novi) & ")")
                dodano.Add("tabela " & tabela)
            Else
                For Each r As DataRow In novi
                    ' A column added to an existing table gets only its name and type from
                    ' Stolpec, with no default, NOT NULL or UNIQUE.
                    WNDATA.CNexecute(cn, "ALTER TABLE [" & tabela & "] ADD COLUMN " & Stolpec(r))
                    dodano.Add(tabela & "." & r("COLUMN_NAME"))
                Next
            End If
        Next
        Return dodano
    End Function
    ''' <summary>The template's own definition of a table in Jet DDL: its columns with their defaults,
    ''' NOT NULL and UNIQUE, the autonumber (COUNTER) and the primary key, as the template's key info gives them.</summary>
    Private Function Definicija(ByVal predloga As String, ByVal tabela As String, ByVal stolpci As List(Of DataRow)) As String
        Dim info As DataTable
        Using cnp As New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & predloga)
            cnp.Open()
            ' SchemaOnly with KeyInfo reads no rows but gives per-column flags IsAutoIncrement,
            ' IsKey and IsUnique, which GetSchema("Columns") lacks.
            Using r As OleDbDataReader = New OleDbCommand("SELECT * FROM [" & tabela & "]", cnp).ExecuteReader(CommandBehavior.KeyInfo Or CommandBehavior.SchemaOnly)
                info = r.GetSchemaTable()
            End Using
        End Using
        ' Je tells whether the schema-table row of the named column has the given flag set,
        ' matching the name without case.
        Dim Je = Function(ime As Object, lastnost As String) info.Rows.Cast(Of DataRow).Any(Function(i) String.Compare(i("ColumnName"), ime, True) = 0 AndAlso Fnb(i(lastnost)))
        ' An autonumber column becomes COUNTER instead of its type; UNIQUE is left off key
        ' columns, since the primary key already makes them unique.
        Dim deli As List(Of String) = stolpci.Select(Function(r) CStr(If(Je(r("COLUMN_NAME"), "IsAutoIncrement"), "[" & r("COLUMN_NAME") & "] COUNTER", Stolpec(r)) &
            If(IsDBNull(r("COLUMN_DEFAULT")), "", " DEFAULT " & r("COLUMN_DEFAULT")) & If(Fnb(r("IS_NULLABLE")), "", " NOT NULL") &
            If(Je(r("COLUMN_NAME"), "IsUnique") AndAlso Not Je(r("COLUMN_NAME"), "IsKey"), " UNIQUE", ""))).ToList
        Dim kljuc = stolpci.Where(Function(r) Je(r("COLUMN_NAME"), "IsKey")).Select(Function(r) "[" & r("COLUMN_NAME") & "]").ToList
        ' Example: key columns ID and Leto give "CONSTRAINT PrimaryKey PRIMARY KEY ([ID],
        ' [Leto])"; with no key column, no constraint is added.
        If kljuc.Count > 0 Then deli.Add("CONSTRAINT PrimaryKey PRIMARY KEY (" & String.Join(", ", kljuc) & ")")
        Return String.Join(", ", deli)
    End Function
    ''' <summary>The column's definition in Jet DDL from its OLE DB type.</summary>
    Private Function Stolpec(ByVal r As DataRow) As String
        Dim tip As String
        Select Case CType(r("DATA_TYPE"), OleDbType)
            Case OleDbType.WChar, OleDbType.VarWChar, OleDbType.Char, OleDbType.VarChar
                ' A length from 1 to 255 gives TEXT of that length, so 40 gives TEXT(40); 0, a
                ' missing length or anything over 255 gives MEMO.
                tip = If(Fn(r("CHARACTER_MAXIMUM_LENGTH")) > 0 And Fn(r("CHARACTER_MAXIMUM_LENGTH")) <= 255, "TEXT(" & r("CHARACTER_MAXIMUM_LENGTH") & ")", "MEMO")
            ' SmallInt and BigInt also become INTEGER.
            Case OleDbType.Integer, OleDbType.SmallInt, OleDbType.BigInt : tip = "INTEGER"
            Case OleDbType.Boolean : tip = "BIT"
            Case OleDbType.Date, OleDbType.DBDate, OleDbType.DBTimeStamp : tip = "DATETIME"
            Case OleDbType.Double, OleDbType.Single : tip = "DOUBLE"
            ' Any type not listed above, Currency among them, becomes CURRENCY.
            Case Else : tip = "CURRENCY"
        End Select
        Return "[" & r("COLUMN_NAME") & "] " & tip
    End Function
End Class
