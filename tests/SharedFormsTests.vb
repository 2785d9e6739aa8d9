Imports System.Xml.Linq

''' <summary>The shared forms: report data, XML export, progress, change history, upgrades.</summary>
Public Class SharedFormsTests
    Inherits Baze

    ''' <summary>
    ''' Templates for reports and XML are read from the izpisi folder beside the test binaries.
    ''' </summary>
    Private Shared ReadOnly Izpisi As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")

    Public Sub New()
        MyBase.New(False, "OD.MDB", "OD_log.mdb")
        iniP = Izpisi
    End Sub

    <Fact>
    Public Sub Frmotisk_yields_the_reports_rows_for_the_given_parameters()
        Dim d1 As New Date(2026, 1, 31), d2 As New Date(2026, 2, 28)
        ' Three employees, each with R01 100.00 and R02 20.50 at 31.1 and R01 999.00 at 28.2. The
        ' filters below have to pick out part of this.
        For Each z In {({"001", "Zupan"}), ({"002", "Novak"}), ({"003", "Kos"})}
            WNDATA.INSERTDR(WNDATA.ocnod, "sifzaposleni", New String() {"oznaka", "priimek", "ime"}, New Object() {z(0), z(1), "Ana"})
            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "vp", "vrednost"}, New Object() {z(0), d1, "R01", 100D})
            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "vp", "vrednost"}, New Object() {z(0), d1, "R02", 20.5D})
            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "vp", "vrednost"}, New Object() {z(0), d2, "R01", 999D})
        Next
        ' As IZPIS_IZPLACILNE sets them: run date in Par(1), employees in Par(4), order in Par(2).
        Using f As New Frmotisk
            f.Imeizpisa = "POR_podpis"
            ' Par gets 13 slots, indexed 0 to 12.
            ReDim f.Par(12)
            f.Par(1) = "& 1=1  and  datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, d1)
            f.Par(4) = "& 1=1  and  oznaka>='002' and  Oznaka<='003' "
            f.Par(2) = "& priimek"
            Dim dv As DataView = f.Podatki()
            ' The date filter drops the 999.00 rows, the range 002–003 drops Zupan, and ordering
            ' by priimek puts Kos before Novak.
            Assert.Equal({"Kos", "Novak"}, dv.Cast(Of DataRowView).Select(Function(r) CStr(r("priimek"))))
            ' Kos's neto is the two January amounts: 100.00 + 20.50.
            Assert.Equal(120.5D, CDec(dv(0)("neto")))
        End Using
    End Sub

    <Fact>
    Public Sub SifzgodovinaTAB_lists_the_changes_Pisi_DBlog_wrote()
        Dim t As New DataTable
        t.Columns.Add("sifra") : t.Columns.Add("naziv") : t.Columns.Add("datumo", GetType(Date))
        t.Rows.Add("R01", "Staro", New Date(2026, 1, 31))
        t.Rows.Add("R02", "Drugo", New Date(2026, 2, 28))
        ' AcceptChanges makes "Staro" the row's original value, so the edit below leaves both
        ' versions on the row.
        t.AcceptChanges()
        t.Rows(0)("naziv") = "Novo"
        ' Three entries: an update of R01 in VP, a delete of R02 in VP, and a delete of R02 in
        ' prisp, which no query below should return.
        WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "VP", StatementType.Update, t.Rows(0), True)
        WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "VP", StatementType.Delete, t.Rows(1), True)
        WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "prisp", StatementType.Delete, t.Rows(1), True)
        ' One record of the table: the values before the change.
        Using f As New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "vp", "SIFRA", "NAZIV", "VP", "r01", "")
            Dim z As DataTable = f.Napolni()
            Assert.Equal(1, z.Rows.Count)
            Assert.Equal("Staro", z.Rows(0)("naziv"))
            Assert.Equal("Update", z.Rows(0)("dogodek"))
            ' Opened, its grid shows the row and its values.
            f.Show()
            Assert.Equal(1, f.DGtabela.Rows.Count)
            Assert.Equal("Staro", f.DGtabela.Rows(0).Cells("naziv").Value)
        End Using
        ' No key value: the whole table; a condition in the caller's SQL narrows it (sifprometvdc).
        Using f As New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "VP", "", "", "", New Date(2026, 2, 28), "  where datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, New Date(2026, 2, 28)))
            Dim z As DataTable = f.Napolni()
            Assert.Equal(1, z.Rows.Count)
            Assert.Equal("R02", z.Rows(0)("sifra"))
        End Using
        Using f As New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "VP", "", "", "", "")
            ' Without key or condition both VP entries come back; the prisp entry stays out.
            Assert.Equal(2, f.Napolni().Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub A_duplicate_key_on_sifTabela_gets_the_message_and_the_window_stays_open()
        WNDATA.INSERTDR(WNDATA.ocnod, "drzave", New String() {"sifra", "ime_drzave"}, New Object() {"si", "Slovenija"})
        Dim sporocila As New List(Of String)
        ' Odgovarjaj collects the text of each message box shown; it is disposed once the form is
        ' done.
        Dim ura = Odgovarjaj(sporocila)
        Using f As New sifdrzave
            f.Show()
            ' Typed into the grid's new row: the values go into the row with no edit ended (Mono).
            Dim drv As DataRowView = f.TABELABindingSource.AddNew()
            f.TABELABindingSource.Position = f.TABELABindingSource.IndexOf(drv)
            ' "SI" clashes with the stored "si", since keys compare without regard to case.
            drv("sifra") = "SI" : drv("ime_drzave") = "Druga"
            ' The close is refused with the duplicate message, and the form stays visible.
            f.Close()
            Assert.Equal({"Takšna šifra že obstaja!"}, sporocila)
            Assert.True(f.Visible)
            ' With a free key the same close succeeds and saves the row.
            drv("sifra") = "HR"
            f.Close()
            Assert.False(f.Visible)
        End Using
        ura.Dispose()
        ' The stored "si" plus the new "HR".
        Assert.Equal(2, Stevilo("select count(*) from drzave"))
    End Sub

    <Fact>
    Public Sub Frmupg_applies_an_upgrade_once_and_lists_what_failed()
        Dim upg As String = Path.Combine(dir, "od.upg")
        ' A comment line, then four statements; the ALTER names a table that does not exist.
        File.WriteAllText(upg, "-- nadgradnja" & vbLf & "CREATE TABLE novatabela (id INT);" & vbLf & "INSERT INTO novatabela (id) VALUES (1);" & vbLf & "ALTER TABLE ni_tabele ADD x INT;" & vbLf & "INSERT INTO novatabela (id) VALUES (2);")
        Using f As New Frmupg(WNDATA.ocnod, upg, False)
            ' Izvedi returns 1 here, with one statement failing, and the report names the
            ' statement that failed.
            Assert.Equal(1, f.Izvedi())
            Assert.Contains("Napaka: ALTER TABLE ni_tabele", f.Porocilo.Text)
        End Using
        ' Both inserts ran, so the statements after the failing one were still applied.
        Assert.Equal(2, WNDATA.getdt(WNDATA.ocnod, "select * from novatabela").Rows.Count)
        ' The start applies a package only while its file is there.
        Assert.False(File.Exists(upg))
        ' The package is kept as od.old.
        Assert.True(File.Exists(Path.Combine(dir, "od.old")))
    End Sub

    <Fact>
    Public Sub Frmstatus_walks_every_row_and_stops_on_cancel()
        Dim t As New DataTable
        t.Columns.Add("oznaka")
        For Each o As String In {"001", "002", "003"}
            t.Rows.Add(o)
        Next
        ' Set before opening to show that opening the form clears it.
        vbmir.STAcancel = True
        Dim obiskani As New List(Of String)
        Using f As New Frmstatus(t)
            f.Show()
            ' Opening resets the cancel flag; the callers' loop then visits each row once.
            While Not f.EOF And Not vbmir.STAcancel
                obiskani.Add(f.RSBS.Current("oznaka"))
                f.movenext()
            End While
            Assert.Equal({"001", "002", "003"}, obiskani)
        End Using
        obiskani.Clear()
        Using f As New Frmstatus(t)
            f.Show()
            While Not f.EOF And Not vbmir.STAcancel
                obiskani.Add(f.RSBS.Current("oznaka"))
                ' Cancelling on the first row sets the flag, so the loop ends after one visit.
                f.ButtonPrekini.PerformClick()
                f.movenext()
            End While
            Assert.Equal({"001"}, obiskani)
        End Using
        ' An empty copy of the table is at EOF straight away, even without Show.
        Using f As New Frmstatus(t.Clone())
            Assert.True(f.EOF)
        End Using
    End Sub

    <Fact>
    Public Sub FrmOXML_writes_the_templates_rows_as_well_formed_xml()
        iniP = Izpisi
        Dim t As New DataTable
        t.Columns.Add("Tip", GetType(Integer))
        t.Columns.Add("maticna")
        For i As Integer = 1 To 28
            t.Columns.Add("A" & i.ToString("000"), GetType(Decimal))
        Next
        ' Row 1 has no unit number and only A001. Row 2 has unit 1234567, A001 10.00 and A002
        ' 20.00; its other amount columns stay null.
        t.Rows.Add(1, "", 1234.5D)
        t.Rows.Add(2, "1234567", 10D, 20D)
        Dim pot As String = Path.GetTempFileName()
        Try
            Using f As New frmOXML
                f.Imeizpisa = "XML_obrazec1POD"
                f.Par = New Object(9) {}
                ' Par(9) carries the year written to Leto.
                f.Par(8) = 3 : f.Par(9) = 2026
                f.Rs0 = New DataView(t)
                f.Zapisi(pot)
            End Using
            ' Per unit: only rows with a unit number, empty amounts left out.
            Dim x As XElement = XElement.Load(pot)
            Assert.Equal("2026", x.Element("Leto").Value)
            Dim enote = x.Elements("Enota").ToList()
            Assert.Single(enote)
            Assert.Equal("1234567", enote(0).Element("maticna").Value)
            ' Amounts are written with two decimals.
            Assert.Equal("20.00", enote(0).Element("A002").Value)
            Using f As New frmOXML
                f.Imeizpisa = "XML_obrazec1"
                f.Par = New Object(9) {}
                f.Rs0 = New DataView(t)
                f.Zapisi(pot)
            End Using
            ' Company totals: the first row only.
            x = XElement.Load(pot)
            ' The company template takes only the first row: A001 1234.50. Its null A002 is left
            ' out, not written empty.
            Assert.Equal("1234.50", x.Element("Podatki").Element("A001").Value)
            Assert.Null(x.Element("Podatki").Element("A002"))
            Assert.Single(x.Elements("Podatki"))
        Finally
            File.Delete(pot)
        End Try
    End Sub

End Class
