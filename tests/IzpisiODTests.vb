Imports System.Xml.Linq

''' <summary>
''' Reports, payment orders and ledger posting (IzpisiOD) through the form's own buttons, on temp
''' copies of the built databases holding one calculated period (January 2026): A1 earns 1600.00,
''' B2 800.00; employee contributions 01/02 (tip 1), employer 05 (tip 2), tax 99 (tip 5); a
''' deduction of 100.00 from A1 for creditor K1 and a meal allowance of 50.00 to B2; reliefs 333.33 each.
''' </summary>
Public Class IzpisiODTests
    Inherits Baze

    ''' <summary>
    ''' Datumo is written as datumo on every period row. Datumi is stored as both datumi and datump,
    ''' and it is the date the payment orders and bank rows carry.
    ''' </summary>
    Private Shared ReadOnly Datumo As New Date(2026, 1, 31)
    Private Shared ReadOnly Datumi As New Date(2026, 2, 10)

    Public Sub New()
        MyBase.New(False, "OD.MDB", "WISSIF.MDB", "PARTNER.MDB", "gk.MDB")
        zapriOkna = True
        WNDATA.ocnODlog = Nothing
        WNDATA.ocngklog = Nothing
        iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")

        ' This company tax number reappears, without its two-letter prefix, in the tax order's
        ' reference 12345678-40002.
        WNDATA.updateDR(WNDATA.ocnwis, "maticni", New String() {"davcna"}, New Object() {"SI12345678"})
        ' This is the single period row, of type P, that Odpri opens the form on.
        Vstavi("datumobr", "datumo,datumi,datump,tip,opis,pppm,mp", Datumo, Datumi, Datumi, "P", "PLAČA", 160, 1200)
        Vstavi("vp", "sifra,naziv,tip", "R01", "Redno delo", "R")
        Vstavi("sifzaposleni", "oznaka,priimek,ime,davcna,aktiven,strm,ulica,posta,kraj,tek_racun", "A1", "Novak", "Ana", "11111111", 1, "S1", "Cesta 1", "1000", "Ljubljana", "SI56 0201 0001 2345 641")
        Vstavi("sifzaposleni", "oznaka,priimek,ime,davcna,aktiven,strm,ulica,posta,kraj,tek_racun", "B2", "Kos", "Bor", "22222222", 1, "S1", "Pot 2", "2000", "Maribor", "SI56 0400 0000 0000 135")
        Vstavi("prisp", "sifra,naziv,tip,ziro,model,sklic", "01", "PIZ delavec", "1", "SI56 0110 0100 0016 900", "19", "44008")
        Vstavi("prisp", "sifra,naziv,tip,ziro,model,sklic", "02", "ZZ delavec", "1", "SI56 0110 0100 0017 191", "19", "45004")
        Vstavi("prisp", "sifra,naziv,tip,ziro,model,sklic", "05", "PIZ delodajalec", "2", "SI56 0110 0100 0016 900", "19", "44008")
        Vstavi("prisp", "sifra,naziv,tip,ziro,model,sklic", "99", "Akontacija dohodnine", "5", "SI56 0110 0100 0015 900", "19", "40002")
        ' Each order kind gets its code here. Nets are SALA, contributions TAXS, allowances OTHR
        ' and deductions LOAN, as the payment-order test checks.
        Vstavi("defvir", "VPneto,KodaNeto,VPprispevki,kodaprispevki,VPmaterialni,Kodamaterialni,VPodtegljaji,kodaodtegljaji,naracune,zaprispevke,zaodtegljaje", "A1001", "SALA", "A2011", "TAXS", "A1003", "OTHR", "A1009", "LOAN", 1, 1, 1)
        ' delavec, gross, employee contributions 01 and 02, employer 05, tax base and tax
        For Each d As Object() In {New Object() {"A1", 1600D, 248D, 101.76D, 141.6D, 916.91D, 146.71D},
                                   New Object() {"B2", 800D, 124D, 50.88D, 70.8D, 291.79D, 46.69D}}
            ' Outside the public sector the calculation leaves prometvp's prispevki, davek and neto empty.
            Vstavi("prometvp", "delavec,datumo,vp,ur,vrednost,status,tipobracuna,nalog", d(0), Datumo, "R01", 160, d(1), "O", "P", "S1")
            ' Each employee gets one pay row and four contribution and tax rows under order S1
            ' with status O. A1's net is 1600 - 248 - 101.76 - 146.71 = 1103.53, and B2's is 800 -
            ' 124 - 50.88 - 46.69 = 578.43.
            Vstavi("prometp", "delavec,datumo,nalog,sifra,vrednost,tip,status,tipobracuna,sk_prisp", d(0), Datumo, "S1", "01", d(2), "1", "O", "P", "01")
            Vstavi("prometp", "delavec,datumo,nalog,sifra,vrednost,tip,status,tipobracuna,sk_prisp", d(0), Datumo, "S1", "02", d(3), "1", "O", "P", "01")
            Vstavi("prometp", "delavec,datumo,nalog,sifra,vrednost,tip,status,tipobracuna,sk_prisp", d(0), Datumo, "S1", "05", d(4), "2", "O", "P", "01")
            ' The tax row holds the base in osnova and the tax in vrednost, so vrednost is what
            ' comes off the net.
            Vstavi("prometp", "delavec,datumo,nalog,sifra,osnova,vrednost,olajsava,tip,status,tipobracuna,sk_prisp", d(0), Datumo, "S1", "99", d(5), d(6), 333.33D, "5", "O", "P", "01")
        Next
        ' Creditor K1 lives in the partner database. odtegdel links it to A1 with number 2026-7,
        ' which the deduction order uses as its reference.
        WNDATA.INSERTDR(WNDATA.ocnPART, "partner", {"idepa", "naziv", "ulica", "posta", "kraj", "ziro"}, {"K1", "Kreditor d.o.o.", "Trg 3", "3000", "Celje", "SI56 0510 0801 0486 080"})
        Vstavi("odtegdel", "delavec,sifra,prejemnik,stevilka", "A1", "K1", "K1", "2026-7")
        Vstavi("prometo", "delavec,datumo,sifra,vrednost,kljucodteg", "A1", Datumo, "K1", 100D, 1)
        ' B2's 50.00 allowance, code P1, is paid on top of the net in the bank list and the
        ' orders.
        Vstavi("prometd", "delavec,datumo,sifra,vrednost,status,nalog", "B2", Datumo, "P1", 50D, "O", "S1")
    End Sub

    ''' <summary>Opens the form on the period (as OBRACUNI does) with the given tab chosen.</summary>
    Private Shared Function Odpri(ByVal tab As String) As IzpisiOD
        ' datumobr holds one row, so DefaultView(0) is the period under test.
        Dim dt As DataTable = WNDATA.getdt(WNDATA.ocnod, "select * from datumobr")
        Dim f As New IzpisiOD(dt.DefaultView(0), Nothing)
        f.Show()
        ' The tab is picked by page name, and the shared GumbVredu button produces a different
        ' output depending on which tab is selected.
        f.TabIzpisi.SelectedTab = CType(f.TabIzpisi.TabPages(tab), TabPage)
        Return f
    End Function

    Private Shared Function Vsota(ByVal dv As DataView, ByVal stolpec As String) As Decimal
        ' Sums the column over every row of the view, passing each value through Fn first.
        Return dv.Cast(Of DataRowView).Sum(Function(r) vbmir.Fn(r(stolpec)))
    End Function

    <Fact>
    Public Sub Payslips_and_signature_list_hold_the_periods_rows_filtered_by_employee()
        Dim f As IzpisiOD = Odpri("TabPageizplacilne")
        Potrdi(Sub() f.GumbVredu.PerformClick())
        Dim rep As Frmotisk = Okno(Of Frmotisk)()
        Assert.Equal("POR_izpl", rep.Imeizpisa)
        ' Each employee appears once, B2 before A1.
        Assert.Equal({"B2", "A1"}, rep.Rs0.Cast(Of DataRowView).Select(Function(r) CStr(r("oznaka"))).Distinct.ToArray)
        ' The pay rows, then the employee's contributions and tax, which the net column takes off.
        Assert.Equal({"R01", "01", "02", "99"}, rep.Rs0.Cast(Of DataRowView).Where(Function(r) r("oznaka") = "A1").Select(Function(r) CStr(r("vp"))).ToArray)
        Assert.Equal(2400D, Vsota(rep.Rs0, "vrednost"))
        ' The vrednost column totals the two gross amounts, 1600 + 800, and neto totals the two
        ' nets, 1103.53 + 578.43 = 1681.96.
        Assert.Equal(1681.96D, Vsota(rep.Rs0, "neto"))
        f.RadioButtonPodpisne.Checked = True
        ' The radio button and code filter turn the same button into the signature list for B2
        ' alone: one row holding its net of 578.43.
        f.Zap0.Text = "B2"
        Potrdi(Sub() f.GumbVredu.PerformClick())
        rep = Okno(Of Frmotisk)()
        Assert.Equal("POR_podpis", rep.Imeizpisa)
        Assert.Equal(578.43D, Vsota(rep.Rs0, "neto"))
        Assert.Equal(1, rep.Rs0.Count)
    End Sub

    <Fact>
    Public Sub Rek1_form_totals_and_xml_per_recipient_hold_the_periods_amounts()
        Dim f As IzpisiOD = Odpri("TabPageREK")
        Potrdi(Sub() f.GumbVredu.PerformClick())
        Dim rep As Frmotisk = Okno(Of Frmotisk)()
        Assert.Equal("POR_REK1", rep.Imeizpisa)
        Dim r As DataRowView = rep.Rs0(0)
        ' Contributions are 349.76 + 174.88 = 524.64, the employer's share is 141.60 + 70.80 =
        ' 212.40, and the tax is 146.71 + 46.69 = 193.40.
        Assert.Equal({2400D, 524.64D, 212.4D, 193.4D}, {"bruto", "prispevki", "prispevkidelodajalca", "akontacija"}.Select(Function(c) vbmir.Fn(r(c))).ToArray)
        f.GumbPripraviXMLREK.PerformClick()
        Dim pot As String = Path.Combine(dir, "rek.xml")
        ' frmOXML writes the prepared XML to the given path, which is then loaded back for
        ' checking.
        Okno(Of frmOXML)().Zapisi(pot)
        Dim x As XElement = XElement.Load(pot)
        ' The period is written as year-month, with one Dohodek per employee, A1's first, whose
        ' bruto and akontacija add up to the form totals.
        Assert.Equal("2026-01", x.Element("Obdobje").Value)
        Assert.Equal({"11111111", "22222222"}, x.Elements("Dohodek").Select(Function(d) d.Element("davcna").Value).ToArray)
        Assert.Equal(2400D, x.Elements("Dohodek").Sum(Function(d) CDec(Val(d.Element("bruto").Value))))
        Assert.Equal(193.4D, x.Elements("Dohodek").Sum(Function(d) CDec(Val(d.Element("akontacija").Value))))
    End Sub

    <Fact>
    Public Sub Payment_orders_pay_nets_allowances_deductions_and_contributions_by_reference()
        Dim f As IzpisiOD = Odpri("TabPagePriprava")
        Potrdi(Sub() f.GumbVredu.PerformClick())
        ' Rows are read in kljuc order for the row checks below, while the summary lines are
        ' sorted ordinally so they do not depend on creation order.
        Dim v As DataTable = WNDATA.getdt(WNDATA.ocngk, "select dob1, zrdob, modcifra2, namen1, kodanamena, saldo, datum from virmani order by kljuc")
        Dim vrstice = v.Rows.Cast(Of DataRow).Select(Function(r) vbmir.Fnc(r("dob1")) & ";" & vbmir.Fnc(r("kodanamena")) & ";" & vbmir.Fn(r("saldo")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).OrderBy(Function(s) s, StringComparer.Ordinal).ToArray
        ' A1: 1103.53 - 100.00 deduction; B2: net 578.43 and the allowance 50.00;
        ' the deduction to the creditor; contributions grouped by reference: 44008 (01 + 05), 45004 (02), 40002 (tax).
        Assert.Equal({"Kos Bor;OTHR;50.00", "Kos Bor;SALA;578.43", "Kreditor d.o.o.;LOAN;100.00", "Novak Ana;SALA;1003.53",
                      "Plačilo prispevkov;TAXS;152.64", "Plačilo prispevkov;TAXS;193.40", "Plačilo prispevkov;TAXS;584.40"}, vrstice)
        ' The first order, A1's net, carries A1's account with its first group dropped and the
        ' payment date.
        Assert.Equal("0201 0001 2345 641", v.Rows(0)("zrdob"))
        Assert.Equal(Datumi, v.Rows(0)("datum"))
        ' The tax order's reference joins the company tax number to the tax reference 40002.
        Assert.Equal(1, v.Select("modcifra2='12345678-40002' and namen1='Akontacija dohodnine'").Length)
        Assert.Equal(1, v.Select("modcifra2='2026-7' and zrdob='0510 0801 0486 080'").Length)
    End Sub

    <Fact>
    Public Sub Ledger_posting_of_wages_balances_debit_and_credit()
        ' There are two posting templates, both with their postrm flags off: code 01 for gross pay
        ' and 30 for the employer's contributions.
        WNDATA.INSERTDR(WNDATA.ocnod, "deftem", {"sifra", "opis", "vbreme", "vdobro", "vbremepostrm", "vdobropostrm"}, {"01", "Bruto plače", "4700", "2800", False, False})
        WNDATA.INSERTDR(WNDATA.ocnod, "deftem", {"sifra", "opis", "vbreme", "vdobro", "vbremepostrm", "vdobropostrm"}, {"30", "Prispevki delodajalca", "4840", "2810", False, False})
        Dim f As IzpisiOD = Odpri("TabTemeljnica")
        f.temeljnica.Text = "P0126"
        f.Datumk.Value = Datumi
        ' Posting under document P0126 gives a debit total of 2400.00 gross + 212.40 employer's =
        ' 2612.40, with credit equal to it.
        Potrdi(Sub() f.PrenesivGK.PerformClick())
        Dim debet As Decimal = 0, kredit As Decimal = 0
        WNDATA.Najdiv(WNDATA.ocngk, "select temeljnica, debet, kredit from temelj where temeljnica='P0126'", debet, kredit)
        Assert.Equal(2612.4D, debet)
        Assert.Equal(debet, kredit)
        Dim promet As DataTable = WNDATA.getdt(WNDATA.ocngk, "select konto, debet, kredit from promet where temeljnica='P0126' order by konto")
        ' Each template account appears once in account order: 2800 and 2810 on credit, 4700 and
        ' 4840 on debit.
        Assert.Equal({"2800;0.00;2400.00", "2810;0.00;212.40", "4700;2400.00;0.00", "4840;212.40;0.00"},
                     promet.Rows.Cast(Of DataRow).Select(Function(r) r("konto") & ";" & vbmir.Fn(r("debet")).ToString("0.00", Globalization.CultureInfo.InvariantCulture) & ";" & vbmir.Fn(r("kredit")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).ToArray)
    End Sub

    <Fact>
    Public Sub Bankart_package_holds_the_nets_and_is_made_anew_on_yes()
        Dim f As IzpisiOD = Odpri("TabBanke")
        ' Package number 1 is written zero-padded to three digits, 001.
        f.Stevilkapaketa.Text = "1"
        Potrdi(Sub() f.Button2.PerformClick())
        ' The second click is confirmed with yes, and the package is rebuilt rather than added to,
        ' so there is still one row per employee.
        Potrdi(Sub() f.Button2.PerformClick())
        Dim b As DataTable = WNDATA.getdt(WNDATA.ocnod, "select paket, datum, delavec, znesek from bankart order by delavec")
        ' A1's amount is already net of the 100.00 deduction, while B2's is the plain net without
        ' the allowance.
        Assert.Equal({"001;A1;1003.53", "001;B2;578.43"}, b.Rows.Cast(Of DataRow).Select(Function(r) r("paket") & ";" & r("delavec") & ";" & vbmir.Fn(r("znesek")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).ToArray)
        Assert.Equal(Datumi, b.Rows(0)("datum"))
        Assert.Equal("POR_bankart", Okno(Of Frmotisk)().Imeizpisa)
        Dim pot As String = Path.Combine(dir, "bankart.txt")
        Potrdi(Sub() f.Zapisi_Bankart(pot))
        ' Each line holds the package, the date as day.month.year, the employee and the amount
        ' with a decimal point.
        Assert.Equal({"001;10.02.2026;A1;1003.53", "001;10.02.2026;B2;578.43"}, File.ReadAllLines(pot))
    End Sub

    <Fact>
    Public Sub Mass_payment_xml_holds_the_periods_nets_and_allowances_as_sepa_and_domestic()
        Dim f As IzpisiOD = Odpri("TabPagePriprava")
        ' The orders are prepared on the preparation tab first, and the bank XML is then written
        ' from the bank tab.
        Potrdi(Sub() f.GumbVredu.PerformClick())
        f.TabIzpisi.SelectedTab = f.TabBanke
        f.RBISO.Checked = True
        Dim pot As String = Path.Combine(dir, "sepa.xml")
        Potrdi(Sub() f.Pripravi_XML_banke(pot))
        Dim ns As XNamespace = "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03"
        Dim x As XElement = XElement.Load(pot)
        ' There are three transactions, the two nets and B2's allowance; the creditor's deduction
        ' is not among them. The control sum is 1003.53 + 578.43 + 50.00 = 1631.96.
        Assert.Equal("3", x.Descendants(ns + "GrpHdr").Elements(ns + "NbOfTxs").Single.Value)
        Assert.Equal("1631.96", x.Descendants(ns + "GrpHdr").Elements(ns + "CtrlSum").Single.Value)
        Assert.Equal({"1003.53", "578.43", "50.00"}, x.Descendants(ns + "InstdAmt").Select(Function(a) a.Value).OrderByDescending(Function(v) CDec(Val(v))).ToArray)
        f.RBxml.Checked = True
        pot = Path.Combine(dir, "domaci.xml")
        Potrdi(Sub() f.Pripravi_XML_banke(pot))
        x = XElement.Load(pot)
        ' The domestic format carries the same total in Glava and one Nalog per payment.
        Assert.Equal("1631.96", x.Element("Glava").Element("Znesek").Value)
        Assert.Equal(3, x.Elements("Nalog").Count)
    End Sub

    <Fact>
    Public Sub Summary_lists_and_the_bank_list_take_the_net_as_gross_less_contributions_and_tax()
        Dim f As IzpisiOD = Odpri("TabPageZbir")
        ' Potrdi hands back the report window here, so its parameters and rows are read from it
        ' directly.
        Dim rep As Frmotisk = Potrdi(Sub() f.GumbVredu.PerformClick())
        Assert.Equal("ZBIRNI PODATKI PODJETJA", rep.Par(0))
        Assert.Equal({2400D, 1681.96D}, {Vsota(rep.Rs0, "vrednost"), Vsota(rep.Rs0, "neto")})
        f.RadioButtonZbirni.Checked = True
        rep = Potrdi(Sub() f.GumbVredu.PerformClick())
        ' Each row holds hours, gross, employee contributions 01 + 02, tax and net, for example
        ' A1: 1600.00 - 349.76 - 146.71 = 1103.53.
        Assert.Equal({"B2;160.00;800.00;174.88;46.69;578.43", "A1;160.00;1600.00;349.76;146.71;1103.53"}, rep.Rs0.Cast(Of DataRowView).Select(Function(r) r("delavec") & ";" &
                     String.Join(";", {"ure", "bruto", "prispevki", "davek", "neto"}.Select(Function(c) vbmir.Fn(r(c)).ToString("0.00", Globalization.CultureInfo.InvariantCulture)))).ToArray)
        ' Bank list: the net less A1's deduction, B2's with the meal allowance.
        f.TabIzpisi.SelectedTab = f.TabBanke
        rep = Potrdi(Sub() f.GumbVredu.PerformClick())
        ' The bank amounts are 1103.53 - 100.00 deduction = 1003.53 and 578.43 + 50.00 allowance =
        ' 628.43.
        Assert.Equal({1003.53D, 628.43D}, rep.Rs0.Cast(Of DataRowView).Select(Function(r) vbmir.Fn(r("znesek"))).ToArray)
    End Sub

    <Fact>
    Public Sub Recapitulation_keeps_a_pay_type_and_a_contribution_of_the_same_code_on_their_own_rows()
        Vstavi("vp", "sifra,naziv,tip", "01", "Nadure", "R")
        ' This extra 200.00 pay row for A1 uses code 01, the same code as the employee pension
        ' contribution.
        Vstavi("prometvp", "delavec,datumo,vp,ur,vrednost,status,tipobracuna,nalog", "A1", Datumo, "01", 10, 200D, "O", "P", "S1")
        Dim rep As Frmotisk = Potrdi(Sub() Odpri("TabPageZbir").GumbVredu.PerformClick())
        ' R01 totals 2400.00 across both employees. Contributions show as negative net: 01 at
        ' -(248 + 124) = -372.00, 02 at -(101.76 + 50.88) = -152.64 and tax at -193.40.
        Assert.Equal({"01;Nadure;200.00", "R01;Redno delo;2400.00", "01;PIZ delavec;-372.00", "02;ZZ delavec;-152.64", "99;Akontacija dohodnine;-193.40"},
                     rep.Rs0.Cast(Of DataRowView).Select(Function(r) r("vp") & ";" & r("naziv") & ";" & vbmir.Fn(r("neto")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)).ToArray)
    End Sub

    <Fact>
    Public Sub Registrations_list_the_periods_reaching_into_the_dates_of_the_chosen_employees()
        ' A1's first period ends before the from-date and drops out. B2's period ending mid-month
        ' still reaches into it, but the one beginning after the month does not appear.
        Vstavi("prijave", "delavec,prijava,odjava", "A1", New Date(2020, 1, 1), New Date(2025, 12, 31))
        Vstavi("prijave", "delavec,prijava", "A1", New Date(2026, 1, 1))
        Vstavi("prijave", "delavec,prijava,odjava", "B2", New Date(2025, 6, 1), New Date(2026, 1, 15))
        Vstavi("prijave", "delavec,prijava", "B2", New Date(2026, 2, 1))
        Dim f As IzpisiOD = Odpri("TabPageZbir")
        f.UCDatumodZbir.Value = New Date(2026, 1, 1)
        f.RadioButtonPrijave.Checked = True
        f.SortStevilkaZbir.Checked = True
        ' The lambda reruns the report on every call, so the second call reflects the changed
        ' filter.
        Dim seznam = Function() Potrdi(Sub() f.GumbVredu.PerformClick()).Rs0.Cast(Of DataRowView).Select(Function(r) r("delavec") & ";" & CDate(r("prijava")).ToString("yyyy-MM-dd")).ToArray
        Assert.Equal({"A1;2026-01-01", "B2;2025-06-01"}, seznam())
        f.Zap0Zbir.Text = "B2"
        Assert.Equal({"B2;2025-06-01"}, seznam())
    End Sub

    <Fact>
    Public Sub Wages_journal_prints_with_a_template_entered_in_its_form()
        WNDATA.INSERTDR(WNDATA.ocnod, "deftem", {"sifra", "opis", "vbreme", "vdobro"}, {"01", "Bruto plače", "4700", "2800"})
        ' The template is entered through its own maintenance form, and sqlupdate stores the new
        ' row.
        Using t As New sifdeftem
            t.Show()
            Dim r As DataRowView = t.TABELABindingSource.AddNew()
            r("sifra") = "30" : r("opis") = "Prispevki delodajalca" : r("vbreme") = "4840" : r("vdobro") = "2810"
            r.EndEdit()
            t.sqlupdate()
        End Using
        ' The unset vbremepostrm is stored as 0 rather than left null.
        Assert.Equal(0L, CLng(Vrednost(WNDATA.ocnod, "select vbremepostrm from deftem where sifra='30'")))
        Dim f As IzpisiOD = Odpri("TabTemeljnica")
        Dim rep As Frmotisk = Potrdi(Sub() f.GumbVredu.PerformClick())
        Assert.Equal("POR_temeljnica", rep.Imeizpisa)
        ' Debit and credit each total 2400.00 gross + 212.40 employer's = 2612.40.
        Assert.Equal({2612.4D, 2612.4D}, {Vsota(rep.Rs0, "breme"), Vsota(rep.Rs0, "dobro")})
    End Sub

    ''' <summary>DPZ premiums of the period: A1 30.00 by the company and 20.00 by herself, B2 30.00 by the company.</summary>
    Private Shared Sub Premije()
        ' Each entry holds the employee, the amount and the payer code, and the three premiums
        ' total 80.00.
        For Each p As Object() In {New Object() {"A1", 30D, "P"}, New Object() {"A1", 20D, "D"}, New Object() {"B2", 30D, "P"}}
            Vstavi("odpp", "delavec,datum,nalog,znesek,placnik", p(0), Datumo, "S1", p(1), p(2))
        Next
    End Sub

    <Fact>
    Public Sub Annual_income_and_dpz_data_are_prepared_anew_for_the_year_and_reviewed()
        Premije()
        Dim f As IzpisiOD = Odpri("TabPageDohodnina")
        f.Leto.Value = 2026
        Potrdi(Sub() f.ButtonPripravaDOH.PerformClick())
        ' Preparing twice still leaves one row per employee for the year, so the data is made anew
        ' rather than appended.
        Potrdi(Sub() f.ButtonPripravaDOH.PerformClick())
        Potrdi(Sub() f.ButtonPripravaDPZ.PerformClick())
        Dim d As DataTable = WNDATA.getdt(WNDATA.ocnod, "select delavec, davcna, bruto, prispevki, osnova, olajsave, akontacija from dohodnina where leto=2026 order by delavec")
        ' prispevki is 01 + 02 per employee, for example 248 + 101.76 = 349.76 for A1, while
        ' osnova, olajsave and akontacija come from the tax rows.
        Assert.Equal({"A1;11111111;1600.00;349.76;916.91;333.33;146.71", "B2;22222222;800.00;174.88;291.79;333.33;46.69"},
                     d.Rows.Cast(Of DataRow).Select(Function(r) String.Join(";", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0.00", Globalization.CultureInfo.InvariantCulture), CStr(v))))).ToArray)
        Potrdi(Sub() f.ButtonPregledDPZ.PerformClick())
        Dim rep As Frmotisk = Okno(Of Frmotisk)()
        ' The review rows come sorted by employee, then by payer code.
        Assert.Equal({"A1;D", "A1;P", "B2;P"}, rep.Rs0.Cast(Of DataRowView).Select(Function(r) r("delavec") & ";" & r("placnik")).ToArray)
        Assert.Equal(80D, Vsota(rep.Rs0, "znesek"))
        Potrdi(Sub() f.ButtonPregledDOH.PerformClick())
        Assert.Equal(2400D, Vsota(Okno(Of Frmotisk)().Rs0, "bruto"))
    End Sub

    <Fact>
    Public Sub Dependants_report_lists_those_still_kept_by_the_years_employees()
        ' B2's dependant ended before the year and C3 is no employee, so only A1's dependant is
        ' listed.
        Vstavi("vzdrzevani", "delavec,oznaka,priimek,ime,davcna,datumr", "A1", "O", "Novak", "Eva", "33333333", New Date(2015, 5, 1))
        Vstavi("vzdrzevani", "delavec,oznaka,priimek,ime,davcna,datumr,konec", "B2", "O", "Kos", "Lan", "44444444", New Date(2000, 1, 1), New Date(2024, 9, 30))
        Vstavi("vzdrzevani", "delavec,oznaka,priimek,ime,davcna,datumr", "C3", "O", "Zupan", "Tim", "55555555", New Date(2018, 3, 1))
        Dim f As IzpisiOD = Odpri("TabPageDohodnina")
        f.Leto.Value = 2026
        Potrdi(Sub() f.ButtonVzdrzevani.PerformClick())
        Dim rep As Frmotisk = Okno(Of Frmotisk)()
        Assert.Equal("POR_vzdrzevani", rep.Imeizpisa)
        Assert.Equal({"A1;Novak;Eva"}, rep.Rs0.Cast(Of DataRowView).Select(Function(r) r("delavec") & ";" & r("priimek") & ";" & r("ime")).ToArray)
    End Sub

    <Fact>
    Public Sub Dpz_m4_and_ispap_files_hold_the_periods_totals()
        Premije()
        Dim f As IzpisiOD = Odpri("TabPageDPZ")
        Dim pot As String = Path.Combine(dir, "dpz.xml")
        ' Package 2 becomes 002 in the file.
        f.StevilkapaketaDPZ.Text = "2"
        f.imeDPZ.Text = pot
        f.gumbpripraviDPZ.PerformClick()
        Dim o As frmOXML = Okno(Of frmOXML)()
        ' The file is written to the path the form offers, which it took from imeDPZ.
        o.Zapisi(o.Datoteka.Text)
        Dim x As XElement = XElement.Load(pot)
        Assert.Equal({"002", "2026-01", "2026-02-10"}, {"Paket", "Obdobje", "DatumPlacila"}.Select(Function(e) x.Element(e).Value).ToArray)
        Assert.Equal(3, x.Elements("Premija").Count)
        Assert.Equal(80D, x.Elements("Premija").Sum(Function(e) CDec(Val(e.Element("znesek").Value))))

        f.TabIzpisi.SelectedTab = f.TabPageM4
        f.UCdatumOdM4.Value = Datumo
        f.RegstevM4.Text = "5012345678"
        ' The decimal inputs are written with two decimals, as 2088.50 and 37.50.
        f.LetniskladM4.Value = 2088.5D
        f.UrnatedenM4.Value = 37.5D
        f.GumbPripravipodatkeM4.PerformClick()
        pot = Path.Combine(dir, "m4.xml")
        Okno(Of frmOXML)().Zapisi(pot)
        x = XElement.Load(pot)
        Assert.Equal({"5012345678", "2026", "2088.50", "37.50"}, {"RegistrskaStevilka", "Leto", "LetniSkladUr", "UrTedensko"}.Select(Function(e) x.Element(e).Value).ToArray)
        ' The AJPES regres form's header: the REGRES group's own sequence number, a whole number.
        f.TabIzpisi.SelectedTab = f.TabPageAjpes
        f.RadioButtonRegres.Checked = True
        ' zapizplacila is written into Izplacilo as a whole number.
        f.zapizplacila.Value = 2
        f.ButtonAjpesXML.PerformClick()
        pot = Path.Combine(dir, "regres.xml")
        Okno(Of frmOXML)().Zapisi(pot)
        Assert.Equal("2", XElement.Load(pot).Element("Izplacilo").Value)
        ' x still holds the M4 document loaded above, so this checks its Zavarovanec rows: 160
        ' hours and a base equal to gross.
        Assert.Equal({"A1;160.00;1600.00", "B2;160.00;800.00"}, x.Elements("Zavarovanec").Select(Function(e) e.Element("delavec").Value & ";" & e.Element("ure").Value & ";" & e.Element("osnova").Value).ToArray)

        f.TabIzpisi.SelectedTab = f.TabPageizplacilne
        ' ISPAP is run from the payslip tab.
        Potrdi(Sub() f.ButtonISPAP.PerformClick())
        pot = Path.Combine(dir, "ispap.xml")
        Okno(Of frmOXML)().Zapisi(pot)
        x = XElement.Load(pot)
        Assert.Equal({"0", "2026-01"}, {"Oznaka", "Obdobje"}.Select(Function(e) x.Element(e).Value).ToArray)
        ' The payout amounts total the gross 2400.
        Assert.Equal(2400D, x.Elements("Izplacilo").Sum(Function(e) CDec(Val(e.Element("znesek").Value))))
        Assert.Equal("PODATKI ISPAP", Okno(Of Frmotisk)().Par(0))
    End Sub
End Class
