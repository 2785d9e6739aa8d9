Imports System.Text.RegularExpressions

''' <summary>
''' Change history of a table, or of one record of it, from the log database (table dblog that
''' WNDATA.Pisi_DBlog writes): one grid row per logged change, with the record's values before it.
''' An empty key value lists the whole table; pogoj ("where ...") narrows it further.
''' </summary>
Public Class sifzgodovinaTAB

    Private ReadOnly logcn As Object
    Private ReadOnly tabela, kljuc, naziv, pogoj As String
    Private ReadOnly vrednost As Object

    Public Sub New(ByVal program As String, ByVal logcn As Object, ByVal tabela As String, ByVal kljuc As String, ByVal naziv As String, ByVal opis As String, ByVal vrednost As Object, Optional ByVal pogoj As String = "")
        InitializeComponent()
        Me.logcn = logcn
        Me.tabela = tabela
        Me.kljuc = kljuc
        Me.naziv = naziv
        Me.vrednost = vrednost
        Me.pogoj = pogoj & ""
        Me.Text = "Zgodovina sprememb " & program & ": " & tabela
        Label1.Text = opis & " " & vrednost
    End Sub

    Private Function Ustreza(ByVal t As DataTable, ByVal v As DataRow) As Boolean
        If kljuc = "" OrElse Trim(vrednost & "") = "" Then Return True
        If Not t.Columns.Contains(kljuc) OrElse IsDBNull(v(kljuc)) Then Return False
        Dim d As Date
        If TypeOf vrednost Is Date Then Return Date.TryParse(v(kljuc), d) AndAlso d.Date = CDate(vrednost).Date
        Return String.Equals(Trim(v(kljuc)), Trim(vrednost), StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>The logged changes of the table (and key value), oldest first.</summary>
    Public Function Napolni() As DataTable
        Dim t As New DataTable("zgodovina")
        t.Columns.Add("datum", GetType(Date))
        t.Columns.Add("dogodek")
        t.Columns.Add("uporabnik")
        Dim log As DataTable = WNDATA.getdt(logcn, "select * from dblog order by id")
        If Not IsNothing(log) Then
            For Each r As DataRow In log.Rows
                If Not String.Equals(Trim(r("tabela") & ""), tabela, StringComparison.OrdinalIgnoreCase) Then Continue For
                Dim x As XElement = XElement.Parse(r("vsebina") & "")
                For Each el As XElement In x.Elements()
                    If Not t.Columns.Contains(el.Name.LocalName) Then t.Columns.Add(el.Name.LocalName)
                Next
                Dim v As DataRow = t.NewRow()
                v("datum") = r("datum") : v("dogodek") = r("dogodek") : v("uporabnik") = r("uporabnik")
                For Each el As XElement In x.Elements()
                    v(el.Name.LocalName) = el.Value
                Next
                If Ustreza(t, v) Then t.Rows.Add(v)
            Next
        End If
        For Each ime As String In {naziv, kljuc}
            If ime > "" AndAlso t.Columns.Contains(ime) Then t.Columns(ime).SetOrdinal(3)
        Next
        If pogoj.Trim > "" Then
            ' Date columns are typed so that a date condition such as "where datumo=#12/31/2025#" applies.
            Dim tt As DataTable = t.Clone()
            For Each c As DataColumn In tt.Columns
                If c.Ordinal > 2 AndAlso t.Rows.Cast(Of DataRow)().All(Function(v) IsDBNull(v(c.Ordinal)) OrElse Regex.IsMatch(v(c.Ordinal), "^\d{4}-\d\d-\d\d")) Then c.DataType = GetType(Date)
            Next
            For Each v As DataRow In t.Rows
                tt.ImportRow(v)
            Next
            Try
                t = New DataView(tt, Regex.Replace(pogoj, "^\s*where\s", "", RegexOptions.IgnoreCase), "", DataViewRowState.CurrentRows).ToTable()
            Catch ex As Exception
                ' A condition on a column the log does not hold matches nothing.
                t = tt.Clone()
            End Try
        End If
        Return t
    End Function

    Private Sub sifzgodovinaTAB_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        TABELABindingSource.DataSource = Napolni()
        DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
        DGtabela.DataSource = TABELABindingSource
    End Sub

End Class
