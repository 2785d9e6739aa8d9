Imports System.Xml.Linq

''' <summary>
''' Other payments (sifprometn) through the form's own buttons, on temp copies of the built
''' databases: A1 gets meal 30.00 (REK field B04) and transport 20.50 (B05), B2 meal 40.00, all
''' paid on 10.2.2026; B2 has a meal of 99.00 paid in March and an allowance of 15.00 in the payroll
''' of 31.1.2026.
''' </summary>
Public Class PrometnTests
    Inherits Baze

    ''' <summary>
    ''' Every test gets these same rows: four prometn rows (three paid 10.2.2026 and B2's 99.00 paid
    ''' 5.3.2026, all with datumn 10.2.2026) and one prometd row. The counts and sums asserted below
    ''' are worked out from these rows alone.
    ''' </summary>
    Public Sub New()
        MyBase.New(False, "OD.MDB", "WISSIF.MDB", "gk.MDB")
        zapriOkna = True
        ' With no log connection, saves here write nothing to dblog. The history test opens its
        ' own log and sets this back to Nothing at its end, so the other tests run unlogged.
        WNDATA.ocnODlog = Nothing
        iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        ' Sets a tax number on the company row in maticni.
        WNDATA.updateDR(WNDATA.ocnwis, "maticni", New String() {"davcna"}, New Object() {"SI12345678"})
        Vstavi("sifzaposleni", "oznaka,priimek,ime,davcna,aktiven", "A1", "Novak", "Ana", "11111111", 1)
        Vstavi("sifzaposleni", "oznaka,priimek,ime,davcna,aktiven", "B2", "Kos", "Bor", "22222222", 1)
        ' boznaka is the REK field each dodatek is summed into. P1 rows land in B04 and T1 rows in
        ' B05 in the REK assertions.
        Vstavi("dodatki", "sifra,naziv,boznaka", "P1", "Prehrana", "B04")
        Vstavi("dodatki", "sifra,naziv,boznaka", "T1", "Prevoz", "B05")
        Dim d As New Date(2026, 2, 10)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "A1", "P1", 30D, d, d)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "A1", "T1", 20.5D, d, d)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "B2", "P1", 40D, d, d)
        ' Same datumn as the others but paid in March, so it falls outside the February range that
        ' Odpri sets. It is the only row the range filters out.
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "B2", "P1", 99D, d, New Date(2026, 3, 5))
        ' A payroll allowance for B2 at 31.1.2026. It counts only in the per-recipient REK, and
        ' only after Vkljucidodatke is checked and Datump is set to that date.
        Vstavi("prometd", "delavec,datumo,sifra,vrednost", "B2", New Date(2026, 1, 31), "P1", 15D)
    End Sub

    ''' <summary>
    ''' Turns each view row into one space-joined string of the named columns, ready for whole-array
    ''' asserts. Strings pass as they are; anything else goes through vbmir.Fn and is formatted
    ''' "0.00" with the invariant culture, so 40 becomes "40.00" on any machine locale.
    ''' </summary>
    Private Shared Function Vrstice(ByVal dv As DataView, ByVal ParamArray stolpci() As String) As String()
        Return dv.Cast(Of DataRowView).Select(Function(r) String.Join(" ", stolpci.Select(Function(c) If(TypeOf r(c) Is String, CStr(r(c)), vbmir.Fn(r(c)).ToString("0.00", Globalization.CultureInfo.InvariantCulture))))).ToArray
    End Function

    ''' <summary>
    ''' Every test starts from this window: payments from 1.2 to 28.2.2026, so the 10.2 rows are in
    ''' and the 5.3 row is out, with REK date 1.3.2026.
    ''' </summary>
    Private Shared Function Odpri() As sifprometn
        Dim f As New sifprometn
        f.Show()
        f.UCdatumiod.Value = New Date(2026, 2, 1)
        f.UCdatumido.Value = New Date(2026, 2, 28)
        f.DatumREK.Value = New Date(2026, 3, 1)
        Return f
    End Function

    <Fact>
    Public Sub Payments_listed_by_employee_and_date_and_printed()
        Dim f As sifprometn = Odpri()
        ' All four seeded rows are counted before odpriDS reloads with an employee.
        Assert.Equal(4, f.DGtabela.BS.Count)
        f.DGzap.Text = "B2"
        ' After filtering on B2, one row is left, not two: the 99.00 row drops out under the
        ' February range.
        f.odpriDS()
        Assert.Equal(1, f.DGtabela.BS.Count)
        Assert.Equal("Kos Bor", CStr(f.DGtabela.BS.Current("nazivdelavca")))
        ' Potrdi returns the report window the click opens, so the template name and the rows
        ' behind it can be checked.
        Dim rep As Frmotisk = Potrdi(Sub() f.Izpisiobraun.PerformClick())
        Assert.Equal("POR_DRUGAIZPL", rep.Imeizpisa)
        ' Only B2's February 40.00 reaches the report; the March 99.00 does not.
        Assert.Equal({"B2 P1 40.00"}, Vrstice(rep.Rs0, "delavec", "sifra", "vrednost"))
    End Sub

    <Fact>
    Public Sub Rek_rows_hold_the_payments_amounts_by_field_per_recipient_and_in_xml()
        Dim f As sifprometn = Odpri()
        Dim rep As Frmotisk = Potrdi(Sub() f.IzpisiREK.PerformClick())
        Assert.Equal("POR_REK1", rep.Imeizpisa)
        ' Summed per REK field across employees: B04 70.00 = 30.00 (A1) + 40.00 (B2). The March
        ' 99.00 is excluded, and T1's 20.50 stands alone in B05.
        Assert.Equal({"B04 70.00", "B05 20.50"}, Vrstice(rep.Rs0, "oznaka", "znesek"))
        f.Vkljucidodatke.Checked = True
        ' Pulls in payroll allowances from the 31.1.2026 payroll as well.
        f.Datump.Value = New Date(2026, 1, 31)
        rep = Potrdi(Sub() f.IzpisiIrek.PerformClick())
        Assert.Equal("POR_rek1ana", rep.Imeizpisa)
        ' Split per recipient with their tax number. B2's B04 is 40.00 + 15.00 from prometd =
        ' 55.00; A1 has no payroll rows, so its amounts are unchanged.
        Assert.Equal({"A1 11111111 B04 30.00", "A1 11111111 B05 20.50", "B2 22222222 B04 55.00"}, Vrstice(rep.Rs0, "delavec", "davcna", "oznaka", "znesek"))
        ' The XML window takes the per-recipient rows just shown. Okno fetches that open frmOXML,
        ' and Zapisi writes the file read back below.
        f.PripraviXML.PerformClick()
        Dim pot As String = Path.Combine(dir, "rek.xml")
        Okno(Of frmOXML)().Zapisi(pot)
        Dim x As XElement = XElement.Load(pot)
        ' One Dohodek element per recipient row, in the same order, amounts formatted with two
        ' decimals.
        Assert.Equal({"30.00", "20.50", "55.00"}, x.Elements("Dohodek").Select(Function(e) e.Element("znesek").Value).ToArray)
    End Sub

    <Fact>
    Public Sub A_new_payment_is_saved_stamped_and_its_change_is_in_the_history()
        ' Turns on change logging with a connection to the copied log database; saves are stamped
        ' with m_userlog.
        WNDATA.ocnODlog = Povezava("OD_log.mdb")
        vbmir.m_userlog = "tester"
        Dim f As sifprometn = Odpri()
        ' Nov vnos adds a new row and makes it Current; its fields are then set directly on the
        ' DataRowView before sqlupdate writes it.
        f.ToolNovvnos.PerformClick()
        Dim r As DataRowView = f.DGtabela.BS.Current
        r("delavec") = "A1" : r("sifra") = "T1" : r("vrednost") = 12.5D : r("datumi") = New Date(2026, 2, 20)
        f.DGtabela.sqlupdate()
        ' The insert is stamped with the logged-in user in uporabnik.
        Assert.Equal("tester", Vrednost(WNDATA.ocnod, "select uporabnik from prometn where vrednost=12.5"))
        ' A second save of the same row, now an update of 12.50 to 13.00.
        r("vrednost") = 13D
        f.DGtabela.sqlupdate()
        ' Exactly one Update event is logged, so only the change to 13.00 counts under this
        ' filter.
        Assert.Equal(1L, CLng(Vrednost(WNDATA.ocnODlog, "select count(*) from dblog where tabela='prometn' and dogodek='Update'")))
        f.ToolStripButtonZgodovina.PerformClick()
        ' The history button opens a single history window.
        Assert.Single(Application.OpenForms.OfType(Of sifzgodovinaTAB))
        ' The log connection is closed and cleared so later tests in the class run without
        ' logging.
        WNDATA.ocnODlog.Close()
        WNDATA.ocnODlog = Nothing
    End Sub

    <Fact>
    Public Sub Payments_typed_after_Nov_vnos_into_an_empty_list_are_saved_on_closing()
        vbmir.m_userlog = "tester"
        Dim f As sifprometn = Odpri()
        ' January 2025 holds no seeded payments, so the reload leaves the list empty. This is the
        ' case the test targets.
        f.UCdatumiod.Value = New Date(2025, 1, 1)
        f.UCdatumido.Value = New Date(2025, 1, 31)
        f.odpriDS()
        Assert.Equal(0, f.DGtabela.BS.Count)
        ' Two rows are entered one after another, each through Nov vnos and then typed cell by
        ' cell with CodeListsTests.Vpisi.
        For Each v In {"11", "22"}
            f.ToolNovvnos.PerformClick()
            CodeListsTests.Vpisi(f.DGtabela, "delavec", "A1")
            CodeListsTests.Vpisi(f.DGtabela, "sifra", "P1")
            CodeListsTests.Vpisi(f.DGtabela, "vrednost", v)
        Next
        ' Nothing is saved explicitly; closing the form must write both typed rows.
        f.Close()
        ' Both rows are in prometn, stamped with the user set above.
        Assert.Equal(2, Stevilo("select count(*) from prometn where vrednost in (11,22) and uporabnik='tester'"))
    End Sub

End Class

''' <summary>
''' Sole proprietors (sifzapSP) through the form's own buttons, on temp copies of the built
''' databases: proprietor Z1 (tax number 33333333) with the contribution list reset by the form and
''' a base of 1000.00 for 160 hours a month.
''' </summary>
Public Class ZasebnikiTests
    Inherits Baze

    ''' <summary>
    ''' The one calculation date: Odpri enters it on the form, and Each_proprietor seeds Z2's hours
    ''' at it.
    ''' </summary>
    Private Shared ReadOnly Datum As New Date(2026, 1, 31)

    Public Sub New()
        MyBase.New(False, "OD.MDB", "gk.MDB")
        zapriOkna = True
        WNDATA.ocnODlog = Nothing
        iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        ' The one proprietor the tests start with, Z1. Later tests add Z2 and Z3 beside it.
        WNDATA.INSERTDR(WNDATA.ocnod, "zasebniki", {"oznaka", "priimek", "osebnoime", "ime", "davcna", "razmerje", "tek_racun", "kontoB1", "kontoD1"},
                        {"Z1", "Zupan", "Zala", "Zala Zupan s.p.", "33333333", "Z", "SI56020100012345641", "4840", "2840"})
    End Sub

    ''' <summary>Opens the form with the list reset and the base set, the date and 80 of 160 hours entered.</summary>
    Private Shared Function Odpri() As sifzapSP
        Dim f As New sifzapSP
        f.Show()
        ' Napolni resets the contribution list; Potrdi handles the confirmation the click brings
        ' up. The next test checks it leaves six rows in zasprisp.
        Potrdi(Sub() f.ToolStripButtonNapolni.PerformClick())
        ' Base 1000 (sifra 01) and monthly hours 160 (sifra 02) are written after the reset, so
        ' the calculation uses these values.
        WNDATA.CNexecute(WNDATA.ocnod, "update zaskonst set vrednost=1000 where sifra='01'")
        WNDATA.CNexecute(WNDATA.ocnod, "update zaskonst set vrednost=160 where sifra='02'")
        f.TabControl1.SelectedTab = f.TabPage2
        f.Datum.Value = Datum
        ' 80 of 160 hours, so each contribution is half the monthly amount.
        f.mur.Value = 80
        Return f
    End Function

    <Fact>
    Public Sub Contributions_for_a_date_follow_the_rates_and_make_one_payment_order_per_payee()
        WNDATA.ocnODlog = Povezava("OD_log.mdb")
        Dim f As sifzapSP = Odpri()
        Assert.Equal(6L, CLng(Vrednost(WNDATA.ocnod, "select count(*) from zasprisp")))
        Assert.Equal("Dav. izp. Žalec", Vrednost(WNDATA.ocnod, "select naziv from zasdavcne where sifra='04062'"))
        f.TabControl1.SelectedTab = f.TabPage1
        ' Focus goes into the box and then to Shrani, so the edit passes validation and reaches
        ' the bound row before the save.
        f.priimek.Focus()
        f.priimek.Text = "Zupančič"
        f.Shrani.Focus()
        f.Shrani.PerformClick()
        f.TabControl1.SelectedTab = f.TabPage2
        Assert.Equal("Zupančič", Vrednost(WNDATA.ocnod, "select priimek from zasebniki where oznaka='Z1'"))
        ' The rename is logged as one Update of zasebniki.
        Assert.Equal(1L, CLng(Vrednost(WNDATA.ocnODlog, "select count(*) from dblog where tabela='zasebniki' and dogodek='Update'")))
        f.ToolStripButtonZgodovina.PerformClick()
        Assert.Single(Application.OpenForms.OfType(Of sifzgodovinaTAB))
        WNDATA.ocnODlog.Close()
        WNDATA.ocnODlog = Nothing
        ' zasprometsp holds the calculation for Z1 at Datum, written by the form.
        Dim z As DataRow = WNDATA.getDR(WNDATA.ocnod, "select * from zasprometsp")
        ' half the month: 1000 x rate / 2
        Assert.Equal({121.75D, 0D, 64.6D, 2.65D, 1D, 1D}, {"z01", "z02", "z03", "z04", "z05", "z06"}.Select(Function(c) vbmir.Fn(z(c))).ToArray)
        Assert.Equal(80D, vbmir.Fn(z("ur")))
        ' One calculation row is shown for the date.
        Assert.Equal(1, f.DGobracuni.Rows.Count)
        ' Orders are prepared twice; the three rows below show the second run adds no duplicates.
        Potrdi(Sub() f.Pripravinaloge.PerformClick())
        Potrdi(Sub() f.Pripravinaloge.PerformClick())
        Dim nalogi As DataTable = WNDATA.getdt(WNDATA.ocngk, "select saldo, zrdob, modcifra2 from virmani where zasebnik='Z1' order by kljuc")
        ' Contributions are grouped per payee account: 121.75 is z01 alone; 67.25 = z03 64.60 +
        ' z04 2.65; 2.00 = z05 1.00 + z06 1.00. z02 is 0 and adds nothing. modcifra2 starts with
        ' the proprietor's tax number.
        Assert.Equal({"121.75 01100-8882000003 33333333-44008", "67.25 01100-8883000073 33333333-45004", "2.00 01100-8881000030 33333333-99996"},
                     nalogi.Rows.Cast(Of DataRow).Select(Function(r) vbmir.Fn(r("saldo")).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & " " & r("zrdob") & " " & r("modcifra2")).ToArray)
        f.ToolStripButtonPrispevki.PerformClick()
        ' The contribution window lists the same six rows Napolni created.
        Assert.Equal(6, Application.OpenForms.OfType(Of sifSPprisp).Single.TABELABindingSource.Count)
    End Sub

    <Fact>
    Public Sub Proprietors_added_with_the_navigators_Dodaj_go_beside_the_first()
        Using f As New sifzapSP
            f.Show()
            For Each z In {"Z2", "Z3"}
                ' The navigator's Add item appends a new bound row each time round.
                f.TabelabindingNavigator.AddNewItem.PerformClick()
                For Each c As Control In {f.oznaka, f.priimek}
                    c.Text = z
                    ' WriteValue pushes the typed text into the new row at once, without waiting
                    ' for validation, so Shrani sees it.
                    c.DataBindings(0).WriteValue()
                Next
                f.Shrani.PerformClick()
            Next
        End Using
        ' Z1 keeps its surname, and Z2 and Z3 are saved as rows of their own; Jet's & concatenates
        ' oznaka and priimek.
        Assert.Equal({"Z1Zupan", "Z2Z2", "Z3Z3"}, WNDATA.getdt(WNDATA.ocnod, "select oznaka & priimek from zasebniki order by oznaka").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
    End Sub

    <Fact>
    Public Sub Each_proprietor_is_saved_with_his_own_hours_of_the_date()
        WNDATA.INSERTDR(WNDATA.ocnod, "zasebniki", {"oznaka", "priimek", "razmerje"}, {"Z2", "Zorko", "Z"})
        ' Z2 already has 160 hours saved at Datum, while Odpri enters 80 for Z1.
        WNDATA.INSERTDR(WNDATA.ocnod, "zasprometsp", {"zasebnik", "datumo", "ur"}, {"Z2", Datum, 160})
        Dim f As sifzapSP = Odpri()
        f.Shrani.PerformClick()
        ' Moving to Z2 must bring up Z2's own saved hours, so the second save keeps 160 rather
        ' than the 80 typed for Z1.
        f.TABELABindingSource.MoveNext()
        f.Shrani.PerformClick()
        Assert.Equal({80D, 160D}, {"Z1", "Z2"}.Select(Function(z) vbmir.Fn(Vrednost(WNDATA.ocnod, "select ur from zasprometsp where zasebnik='" & z & "'"))).ToArray)
        ' Full month for Z2: z01 243.50, twice Z1's half-month 121.75.
        Assert.Equal(243.5D, vbmir.Fn(Vrednost(WNDATA.ocnod, "select z01 from zasprometsp where zasebnik='Z2'")))
    End Sub

    <Fact>
    Public Sub Contributions_are_posted_to_the_ledger_and_shown_on_the_form_and_in_xml()
        Dim f As sifzapSP = Odpri()
        f.Shrani.PerformClick()
        ' The hours are cleared so the assertion shows they are reloaded, not left over.
        f.mur.Value = 0
        f.Datum.Focus()
        f.Temelj.Focus()
        Assert.Equal(80D, f.mur.Value) ' the saved hours of the date come back when the date is left
        f.Temelj.Text = "ZAS1"
        ' Posting under temeljnica ZAS1; Potrdi handles the confirmation.
        Potrdi(Sub() f.Knjizi.PerformClick())
        ' Debit and credit both equal the whole contribution total: 121.75 + 0 + 64.60 + 2.65 +
        ' 1.00 + 1.00 = 191.00.
        Assert.Equal({191D, 191D}, {"debet", "kredit"}.Select(Function(c) vbmir.Fn(Vrednost(WNDATA.ocngk, "select " & c & " from temelj where temeljnica='ZAS1'"))).ToArray)
        Assert.Equal(2L, CLng(Vrednost(WNDATA.ocngk, "select count(*) from promet where temeljnica='ZAS1'")))
        ' The calculation row records which temeljnica posted it.
        Assert.Equal("ZAS1", Vrednost(WNDATA.ocnod, "select temeljnica from zasprometsp where zasebnik='Z1'"))
        f.PripraviXML.PerformClick()
        Dim obrazec As izpisZAS = Application.OpenForms.OfType(Of izpisZAS).Single
        ' The XML form's rows carry the same 191.00 total as the posting.
        Assert.Equal(191D, obrazec.Rs0.Cast(Of DataRowView).Sum(Function(r) vbmir.Fn(r("znesek"))))
        ' The form's print button produces the POR_ZAS report.
        Assert.Equal("POR_ZAS", Potrdi(Sub() obrazec.Izpisi.PerformClick()).Imeizpisa)
        obrazec.PripraviXML.PerformClick()
        Dim pot As String = Path.Combine(dir, "zas.xml")
        Okno(Of frmOXML)().Zapisi(pot)
        Dim x As XElement = XElement.Load(pot)
        Assert.Equal("33333333", x.Element("DavcnaStevilka").Value)
        ' The first Prispevek element carries z01's 121.75.
        Assert.Equal("121.75", x.Elements("Prispevek").First.Element("znesek").Value)
    End Sub

    <Fact>
    Public Sub Orders_go_to_and_are_shown_from_the_ledger_of_the_company_picked_in_its_ini()
        Dim lastna As String = Path.Combine(dir, "lastna")
        Directory.CreateDirectory(lastna)
        ' A second company folder gets its own copies of the ledger and the WISSIF database; the
        ' ini below points there.
        File.Copy(Path.Combine(dir, "gk.MDB"), Path.Combine(lastna, "GK.MDB"))
        File.Copy(Path.Combine(dir, "WISSIF.MDB"), Path.Combine(lastna, "WISSIF.MDB"))
        WNDATA.ocnwis = Povezava("WISSIF.MDB")
        Dim ini As String = Path.Combine(dir, "gkzas.ini")
        ' The [POTI] keys name the company and the connection strings for its gk and wissif; paths
        ' end in "/GK.MDB", which the assertion on potzagk relies on.
        File.WriteAllLines(ini, {"[POTI]", "firma=Zupan s.p.", "gk=Provider=Microsoft.Jet.OLEDB.4.0;Data source=" & lastna & "/GK.MDB",
                                 "wissif=Provider=Microsoft.Jet.OLEDB.4.0;Data source=" & lastna & "/WISSIF.MDB"})
        Dim f As sifzapSP = Odpri()
        f.Shrani.PerformClick()
        f.iz_ini.Text = ini
        ' Reading the ini fills the proprietor's ledger path (the folder with a trailing slash)
        ' and the TKDIS.TXT file name.
        f.iz_iniValidated()
        Assert.Equal({lastna & "/", "TKDIS.TXT"}, {f.TABELABindingSource.Current("potzagk"), f.TABELABindingSource.Current("potzatkdis")})
        ' With prenesivirman set, orders are prepared for the other company's ledger.
        f.TABELABindingSource.Current("prenesivirman") = True
        Potrdi(Sub() f.Pripravinaloge.PerformClick())
        Dim gk As Object = WNDATA.ocngk
        ' The current ledger gets no orders; they went to the ledger in lastna.
        Assert.Equal(0L, CLng(Vrednost(gk, "select count(*) from virmani")))
        Dim prikazani As Integer = -1
        ' The timer fires while the orders window is open: it counts the non-new grid rows and
        ' closes the window, so the click returns. The count stays -1 if no window appeared.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each v As izpis_virmanov In Application.OpenForms.OfType(Of izpis_virmanov).ToList
                                   prikazani = v.DGTabela.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
                                   v.Close()
                               Next
                           End Sub
        t.Start()
        f.Prikazinaloge.PerformClick()
        t.Dispose()
        ' The three orders are read back from the lastna ledger.
        Assert.Equal(3, prikazani)
        ' After showing them, the global ledger connection is the same object as before.
        Assert.Same(gk, WNDATA.ocngk)
        WNDATA.ocnwis.Close()
    End Sub

End Class
