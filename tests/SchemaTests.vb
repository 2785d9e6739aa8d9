''' <summary>The built databases (ODMDB beside the exe) against the program's own queries and OD.INI.</summary>
Public Class SchemaTests
    Inherits Baze

    ''' <summary>
    ''' No database files are passed; each test opens the built databases by name.
    ''' </summary>
    Public Sub New()
        MyBase.New(False)
    End Sub

    <Fact>
    Public Sub OD_MDB_answers_the_calculation_and_posting_queries()
        Dim cn As Object = Povezava("OD.MDB")
        Try
            ' Texts as OBRACUNI.PretmesNeto, OBRACUNI.Bruto, IzpisiOD.Temeljnica, sifprometn and Vrek2 send them.
            Dim sql As String = "Select delproc.* from delproc left outer join vp on delproc.vp=vp.sifra where delavec=@delavec and del_mesto=@del_mesto and vp.osnova=true"
            ' Sqlpar receives the values in the order the @ names appear in the text, here
            ' @delavec then @del_mesto. The join must return delproc's tock column.
            Assert.Contains("tock", WNDATA.getdt(cn, sql, WNDATA.Sqlpar(sql, "0001", "")).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
            sql = "Select sum(vrednost) as mosnova from prometvp where delavec=@delavec and datumo =@datumo and nalog=@nalog and del_mesto=@del_mesto and vp in (select vp from sk_osnov where sifra =@sifra)"
            ' Five placeholders and five values in the same order; the query only has to run.
            WNDATA.getdt(cn, sql, WNDATA.Sqlpar(sql, "0001", #1/31/2024#, "", "", "01"))
            ' Each query is only run; it passes if the tables, columns and Jet functions it uses
            ' exist.
            For Each q As String In New String() {
                "select sum(vrednost) as svrednost,sum(neto) as sneto, max(nalog) as snalog from strmprometvp inner join vp on strmprometvp.vp=vp.sifra  where status='O'  and tipobracuna<>'A' and vp.tip='N' and vp.m4='B'  group by nalog order by nalog",
                "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano  from strmprometp where (tip='2' or tip='4') and right(sk_prisp,1) ='2' and status='O'  group by nalog order by nalog",
                "select oznaka, oznakaaop,priimek,ime,(SELECT sum(vrednost) from prometvp where status ='O' and delavec=sifzaposleni.oznaka ) as svrednost, (SELECT sum(vrednost+IIF(isnull(neplacano),0,neplacano)) from prometp where (tip='1' or tip='3' or tip='5')  and status='O' and delavec=sifzaposleni.oznaka )  as pizvrednost  from sifzaposleni where aktiven<>0  ",
                "select prometn.*,dodatki.naziv as nazivvp,  sifzaposleni.priimek+' '+sifzaposleni.ime as nazivdelavca  from (prometn left outer join dodatki on prometn.sifra=dodatki.sifra) left outer join sifzaposleni on prometn.delavec=sifzaposleni.oznaka ",
                "Select rek2.*, sifz.priimek as priimek, sifz.ime as ime from rek2  left outer join (select oznaka, priimek, ime from sifzaposleni) as sifz on rek2.delavec=sifz.oznaka "}
                WNDATA.getdt(cn, q)
            Next
            ' Jet compares text without regard to case; the keys do too.
            WNDATA.INSERTDR(cn, "vp", New String() {"sifra", "naziv"}, New Object() {"r01", "Redno delo"})
            Assert.Equal("Redno delo", WNDATA.getDR(cn, "select naziv from vp where sifra='R01'")("naziv"))
        Finally
            ' Disposed in Finally so the file is released even when an assertion fails.
            cn.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub OD_INI_and_templates_give_what_the_start_opens()
        ' OD.INI is read from beside the test binaries, as the built program sees it.
        Dim ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OD.INI")
        ' Odpribaze puts the data folder in front of these exact default names.
        Assert.EndsWith("Data source=od.MDB", INIAccess.Getfromini("POTI", "od", ini))
        Assert.EndsWith("Data source=partner.MDB", INIAccess.Getfromini("POTI", "partner", ini))
        Assert.EndsWith("Data source=WISSIF.MDB", INIAccess.Getfromini("POTI", "wissif", ini))
        Assert.EndsWith("Data source=gk.MDB", INIAccess.Getfromini("POTI", "gk", ini))
        ' Both connections are disposed in Finally.
        Dim od As Object = Povezava("OD.MDB"), wis As Object = Povezava("WISSIF.MDB")
        Try
            ' The linked tables of a fresh OD.MDB reach the files beside it.
            For Each t As String In {"partner", "konti", "nalogi"}
                WNDATA.getdt(od, "select * from " & t)
            Next
            ' The start reads the company's single row.
            Dim sp As Object = Nothing, javna As Object = Nothing
            ' Najdiv returns True when maticni has a row.
            Assert.True(WNDATA.Najdiv(wis, "select idepa,javnauprava,sp from maticni", javna, sp))
            ' The fresh company is not marked as sp.
            Assert.False(CBool(sp))
            ' Each log database must have dblog with the columns the history form and Pisi_DBlog
            ' use; each connection is disposed after its query.
            For Each log As String In {"OD_log.mdb", "PARTNER_log.mdb", "WISSIF_log.mdb", "gk_log.mdb"}
                Dim cn As Object = Povezava(log)
                WNDATA.getdt(cn, "select id, tabela, dogodek, uporabnik, datum, vsebina from dblog")
                cn.Dispose()
            Next
        Finally
            od.Dispose()
            wis.Dispose()
        End Try
    End Sub
End Class
