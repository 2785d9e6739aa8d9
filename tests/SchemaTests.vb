''' <summary>The built databases (ODMDB beside the exe) against the program's own queries and OD.INI.</summary>
Public Class SchemaTests
    Private Shared ReadOnly Izvor As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB")

    ''' <summary>Runs sql on a SQLite file with the sqlite3 CLI; fails on any error.</summary>
    Private Shared Function Sqlite(ByVal baza As String, ByVal sql As String) As String
        Dim psi As New ProcessStartInfo("sqlite3", "-bail -batch """ & baza & """")
        psi.UseShellExecute = False
        psi.RedirectStandardInput = True
        psi.RedirectStandardOutput = True
        psi.RedirectStandardError = True
        Using p As Process = Process.Start(psi)
            p.StandardInput.WriteLine(sql)
            p.StandardInput.Close()
            Dim izhod As String = p.StandardOutput.ReadToEnd
            Dim napaka As String = p.StandardError.ReadToEnd
            p.WaitForExit()
            Assert.True(p.ExitCode = 0 AndAlso napaka = "", napaka & " in: " & sql)
            Return izhod.Trim
        End Using
    End Function

    Private Shared Function Kopija() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "schema_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(Izvor)
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        Return dir
    End Function

    <Fact>
    Public Sub OD_MDB_answers_the_calculation_and_posting_queries()
        Dim dir As String = Kopija()
        Try
            Dim od As String = Path.Combine(dir, "OD.MDB")
            ' Texts as OBRACUNI.11, OBRACUNI.8, IzpisiOD.8, sifprometn and Vrek2 send them.
            For Each q As String In New String() {
                "Select delproc.* from delproc left outer join vp on delproc.vp=vp.sifra where delavec=@delavec and del_mesto=@del_mesto and vp.osnova=true",
                "Select sum(vrednost) as mosnova from prometvp where delavec=@delavec and datumo =@datumo and nalog=@nalog and del_mesto=@del_mesto and vp in (select vp from sk_osnov where sifra =@sifra)",
                "select sum(vrednost) as svrednost,sum(neto) as sneto, max(nalog) as snalog from strmprometvp inner join vp on strmprometvp.vp=vp.sifra  where status='O'  and tipobracuna<>'A' and vp.tip='N' and vp.m4='B' group by nalog order by nalog",
                "select oznaka, oznakaaop,priimek,ime,(SELECT sum(vrednost) from prometvp where status ='O' and delavec=sifzaposleni.oznaka) as svrednost, (SELECT sum(vrednost+neplacano) from prometp where (tip='1' or tip='3' or tip='5')  and status='O' and delavec=sifzaposleni.oznaka)  as pizvrednost  from sifzaposleni where aktiven<>0",
                "select prometn.*,dodatki.naziv as nazivvp,  sifzaposleni.priimek+' '+sifzaposleni.ime as nazivdelavca  from (prometn left outer join dodatki on prometn.sifra=dodatki.sifra) left outer join sifzaposleni on prometn.delavec=sifzaposleni.oznaka",
                "Select rek2.*, sifz.priimek as priimek, sifz.ime as ime from rek2  left outer join (select oznaka, priimek, ime from sifzaposleni) as sifz on rek2.delavec=sifz.oznaka"}
                Sqlite(od, "EXPLAIN " & q & ";")
            Next
            ' Jet compares text without regard to case; the keys do too.
            Sqlite(od, "INSERT INTO vp (sifra, naziv) VALUES ('r01', 'Redno delo');")
            Assert.Equal("Redno delo", Sqlite(od, "select naziv from vp where sifra='R01';"))
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub OD_INI_and_templates_give_what_the_start_opens()
        Dim ini As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "OD.INI")
        ' Odpribaze puts the data folder in front of these exact default names.
        Assert.EndsWith("Data source=od.MDB", INIAccess.Getfromini("POTI", "od", ini))
        Assert.EndsWith("Data source=partner.MDB", INIAccess.Getfromini("POTI", "partner", ini))
        Assert.EndsWith("Data source=WISSIF.MDB", INIAccess.Getfromini("POTI", "wissif", ini))
        Assert.EndsWith("Data source=gk.MDB", INIAccess.Getfromini("POTI", "gk", ini))
        Dim dir As String = Kopija()
        Try
            ' The links of OD.MDB name files beside it that hold the linked tables.
            For Each rw As String In Sqlite(Path.Combine(dir, "OD.MDB"), "select ime || '|' || substr(pot, 11) from msyslinks;").Split(ChrW(10))
                Dim d() As String = rw.Trim.Split("|"c)
                Assert.Equal(d(0), Sqlite(Path.Combine(dir, d(1)), "select name from sqlite_master where name='" & d(0) & "';"))
            Next
            ' Akazalo reads the company's single row at start.
            Assert.Equal("1", Sqlite(Path.Combine(dir, "WISSIF.MDB"), "select count(*) from maticni where sp=0;"))
            For Each log As String In New String() {"OD_log.mdb", "PARTNER_log.mdb", "WISSIF_log.mdb", "gk_log.mdb"}
                Sqlite(Path.Combine(dir, log), "select id, tabela, dogodek, uporabnik, datum, vsebina from dblog;")
            Next
        Finally
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
