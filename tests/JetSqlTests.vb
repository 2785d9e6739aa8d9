''' <summary>
''' Jet SQL as the program sends it, through its own data calls (WNDATA) on a copy of OD.MDB with its
''' linked tables; off Windows the stand-in in stubs/ carries it to SQLite.
''' </summary>
Public Class JetSqlTests
    Inherits Baze

    Public Sub New()
        MyBase.New(True, "OD.MDB")
        ' The third row is built with a time of day, but .Date drops it, so all three rows share
        ' one day and every date query below counts 3.
        Vstavi("prometvp", "delavec,datumo,vp,vrednost,neizplacano,status", "001", New Date(2024, 10, 31), "R01", 200D, DBNull.Value, "O")
        Vstavi("prometvp", "delavec,datumo,vp,vrednost,neizplacano,status", "002", New Date(2024, 10, 31), "R01", 200D, 1.5D, "O")
        Vstavi("prometvp", "delavec,datumo,vp,vrednost,neizplacano,status", "002", New Date(2024, 10, 31, 13, 5, 0).Date, "R02", 12.4D, DBNull.Value, "O")
        Vstavi("sifzaposleni", "oznaka,priimek,ime,strm,banka,aktiven", "A01", "Šuštar", "Žan", "N1", "B1", True)
        Vstavi("sifzaposleni", "oznaka,priimek,ime,aktiven", "002", "čeh", "Ana", False)
    End Sub

    <Fact>
    Public Sub Dates_written_as_parameters_compare_with_Jet_literals_and_functions()
        Dim datum As New Date(2024, 10, 31)
        ' The same day is matched twice: once as text from WNDATA.sqlDatevalue, and once bound as
        ' @datumo through Sqlpar. Najdiv returns True and puts the count in n.
        Assert.Equal(3, Stevilo("select count(*) from prometvp where datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, datum)))
        Dim sql As String = "select count(*) from prometvp where datumo=@datumo"
        Dim n As Integer
        Assert.True(WNDATA.Najdiv(WNDATA.ocnod, sql, WNDATA.Sqlpar(sql, datum), n))
        Assert.Equal(3, n)
        ' As OBRACUNI.Pokojninsko and OBRACUNI.PovprecnaStopnja send them.
        Assert.Equal(3, Stevilo("select count(*) from prometvp where datumo=datevalue('" & New Date(2024, 10, 31, 13, 5, 0) & "')"))
        Assert.Equal(3, Stevilo("select count(*) from prometvp where year(datumo)=year(" & WNDATA.sqlDatevalue(WNDATA.ocnod, datum) & ") and month(datumo)=10"))
        ' The first row by kljuc comes back equal to datum, with no time part.
        Assert.Equal(datum, Vrednost(WNDATA.ocnod, "SELECT top 1 DATUMO FROM PROMETVP order by kljuc"))
    End Sub

    <Fact>
    Public Sub Jet_functions_sums_text_joins_and_deletes()
        ' IzpisiOD.Temeljnica: value plus unpaid, Null counted as 0; a group's sum keeps its cents.
        Assert.Equal(413.9D, CDec(Vrednost(WNDATA.ocnod, "select sum(vrednost+IIF(isnull(neizplacano),0,neizplacano)) as svrednost from prometvp")))
        Dim dt As DataTable = WNDATA.getdt(WNDATA.ocnod, "select delavec, sum(vrednost) as s from prometvp group by delavec order by delavec")
        ' Row 1 is delavec "002": 200 + 12.4 = 212.4. Its 1.5 of neizplacano, and the Null of
        ' "001" read as 0, count only in the total above: 200 + 201.5 + 12.4 = 413.9.
        Assert.Equal(212.4D, dt.Rows(1)("s"))
        ' Texts joined with + and &, compared as Jet does: without case, Č/Š/Ž too.
        Assert.Equal("Šuštar Žan", Vrednost(WNDATA.ocnod, "Select priimek+' '+ime as Ime from sifzaposleni where oznaka='a01'"))
        ' "002" is picked by its first character and its False aktiven, and & joins the texts the
        ' same way + does.
        Assert.Equal("čeh Ana", Vrednost(WNDATA.ocnod, "Select priimek & ' ' & ime from sifzaposleni where left(oznaka,1)='0' and aktiven=false"))
        ' Like finds 'ŠTA' inside 'Šuštar' regardless of case, and A01's True aktiven counts as
        ' nonzero.
        Assert.Equal("A01", Vrednost(WNDATA.ocnod, "select oznaka from sifzaposleni where priimek like '%ŠTA%' and aktiven<>0"))
        Dim sql As String = "select oznaka from sifzaposleni where priimek=@priimek"
        ' A parameter also compares without case, so 'ČEH' finds 'čeh'.
        Assert.Equal("002", WNDATA.getdt(WNDATA.ocnod, sql, WNDATA.Sqlpar(sql, "ČEH")).Rows(0)(0))
        WNDATA.CNexecute(WNDATA.ocnod, "DELETE * FROM prometvp where delavec='002'")
        ' Deleting both "002" rows leaves only the "001" row.
        Assert.Equal(1, Stevilo("select count(*) from prometvp"))
    End Sub

    <Fact>
    Public Sub Queries_join_the_linked_partner_and_nalogi_tables()
        Dim part As Object = Povezava("PARTNER.MDB"), wis As Object = Povezava("WISSIF.MDB")
        WNDATA.INSERTDR(part, "partner", New String() {"idepa", "naziv"}, New Object() {"B1", "Banka"})
        WNDATA.INSERTDR(wis, "nalogi", New String() {"nalog", "opis"}, New Object() {"N1", "Uprava"})
        ' Both extra databases are released, and ocnod is closed, before the join runs through
        ' ocnod.
        part.Dispose()
        wis.Dispose()
        WNDATA.ocnod.Close()
        ' A01 links banka B1 to partner B1 and strm N1 to nalog N1. "002" has neither, so the
        ' inner joins leave a single row.
        Assert.Equal("Banka Uprava", Vrednost(WNDATA.ocnod, "select partner.naziv + ' ' + nalogi.opis from (sifzaposleni inner join partner on sifzaposleni.banka=partner.idepa) inner join nalogi on strm=nalog"))
    End Sub
End Class
