Imports System.Xml.Linq
''' <summary>
''' Payment orders (izpis_virmanov, Virman) through their own handlers, on temp copies of gk.MDB,
''' WISSIF.MDB and PARTNER.MDB. Message boxes are answered OK.
''' </summary>
Public Class VirmaniTests
    Inherits Baze
    ''' <summary>
    ''' Every 50 ms the tick presses OK on an open form, so message boxes raised inside a click do
    ''' not block a test; it runs from the constructor until Dispose, and one test stops it to
    ''' collect messages instead.
    ''' </summary>
    Private WithEvents ura As New Timer With {.Interval = 50}
    ''' <summary>
    ''' The list form last opened by Seznam, used by the test body and its assertions.
    ''' </summary>
    Private frm As Form

    Public Sub New()
        MyBase.New(True, "gk.MDB", "gk_log.mdb", "WISSIF.MDB", "PARTNER.MDB")
        ' The company's accounts are a list of words: one account, no blanks inside.
        WNDATA.CNexecute(WNDATA.ocnwis, "update maticni set ziro='SI56020100012345641', stmedija=41")
        ' Two unsent orders dated today: A with a plain account, 10.50 and model 00; B with an
        ' IBAN written with spaces, 200 and model 12. The escaped slashes keep the Jet date
        ' literal month/day/year whatever the culture's separator.
        For Each v In {"'Dobavitelj A','051008012345667',10.5,'00','2024-1'", "'Dobavitelj B','SI56 2900 0001 2345 629',200,'12','555-7'"}
            WNDATA.CNexecute(WNDATA.ocngk, "insert into virmani (datum, ime1, dob1, zrdob, saldo, model2, modcifra2, namen1, kodanamena, sdk) values (#" & Today.ToString("MM\/dd\/yyyy") & "#, 'Podjetje d.o.o.'," & v & ", 'Plačilo računa', 'SUPP', '')")
        Next
        ura.Start()
    End Sub

    Public Overrides Sub Dispose()
        ura.Dispose()
        ' Forms from the tested assembly, found through INIAccess, are disposed after the timer is
        ' gone; ToList copies OpenForms first, because disposing a form removes it from that
        ' collection.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Assembly Is GetType(INIAccess).Assembly Then f.Dispose()
        Next
        MyBase.Dispose()
    End Sub

    ''' <summary>Answers OK on any message box.</summary>
    Private Sub ura_Tick(sender As Object, e As EventArgs) Handles ura.Tick
        ' Only the first OK button found is pressed on a tick; a second box waits for the next
        ' tick.
        For Each f As Form In Application.OpenForms
            Dim b As Button = Gumb(f, "OK")
            If b IsNot Nothing Then b.PerformClick() : Exit Sub
        Next
    End Sub

    ''' <summary>The list of orders, shown; the file goes to the temp folder in the format of the radio button.</summary>
    Private Function Seznam(oblika As String, datoteka As String) As Form
        frm = New izpis_virmanov
        frm.Show()
        ' DoEvents lets the messages queued by Show run before the format and the file path are
        ' set.
        Application.DoEvents()
        Clan(frm, oblika).Checked = True
        Clan(frm, "Tkdis").Text = Path.Combine(dir, datoteka)
        Return frm
    End Function

    <Fact>
    Sub SEPA_datoteka_ima_vsak_nalog_in_oznaci_paket()
        Seznam("RBISO", "SEPA_ISO.XML")
        CType(Clan(frm, "EP"), Button).PerformClick()
        Dim doc = XDocument.Load(Path.Combine(dir, "SEPA_ISO.XML"))
        Dim ns As XNamespace = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"
        ' The two orders total 10.50 + 200 = 210.50; B's IBAN loses its spaces, and its model 12
        ' and reference 555-7 become SI12 555-7.
        Dim tx = doc.Descendants(ns + "CdtTrfTxInf").ToList
        Assert.Equal(2, tx.Count)
        Dim b = tx.Single(Function(t) t.Descendants(ns + "Nm").First.Value = "Dobavitelj B")
        Assert.Equal("200.00", b.Element(ns + "Amt").Element(ns + "InstdAmt").Value)
        Assert.Equal("SI56290000012345629", b.Descendants(ns + "CdtrAcct").Single.Value)
        Assert.Equal("SI12 555-7", b.Descendants(ns + "Ref").Single.Value)
        Assert.Equal("SUPP", b.Element(ns + "Purp").Value)
        Assert.Equal("210.50", doc.Descendants(ns + "GrpHdr").Single.Element(ns + "CtrlSum").Value)
        ' The payer account is the one the constructor set in maticni.
        Assert.Equal("SI56020100012345641", doc.Descendants(ns + "DbtrAcct").First.Value)
        ' Sent orders carry the packet number; the medium number counts up.
        Assert.Equal(2, CInt(Vrednost(WNDATA.ocngk, "select count(*) from virmani where sdk='000041'")))
        Assert.Equal(42, CInt(Vrednost(WNDATA.ocnwis, "select stmedija from maticni")))
    End Sub

    <Fact>
    Sub Na_novem_podjetju_dobi_vsak_paket_svojo_stevilko()
        ' With the counter at 0 the first packet, for A and B, is still numbered 000001; order C,
        ' added after it, goes into the TKDIS packet 000002, and the counter ends at 3, one past
        ' the last number used.
        WNDATA.CNexecute(WNDATA.ocnwis, "update maticni set stmedija=0")
        Seznam("RBISO", "SEPA_ISO.XML")
        CType(Clan(frm, "EP"), Button).PerformClick()
        WNDATA.CNexecute(WNDATA.ocngk, "insert into virmani (datum, ime1, dob1, zrdob, saldo, namen1) values (#" & Today.ToString("MM\/dd\/yyyy") & "#, 'Podjetje d.o.o.', 'Dobavitelj C', '051008012345667', 5, 'Plačilo')")
        Clan(frm, "RBtkdis").Checked = True
        Clan(frm, "Tkdis").Text = Path.Combine(dir, "TKDIS.TXT")
        CType(Clan(frm, "EP"), Button).PerformClick()
        Assert.Equal("000001|000001|000002", String.Join("|", WNDATA.getdt(WNDATA.ocngk, "select sdk from virmani order by kljuc").Rows.Cast(Of DataRow).Select(Function(r) r("sdk"))))
        Assert.Equal(3, CInt(Vrednost(WNDATA.ocnwis, "select stmedija from maticni")))
    End Sub

    <Fact>
    Sub TKDIS_vrstice_stalne_dolzine_in_stevec_medija()
        ' Order A's payee is renamed with Č, Š and ž, so the fixed-length check covers letters
        ' outside ASCII.
        WNDATA.CNexecute(WNDATA.ocngk, "update virmani set dob1='Čebelarstvo Šušteršič' where dob1='Dobavitelj A'")
        Seznam("RBtkdis", "TKDIS.TXT")
        CType(Clan(frm, "EP"), Button).PerformClick()
        ' A bank reads the fields by position: 180 bytes a record, Č, Š, Ž one byte each (code page 1250), no BOM.
        Dim vrstice = Text.Encoding.GetEncoding(1250).GetString(File.ReadAllBytes(Path.Combine(dir, "TKDIS.TXT"))).Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
        ' Two orders give four records; the third is order A, with its account padded to 18
        ' characters before the name, and 10.50 written as 1050 in cents, zero-padded to 13
        ' digits.
        Assert.Equal(4, vrstice.Length)
        Assert.All(vrstice, Sub(v) Assert.Equal(180, v.Length))
        Assert.StartsWith("051008012345667   Čebelarstvo Šušteršič", vrstice(2))
        Assert.Contains("0000000001050", vrstice(2))
        ' The medium field shows 42, the counter after packet 41 was used.
        Assert.Equal("42", Clan(frm, "medij").Text)
        ' Packed orders are hidden: the next file finds none and counts nothing.
        CType(Clan(frm, "EP"), Button).PerformClick()
        Assert.Equal(42, CInt(Vrednost(WNDATA.ocnwis, "select stmedija from maticni")))
        ' An order with a bad payee account stops the file, and the medium number stays.
        WNDATA.CNexecute(WNDATA.ocngk, "insert into virmani (datum, ime1, dob1, zrdob, saldo, namen1) values (#" & Today.ToString("MM\/dd\/yyyy") & "#, 'Podjetje d.o.o.', 'Dobavitelj C', '0510', 5, 'Plačilo')")
        CType(Clan(frm, "EP"), Button).PerformClick()
        Assert.Equal("42", Clan(frm, "medij").Text)
        Assert.Equal(42, CInt(Vrednost(WNDATA.ocnwis, "select stmedija from maticni")))
    End Sub

    <Fact>
    Sub Nalog_odprt_sam_zase_shrani_nov_nalog()
        ' WriteValue pushes the text into the bound row at once, since setting Text alone leaves
        ' the binding to update on validation; GumbPosodobi then stores the new order.
        Using v As New Virman("")
            v.Show()
            Clan(v, "Dob1").Text = "Dobavitelj C"
            Clan(v, "Dob1").DataBindings(0).WriteValue()
            CType(Clan(v, "GumbPosodobi"), Button).PerformClick()
        End Using
        Assert.Equal(1, CInt(Vrednost(WNDATA.ocngk, "select count(*) from virmani where dob1='Dobavitelj C'")))
    End Sub

    <Fact>
    Sub Izbor_po_prejemniku_in_kopija_naloga()
        ' B is moved to 2020-01-10, so a date range can tell the two orders apart.
        WNDATA.CNexecute(WNDATA.ocngk, "update virmani set datum=#01/10/2020# where dob1='Dobavitelj B'")
        Seznam("RBtkdis", "TKDIS.TXT")
        Dim bs As BindingSource = Clan(frm, "TABELABindingSource")
        Assert.Equal(2, bs.Count)
        ' The dates run from the newest order on; Prikaži shows those orders only, then those of one payee.
        CType(Clan(frm, "Datpla0"), UCdate).Value = New Date(2020, 1, 1)
        CType(Clan(frm, "Command3"), Button).PerformClick()
        Assert.Equal(2, bs.Count)
        ' The payee stays chosen for the later Command3 clicks, so after the copy and the move of
        ' the start date to today, only B's copy dated today is listed.
        CType(Clan(frm, "DGprejemnik"), DGcombobox).Text = "Dobavitelj B"
        CType(Clan(frm, "Command3"), Button).PerformClick()
        Assert.Equal("Dobavitelj B", bs.Cast(Of DataRowView).Single()("dob1"))
        ' The copy is a new order for B with the same 200, dated today.
        CType(Clan(frm, "ToolStripButtonKopiraj"), ToolStripButton).PerformClick()
        Assert.Equal(1, CInt(Vrednost(WNDATA.ocngk, "select count(*) from virmani where dob1='Dobavitelj B' and saldo=200 and datum=#" & Today.ToString("MM\/dd\/yyyy") & "#")))
        CType(Clan(frm, "Datpla0"), UCdate).Value = Today
        CType(Clan(frm, "Command3"), Button).PerformClick()
        Assert.Equal(1, bs.Count)
        ' Option1 changes the list to two rows as soon as it is checked, with no Command3 click.
        CType(Clan(frm, "Option1"), RadioButton).Checked = True
        Assert.Equal(2, bs.Count)
    End Sub

    <Fact>
    Sub Tiskanje_izbranih_in_vseh_nalogov()
        ' iniP points at the izpisi folder beside the test binaries before anything is printed.
        INIAccess.iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        Seznam("RBtkdis", "TKDIS.TXT")
        Dim dg As DataGridView = Clan(frm, "DGTabela")
        dg.ClearSelection()
        ' With one cell of row 0 selected, Tiskaj prints only that order: the DOK_VIRMAN report
        ' gets one row, whose payee matches the grid's.
        dg.Rows(0).Cells(1).Selected = True
        CType(Clan(frm, "ToolStripButtonTiskaj"), ToolStripButton).PerformClick()
        Dim izpis As Frmotisk = Application.OpenForms.OfType(Of Frmotisk).Single
        Assert.Equal("DOK_VIRMAN", izpis.Imeizpisa)
        Assert.Equal(dg.Rows(0).Cells("dgcoldob1").Value, izpis.Podatki.Cast(Of DataRowView).Single()("dob1"))
        izpis.Dispose()
        ' The review before printing shows each order (ShowDialog); Prekliči goes on to the next.
        CType(Clan(frm, "Check2"), CheckBox).Checked = True
        ' A second timer cancels each review window as it shows; Command1 then prints both orders,
        ' which the new Frmotisk's two rows confirm.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim v As Form = Application.OpenForms("Virman")
                               If v IsNot Nothing AndAlso v.Visible Then CType(Clan(v, "GumbPrekliči"), Button).PerformClick()
                           End Sub
        t.Start()
        CType(Clan(frm, "Command1"), Button).PerformClick()
        t.Dispose()
        Assert.Equal(2, Application.OpenForms.OfType(Of Frmotisk).Single.Podatki.Count)
        ' Mono leaves every window disabled when a dialog is disposed inside its ShowDialog.
        Assert.True(frm.Enabled)
    End Sub

    <Fact>
    Sub Seznam_na_praznem_seznamu_ne_odpre_izpisa()
        ' With no orders, TiskajSeznam opens no report window.
        WNDATA.CNexecute(WNDATA.ocngk, "delete from virmani")
        Seznam("RBtkdis", "TKDIS.TXT")
        CType(Clan(frm, "TiskajSeznam"), ToolStripButton).PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of Frmotisk))
    End Sub

    <Fact>
    Sub Samo_izbrani_brez_izbranih_pokaze_prazen_seznam_brez_napake()
        ' The OK timer is stopped so that any message goes to the list given to Odgovarjaj instead
        ' of being answered; the list must stay empty.
        ura.Stop()
        Dim sporocila As New List(Of String)
        Using Odgovarjaj(sporocila)
            Seznam("RBtkdis", "TKDIS.TXT")
            ' Piši, then Čitaj: the grid shows its new-row line again.
            CType(Clan(frm, "Pisigumb"), ToolStripButton).PerformClick()
            CType(Clan(frm, "Citajgumb"), ToolStripButton).PerformClick()
            ' The first order's cell is being edited (a click into the current cell begins its edit).
            Dim dg As DataGridView = Clan(frm, "DGTabela")
            dg.CurrentCell = dg.Rows(0).Cells(0)
            dg.BeginEdit(False)
            ' Chkizbrani with no row chosen and a cell still in edit must show an empty list
            ' without a message.
            CType(Clan(frm, "Chkizbrani"), CheckBox).Checked = True
            CType(Clan(frm, "Command3"), Button).PerformClick()
            Assert.Equal(0, CType(Clan(frm, "TABELABindingSource"), BindingSource).Count)
            frm.Close()
        End Using
        Assert.Empty(sporocila)
    End Sub

    <Fact>
    Sub Preklic_spremembe_naloga_ohrani_shranjene_podatke()
        Seznam("RBtkdis", "TKDIS.TXT")
        Dim bs As BindingSource = Clan(frm, "TABELABindingSource")
        ' Find gives A's position, so ToolStripVnos opens the Virman window on order A.
        bs.Position = bs.Find("dob1", "Dobavitelj A")
        CType(Clan(frm, "ToolStripVnos"), ToolStripButton).PerformClick()
        Dim v As Form = Application.OpenForms("Virman")
        ' Sets a bound control's text and writes it to the row at once, as an edit would on
        ' leaving the field.
        Dim vpisi = Sub(polje As String, besedilo As String)
                        Dim c As Control = Clan(v, polje)
                        c.Text = besedilo
                        c.DataBindings(0).WriteValue()
                    End Sub
        ' A second change after a cancel is cancelled too; the next save keeps the saved payee.
        For Each ime In {"Preklicani", "Spet preklicani"}
            vpisi("Dob1", ime)
            CType(Clan(v, "GumbPrekliči"), Button).PerformClick()
        Next
        Assert.Equal("Dobavitelj A", Clan(v, "Dob1").Text)
        ' Only Namen1 changes before the save, so the stored row keeps A's payee with the new
        ' purpose.
        vpisi("Namen1", "Avans")
        CType(Clan(v, "GumbPosodobi"), Button).PerformClick()
        Assert.Equal("Dobavitelj A|Avans", Vrednost(WNDATA.ocngk, "select dob1 & '|' & namen1 from virmani where zrdob='051008012345667'"))
    End Sub

    <Fact>
    Sub Nov_nalog_prejemnik_iz_partnerja()
        ' The partner's account is one whose BIC is filled in when Idepa is validated.
        WNDATA.CNexecute(WNDATA.ocnPART, "insert into partner (idepa, naziv, ulica, kraj, ziro) values ('P1', 'Partner d.o.o.', 'Cesta 5', 'Maribor', '290000012345629')")
        Seznam("RBtkdis", "TKDIS.TXT")
        CType(Clan(frm, "ToolNovvnos"), ToolStripButton).PerformClick()
        Application.DoEvents()
        Dim v As Form = Application.OpenForms("Virman")
        Clan(v, "Idepa").Text = "P1"
        ' Validated normally follows a focus change; the private handler is called through
        ' reflection to run the partner lookup directly.
        v.GetType.GetMethod("Idepa_Validated", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(v, {Nothing, EventArgs.Empty})
        Assert.Equal("BACXSI22", Clan(v, "BIC").Text)
        ' The saved order is the third row in virmani, so its kljuc is 3 after the constructor's 1
        ' and 2.
        CType(Clan(v, "GumbPosodobi"), Button).PerformClick()
        ' A new order: the company as payer (from maticni), the partner as payee.
        Assert.Equal("Podjetje d.o.o.|020100012345641|Partner d.o.o.|290000012345629|BACXSI22", Vrednost(WNDATA.ocngk, "select ime1 & '|' & zr & '|' & dob1 & '|' & zrdob & '|' & kraj from virmani where kljuc=3"))
    End Sub

    <Fact>
    Sub Filter_na_prejemniku_datumu_in_znesku()
        ' A is renamed and given 1234.56, and B is dated 2020, so the two orders differ in each of
        ' the three filtered columns.
        WNDATA.CNexecute(WNDATA.ocngk, "update virmani set dob1='Žaga Žužek d.o.o.', saldo=1234.56 where dob1='Dobavitelj A'")
        WNDATA.CNexecute(WNDATA.ocngk, "update virmani set datum=#01/10/2020# where dob1='Dobavitelj B'")
        Seznam("RBtkdis", "TKDIS.TXT")
        Dim dg As DataGridView = Clan(frm, "DGTabela"), bs As BindingSource = Clan(frm, "TABELABindingSource")
        ' The menu on Žaga Žužek's payee, date and amount (1234,56): Filter shows that order, Filter z izločitvijo the other.
        For Each st In {"dgcoldob1", "DGCOLDATUM", "dgcolsaldo"}
            For Each m In {({"FilterToolStripMenuItem", "Žaga Žužek d.o.o."}), ({"FilterZIzločitvijoVsebineToolStripMenuItem", "Dobavitelj B"})}
                ' Each round opens the menu on A's cell in one column and checks that exactly one
                ' row is left; OdstraniFilter clears it, so the next round starts from both
                ' orders.
                Klik(dg, dg.Columns(st).Index, bs.Find("dob1", "Žaga Žužek d.o.o."), True)
                CType(Clan(frm, m(0)), ToolStripMenuItem).PerformClick()
                Assert.Equal({m(1)}, dg.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("dgcoldob1").Value))
                CType(Clan(frm, "OdstraniFilterToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            Next
        Next
        CType(Clan(frm, "Filtermenu"), ContextMenuStrip).Dispose()
    End Sub

    <Fact>
    Sub Nov_nalog_po_Pisi_Citaj_na_praznem_seznamu_in_preklic()
        ' With the table empty, Piši and Čitaj leave the list empty before the first new order.
        WNDATA.CNexecute(WNDATA.ocngk, "delete from virmani")
        Seznam("RBtkdis", "TKDIS.TXT")
        CType(Clan(frm, "Pisigumb"), ToolStripButton).PerformClick()
        CType(Clan(frm, "Citajgumb"), ToolStripButton).PerformClick()
        ' Nov nalog on the empty list, saved; then another one cancelled, and a click on the saved order.
        For Each konec In {"GumbPosodobi", "GumbPrekliči"}
            CType(Clan(frm, "ToolNovvnos"), ToolStripButton).PerformClick()
            Dim v As Form = Application.OpenForms("Virman")
            Clan(v, "Dob1").Text = "Žaga Žužek d.o.o."
            Clan(v, "Dob1").DataBindings(0).WriteValue()
            ' The first pass saves with GumbPosodobi and the second cancels with GumbPrekliči;
            ' afterwards exactly one such order exists, both in the list and in the table.
            CType(Clan(v, konec), Button).PerformClick()
        Next
        Dim dg As DataGridView = Clan(frm, "DGTabela")
        Klik(dg, dg.Columns("dgcoldob1").Index, 0)
        Assert.Equal(1, CType(Clan(frm, "TABELABindingSource"), BindingSource).Count)
        Assert.Equal(1, CInt(Vrednost(WNDATA.ocngk, "select count(*) from virmani where dob1='Žaga Žužek d.o.o.'")))
    End Sub
    <Fact>
    Sub Enter_gre_na_naslednjo_vidno_celico_vrstice_in_z_zadnje_v_naslednjo_vrstico()
        Seznam("RBtkdis", "TKDIS.TXT")
        Dim dg As DataGridView = Clan(frm, "DGTabela")
        ' Visible columns in display order, since Enter moves through what is shown, not by column
        ' index.
        Dim vidni = dg.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
        Dim enter = Sub(stolpec As DataGridViewColumn, vrstica As Integer)
                        Klik(dg, stolpec.Index, vrstica)
                        Tipka(dg, Keys.Enter)
                    End Sub
        enter(dg.Columns("dgcoldob1"), 0)
        ' Enter on dgcoldob1 in row 0 goes to the next visible column; on the last visible column
        ' it wraps to the first one of row 1, and on the last column of row 1 the cell stays put.
        Assert.Equal(New Drawing.Point(vidni(vidni.IndexOf(dg.Columns("dgcoldob1")) + 1).Index, 0), dg.CurrentCellAddress)
        enter(vidni.Last, 0)
        Assert.Equal(New Drawing.Point(vidni(0).Index, 1), dg.CurrentCellAddress)
        enter(vidni.Last, 1)
        Assert.Equal(New Drawing.Point(vidni.Last.Index, 1), dg.CurrentCellAddress)
    End Sub
End Class
