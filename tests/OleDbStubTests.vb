Imports System.Reflection

''' <summary>
''' The stand-in for System.Data.OleDb (stubs/) with Jet SQL as the program sends it. The test
''' project sees OleDbConnection both in System.Data and in the program, so the program's classes
''' are made by name (OleDb.Nov) and used late-bound, as the program's Object connections are.
''' </summary>
Public Class OleDbStubTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "oledb_" & Guid.NewGuid.ToString("N"))
    Private ReadOnly odprte As New List(Of Object)

    Public Sub New()
        Directory.CreateDirectory(dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each cn In odprte
            cn.Dispose()
        Next
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>An open connection on a new database after the sql (Jet string, Windows path, other case).</summary>
    Private Function Baza(ime As String, ParamArray sql() As String) As Object
        File.WriteAllBytes(Path.Combine(dir, ime), {})
        Dim cn = OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dir.Replace("/", "\") & "\" & ime.ToLower)
        cn.Open()
        odprte.Add(cn)
        For Each s In sql
            OleDb.Nov("OleDbCommand", s, cn).ExecuteNonQuery()
        Next
        Return cn
    End Function

    ''' <summary>A command with its parameters @p0, @p1 ...</summary>
    Private Shared Function Ukaz(cn As Object, sql As String, ParamArray vrednosti() As Object) As Object
        Dim cmd = OleDb.Nov("OleDbCommand", sql, cn)
        For i = 0 To vrednosti.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, vrednosti(i))
        Next
        Return cmd
    End Function

    Private Shared Function Scalar(cn As Object, sql As String, ParamArray vrednosti() As Object) As Object
        Return Ukaz(cn, sql, vrednosti).ExecuteScalar()
    End Function

    <Fact>
    Public Sub Dates_kept_by_parameter_compare_with_Jet_literals_and_functions()
        Dim cn = Baza("OD.MDB", "create table prometvp (kljuc INTEGER PRIMARY KEY AUTOINCREMENT, datumo DATETIME, vrednost DECIMAL(18,4), aktiven BIT)",
                      "insert into prometvp (datumo, vrednost, aktiven) values (#10/31/2024#, 5.5, true)")
        Ukaz(cn, "insert into prometvp (datumo, vrednost, aktiven) values (@p0, @p1, @p2)", New Date(2024, 10, 31), 2.25D, False).ExecuteNonQuery()
        Assert.Equal(2L, Scalar(cn, "select count(*) from prometvp where datumo=#10/31/2024#"))
        Assert.Equal(2L, Scalar(cn, "select count(*) from prometvp where datumo=@p0", New Date(2024, 10, 31)))
        Assert.Equal(2L, Scalar(cn, "select count(*) from prometvp where datumo=datevalue('" & New Date(2024, 10, 31, 13, 5, 0) & "')"))
        Assert.Equal(2L, Scalar(cn, "select count(*) from prometvp where year(datumo)=2024 and month(datumo)=10"))
        Assert.Equal(New Date(2024, 10, 31), Scalar(cn, "select top 1 datumo from prometvp"))
        Assert.Equal(5.5D, Scalar(cn, "select vrednost from prometvp where aktiven=true"))
        Assert.Equal(2.25D, Scalar(cn, "select vrednost from prometvp where not aktiven"))
    End Sub

    <Fact>
    Public Sub Jet_functions_text_joins_top_delete_star_and_like()
        Dim cn = Baza("OD.MDB", "create table prometp (kljuc INTEGER PRIMARY KEY AUTOINCREMENT, delavec VARCHAR(10), vrednost DECIMAL(18,4), neplacano DECIMAL(18,4))",
                      "create table sifzaposleni (oznaka VARCHAR(10) COLLATE NOCASE, priimek VARCHAR(40) COLLATE NOCASE, ime VARCHAR(40))",
                      "insert into prometp (delavec, vrednost, neplacano) values ('001', 10, null), ('001', 20, 5), ('002', 1, 1)",
                      "insert into sifzaposleni values ('A01', 'Šuštar', 'Žan'), ('002', 'čeh', 'Ana')")
        ' IzpisiOD.8: value plus unpaid, Null counted as 0.
        Assert.Equal(35.0, Scalar(cn, "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost from prometp where delavec='001'"))
        Assert.Equal("Šuštar Žan", Scalar(cn, "Select priimek+' '+ime as Ime from sifzaposleni where oznaka='a01'"))
        Assert.Equal("čeh Ana", Scalar(cn, "Select priimek & ' ' & ime from sifzaposleni where left(oznaka,1)='0'"))
        Assert.Equal("002", Scalar(cn, "SELECT top 1 delavec FROM prometp order by vrednost"))
        Assert.Equal("A01", Scalar(cn, "select oznaka from sifzaposleni where priimek like '%ŠTA%'"))
        Assert.Equal("002", Scalar(cn, "select oznaka from sifzaposleni where priimek like @p0", "Č%"))
        Assert.Equal("002", Scalar(cn, "select oznaka from sifzaposleni where priimek=@p0", "ČEH"))
        Assert.Equal(2, Ukaz(cn, "DELETE * FROM prometp where delavec=@p0", "001").ExecuteNonQuery())
        Assert.Equal(1L, Scalar(cn, "select count(*) from prometp"))
        ' Sums of money filled into a table keep their cents, also when the first group's sum is whole.
        Ukaz(cn, "insert into prometp (delavec, vrednost) values ('003', 200), ('004', 200), ('004', 12.4)").ExecuteNonQuery()
        Dim dt As New DataTable
        OleDb.Nov("OleDbDataAdapter", "select delavec, sum(vrednost) as s from prometp where delavec>'002' group by delavec order by delavec", cn).Fill(dt)
        Assert.Equal(212.4D, CDec(dt.Rows(1)("s")))
    End Sub

    ''' <summary>As the sif* forms do: grid rows saved through an adapter, the new key read back in RowUpdated.</summary>
    <Fact>
    Public Sub Adapter_insert_reads_identity_back_in_RowUpdated()
        Dim cn = Baza("OD.MDB", "create table sk_osnov (kljuc INTEGER PRIMARY KEY AUTOINCREMENT, sifra VARCHAR(4), datum DATETIME, procent DECIMAL(18,4), aktiven BIT)",
                      "insert into sk_osnov (sifra) values ('X')")
        Dim da = OleDb.Nov("OleDbDataAdapter", "select * from sk_osnov", cn)
        Dim cb = OleDb.Nov("OleDbCommandBuilder", da)
        Dim ev As EventInfo = da.GetType().GetEvent("RowUpdated")
        ev.AddEventHandler(da, [Delegate].CreateDelegate(ev.EventHandlerType, Me, GetType(OleDbStubTests).GetMethod("PoVpisu", BindingFlags.NonPublic Or BindingFlags.Instance)))
        Dim dt As New DataTable
        da.Fill(dt)
        Dim r = dt.Rows.Add(DBNull.Value, "A", New Date(2025, 1, 31), 12.5D, True)
        dt.Rows(0)("procent") = 1D
        da.Update(dt)
        Assert.Equal(Scalar(cn, "select kljuc from sk_osnov where sifra='A' and datum=#1/31/2025# and aktiven=true"), r("kljuc"))
        Assert.Equal(1D, Scalar(cn, "select procent from sk_osnov where sifra='X'"))
        dt.Clear()
        da.Fill(dt)
        Assert.Equal({GetType(Long), GetType(String), GetType(Date), GetType(Decimal), GetType(Boolean)}, dt.Columns.Cast(Of DataColumn).Select(Function(c) c.DataType))
    End Sub

    Private Sub PoVpisu(sender As Object, args As Object)
        If args.StatementType = StatementType.Insert Then
            args.Row("kljuc") = OleDb.Nov("OleDbCommand", "SELECT @@IDENTITY", args.Command.Connection).ExecuteScalar()
        End If
    End Sub

    <Fact>
    Public Sub Linked_tables_of_OD_are_read_through_msyslinks()
        Dim part = Baza("PARTNER.MDB", "create table partner (idepa VARCHAR(10), naziv VARCHAR(40))", "insert into partner values ('B1', 'Banka')")
        Baza("WISSIF.MDB", "create table nalogi (nalog VARCHAR(10), opis VARCHAR(40))", "insert into nalogi values ('N1', 'Uprava')")
        Baza("OD.MDB", "create table msyslinks (ime TEXT(64) PRIMARY KEY, pot TEXT)", "create table sifzaposleni (oznaka VARCHAR(10), strm VARCHAR(10), banka VARCHAR(10))",
             "insert into sifzaposleni values ('001', 'N1', 'B1')",
             "insert into msyslinks values ('partner', ';DATABASE=" & dir.Replace("/", "\") & "\partner.mdb'), ('nalogi', ';DATABASE=WISSIF.MDB')")
        Dim cn = OleDb.Nov("OleDbConnection", "Data Source=" & Path.Combine(dir, "OD.MDB"))
        cn.Open()
        odprte.Add(cn)
        Assert.Equal("Banka Uprava", Scalar(cn, "select partner.naziv + ' ' + nalogi.opis from (sifzaposleni inner join partner on sifzaposleni.banka=partner.idepa) inner join nalogi on strm=nalog"))
    End Sub
End Class

''' <summary>The program's OleDb classes (stubs/ off Windows), made by name.</summary>
Friend Module OleDb
    Function Nov(ime As String, ParamArray args() As Object) As Object
        Return Activator.CreateInstance(GetType(INIAccess).Assembly.GetType("System.Data.OleDb." & ime, True), args)
    End Function
End Module
