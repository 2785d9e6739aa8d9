Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only the designer setup. The overload that takes a period calls this first, so every
    ''' control exists before rsobracun and Owner are set.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>Opened from the payroll periods (OBRACUNI) on the chosen period.</summary>
    Public Sub New(ByVal obracun As DataRowView, ByVal forma As Form)
        ' Me.New() must come first because it builds the controls. The Load handler then reads
        ' rsobracun to fill the date boxes, so a form made with the parameterless constructor
        ' leaves those dates as they are.
        Me.New()
        rsobracun = obracun.Row
        Owner = forma
    End Sub

    Private Sub IzpisiOD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        mesize = Size
        ' pRVIC and Prvicdoh are set to True on every load, before the early exit, so they hold
        ' even when no period was passed in.
        pRVIC = True
        Prvicdoh = True
        ' Without a period, the date boxes keep their defaults and the rest of the setup is
        ' skipped.
        If IsNothing(rsobracun) Then Exit Sub
        Dim datumo As Object = rsobracun("datumo")
        ' Every calculation-date box of every tab, including both ends of the Zbiri range, starts
        ' at the period's date. Each tab therefore works on the same period until the user changes
        ' it.
        For Each d As UCdate In New UCdate() {UCDatumOd, UCdateReko, UCdateAjpesO, UCdateVirmano, UCdateTemeljnicao, UCdateBankeO, UCdatumoDPZ, UCDatumodZbir, UCDatumdoZbir}
            d.Value = datumo
        Next
        ' The result of najdidatumizplacila is not used here. Each tab's payment-date box is
        ' passed in, plus a second box for REK and for payment orders.
        najdidatumizplacila(datumo, UCDatumizpl)
        najdidatumizplacila(datumo, UCdateReki, UCdateRekp)
        najdidatumizplacila(datumo, UCdateAjpesI)
        najdidatumizplacila(datumo, UCdateVirmani, UCdateVirmanP)
        najdidatumizplacila(datumo, UCdateBankeI)
        najdidatumizplacila(datumo, UCdatumiDPZ)
    End Sub

    ''' <summary>"V redu": runs the report or job of the chosen tab.</summary>
    Private Sub GumbVredu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbVredu.Click
        ' Dispatch compares the selected page by reference. A page that is not listed does
        ' nothing, and so does Temeljnica when none of its three radio buttons is checked.
        Dim stran As TabPage = TabIzpisi.SelectedTab
        If stran Is TabPageizplacilne Then
            IZPIS_IZPLACILNE()
        ElseIf stran Is TabPageZbir Then
            Izpis_zbir()
        ElseIf stran Is TabPageREK Then
            ' The analytics box picks type 2, the per-recipient I-REK. Otherwise type 1, the
            ' totals form, runs. Type 3 (XML) is not reached from this button.
            If chkanalitika.Checked Then izpis_rek(2) Else izpis_rek(1)
        ElseIf stran Is TabPageAjpes Then
            ' True means print. The XML button passes False to the same two reports.
            If RadioButtonRegres.Checked Then Izpis_AJPES_REGRES(True) Else Izpis_AJPES(True)
        ElseIf stran Is TabPagePriprava Then
            Pripravi_naloge()
        ElseIf stran Is TabTemeljnica Then
            If RadioButtonPlace.Checked Then
                Izpis_tem(True)
            ElseIf RadioButtonPokojninsko.Checked Then
                izpispok(True)
            ElseIf RadioButtonIzravnava.Checked Then
                izpis39(True)
            End If
        ElseIf stran Is TabBanke Then
            Izpis_banke()
        End If
    End Sub

    Private Sub GumbPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPreklici.Click
        Close()
    End Sub

    Private Sub ButtonAjpesXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAjpesXML.Click
        If RadioButtonRegres.Checked Then Izpis_AJPES_REGRES(False) Else Izpis_AJPES(False)
    End Sub

    ''' <summary>Month name and year of a period for report headings ("MAREC  2024").</summary>
    Private Function Obdobje(ByVal datum As Object) As String
        ' Month(datum) is 1 to 12, so subtracting 1 gives an index into the zero-based array.
        Dim meseci() As String = {"JANUAR", "FEBRUAR", "MAREC", "APRIL", "MAJ", "JUNIJ", "JULIJ", "AVGUST", "SEPTEMBER", "OKTOBER", "NOVEMBER", "DECEMBER"}
        ' Str puts a leading space before a positive year, and together with the separator that
        ' gives the double space. For example, March 2024 gives "MAREC  2024".
        Return meseci(Month(datum) - 1) & " " & Str(Year(datum))
    End Function

    ''' <summary>Checks the calculation date of a tab and finds its period; False (with a message) when there is none.</summary>
    Private Function Preveri_obracun(ByVal datum As UCdate, Optional ByVal datizpl As UCdate = Nothing) As Boolean
        ' An empty date stops the caller before any query is built.
        If IsNothing(datum.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            datum.Focus()
            Return False
        End If
        ' A lookup is needed only when no period was passed in or the tab's date differs from it.
        ' When the date matches rsobracun, the period counts as found without a query. OrElse
        ' keeps rsobracun from being read while it is Nothing.
        If IsNothing(rsobracun) OrElse rsobracun("datumo") <> datum.Value Then
            ' A False result means no period exists on that date, and it ends the caller with a
            ' message and the focus back on the date box.
            If Not najdidatumizplacila(datum.Value, datizpl) Then
                MsgBox("Na ta dan ni obračuna!", MsgBoxStyle.Information, "Opozorilo!")
                datum.Focus()
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>SQL condition for a range of codes from two combos (only the first: that code).</summary>
    Private Function Pogoj_od_do(ByVal polje As String, ByVal od As Control, ByVal do_ As Control) As String
        ' Text > " " is a string comparison, so a blank combo adds no condition at all. With both
        ' ends filled, the result is a >= and <= pair. With only od filled, it is an equality.
        ' With only do_ filled, nothing is added. The result always starts with " and ", so
        ' callers append it to an existing condition.
        If od.Text > " " Then
            If do_.Text > " " Then Return " and " & polje & ">=" & SqlStr(od.Text) & " and " & polje & "<=" & SqlStr(do_.Text)
            Return " and " & polje & "=" & SqlStr(od.Text)
        End If
        Return ""
    End Function

    ''' <summary>Employees of a period with their net (less deductions) and material costs.</summary>
    Private Function Neto_po_delavcih(ByVal datumo As Object, ByVal pogoj As String) As DataTable
        ' The date literal is built once and used in all three places that match the period: the
        ' neto subquery and both correlated sums.
        Dim d As String = sqlDatevalue(ocnod, datumo)
        ' Only employees with a prometvp row on that date appear, and the inner join with Sql_neto
        ' keeps the same set. odtegljaji and materialni are NULL for an employee without such
        ' rows, so callers read them through vbmir.Fn. pogoj is appended after the in-list, so it
        ' must start with " and ".
        Return getdt(ocnod, "select oznaka as delavec, priimek, ime, ulica, posta, kraj, banka, tek_racun, oznakaaop, n.neto," &
            " (select sum(vrednost) from prometo where prometo.delavec=sifzaposleni.oznaka and prometo.datumo=" & d & ") as odtegljaji," &
            " (select sum(vrednost) from prometd where prometd.delavec=sifzaposleni.oznaka and prometd.datumo=" & d & ") as materialni" &
            " from sifzaposleni inner join " & Sql_neto("datumo=" & d) & " as n on sifzaposleni.oznaka=n.delavec where oznaka in (select delavec from prometvp where datumo=" & d & ")" & pogoj & " order by oznaka")
    End Function

    ''' <summary>
    ''' Per employee of the rows that meet pogoj: hours, gross (prometvp), employee contributions
    ''' (tip 1) and tax (tip 5) of prometp, and the net = gross - contributions - tax, as Izpis_AJPES
    ''' and the REK forms count it (prometvp.neto is filled only in the public sector).
    ''' </summary>
    Private Function Sql_neto(ByVal pogoj As String) As String
        ' The union stacks gross rows (with zero contributions and tax) on prometp rows (with zero
        ' gross), so one group by gives per-employee totals. pogoj goes into both halves, so it
        ' may only name columns that both tables have. Example: gross 1,000 with a tip 1 of 221
        ' and a tip 5 of 90 gives neto 689. The text is a parenthesized derived table that callers
        ' alias.
        Return "(select delavec, sum(ur) as ure, sum(bruto) as bruto, sum(prispevki) as prispevki, sum(davek) as davek, sum(bruto) - sum(prispevki) - sum(davek) as neto from (" &
            "select delavec, ur, vrednost as bruto, 0 as prispevki, 0 as davek from prometvp where " & pogoj &
            " union all select delavec, 0, 0, " & SQLIIF("tip='1'", "vrednost", "0") & ", " & SQLIIF("tip='5'", "vrednost", "0") & " from prometp where tip in ('1','5') and " & pogoj & ") as u group by delavec)"
    End Function

    ''' <summary>A new payment order (virmani in the ledger database) with the company as payer.</summary>
    Function GetVirmanDR(ByVal datum As Object, ByVal x As String) As DataRow
        ' The period date is passed only when a period was opened. Otherwise NovVirman gets
        ' Nothing and leaves datumobracuna unset.
        Return NovVirman(datum, If(IsNothing(rsobracun), Nothing, rsobracun("datumo")), x)
    End Function

    ''' <summary>A new VIRMANI row (gk) with the company (maticni) as payer, dated datum.</summary>
    Friend Shared Function NovVirman(ByVal datum As Object, ByVal datumobracuna As Object, ByVal x As String) As DataRow
        ' The company is read through the ocnwis connection, while the order row belongs to the
        ' ledger connection ocngk.
        Dim rsm As DataRow = getDR(ocnwis, "select * from maticni")
        ' The row takes the virmani table's columns but is not added to it. Nothing reaches the
        ' database until the caller inserts it, as Virman_prejemniku does with INSERTDR.
        Dim vr As DataRow = getdt(ocngk, "select * from virmani", True).NewRow
        ' With no company row, the payer name, address and account stay empty, and the order is
        ' still returned.
        If Not IsNothing(rsm) Then
            ' Each payer line is cut to 30 characters. Post code and town share the third line.
            vr("ime1") = Strings.Left(vbmir.Fnc(rsm("naziv")), 30)
            vr("ime2") = Strings.Left(vbmir.Fnc(rsm("naslov")), 30)
            vr("ime3") = Strings.Left(vbmir.Fnc(rsm("posta")) & " " & vbmir.Fnc(rsm("kraj")), 30)
            vr("zr") = vbmir.TrkfunOLD(rsm("ziro"))
        End If
        vr("datum") = datum
        vr("valutacija") = datum
        If Not IsNothing(datumobracuna) Then vr("datumobracuna") = datumobracuna
        ' A blank x is skipped, so idepa is set only when a partner code is given, as for
        ' deduction creditors.
        If x > " " Then vr("idepa") = x
        vr("model1") = "99"
        Return vr
    End Function

    ''' <summary>Payment order of an amount to a recipient's account (employee or creditor).</summary>
    Private Sub Virman_prejemniku(ByVal naziv As String, ByVal naslov As String, ByVal kraj As String, ByVal racun As Object, ByVal namen As String, ByVal sklic As String,
                                  ByVal vp5 As String, ByVal koda5 As String, ByVal delavec As Object, ByVal znesek As Decimal, Optional ByVal idepa As String = "")
        ' Every order is dated with the payment date of the Priprava tab, not with the calculation
        ' date. GetVirmanDR also sets the value date to it.
        RS = GetVirmanDR(UCdateVirmani.Value, idepa)
        RS("nacin") = "PL"
        ' The recipient name is cut to 25 characters and the address lines to 30.
        RS("dob1") = Strings.Left(naziv, 25)
        RS("dob2") = Strings.Left(naslov, 30)
        RS("dob3") = Strings.Left(kraj, 30)
        RS("zrdob") = vbmir.TrkfunOLD(racun)
        ' A reference (for deductions, odtegdel.stevilka) sets model 00 and is cut to 30
        ' characters. Without one, the model is 99 and no reference is written.
        If sklic > " " Then
            RS("model2") = "00"
            RS("modcifra2") = Strings.Left(sklic, 30)
        Else
            RS("model2") = "99"
        End If
        ' The purpose gets the calculation month appended, for example "Plača 03/2024", and is
        ' then cut to 50 characters.
        RS("namen1") = Strings.Left(namen & " " & Format(UCdateVirmano.Value, "MM/yyyy"), 50)
        RS("SIF1") = "A "
        ' vp5 is split by position: characters 2-3 go to SIF2 and 4-5 to SIF3. The first character
        ' is not used, and a shorter setting yields empty parts.
        RS("SIF2") = Mid(vp5, 2, 2)
        RS("SIF3") = Mid(vp5, 4, 2)
        ' kodanamena is written only when the ledger table has that column.
        If Jefield(RS.Table, "kodanamena") Then RS("kodanamena") = koda5
        ' The document number carries the employee code, so each order can be traced back to its
        ' employee.
        RS("stevdok") = vbmir.Fnc(delavec)
        RS("saldo") = znesek
        ' Each call inserts one row into VIRMANI straight away, so orders already written stay if
        ' a later step fails.
        INSERTDR(ocngk, "VIRMANI", RS)
    End Sub

    ''' <summary>
    ''' Payment orders of a period (tab Priprava nalogov), as the settings (defvir, sifvnosnastavitev)
    ''' say: nets and material costs to the employees' accounts, deductions to the creditors
    ''' (odtegdel.prejemnik, reference stevilka), contributions and tax (sestavi_RS3sp).
    ''' </summary>
    Private Sub Pripravi_naloge()
        ' This checks the calculation date and, when it differs from the opened period, looks the
        ' period up together with the payment-date boxes.
        If Not Preveri_obracun(UCdateVirmano, UCdateVirmani) Then Exit Sub
        ' The payment date is required because every order is dated with it.
        If IsNothing(UCdateVirmani.Value) Then
            MsgBox("Datum izplačila  ni definiran!", MsgBoxStyle.Information, "Opozorilo!")
            UCdateVirmani.Focus()
            Exit Sub
        End If
        Dim dv As DataRow = getDR(ocnod, "select * from defvir")
        ' The defaults turn on all three groups of orders. The VP and code settings stay DBNull in
        ' this unsaved row.
        If IsNothing(dv) Then
            ' Without settings the defaults of the settings form hold.
            dv = getdt(ocnod, "select * from defvir", True).NewRow
            dv("naracune") = True : dv("zaprispevke") = True : dv("zaodtegljaje") = True
        End If
        Dim d As String = sqlDatevalue(ocnod, UCdateVirmano.Value)
        ' The employee range of the order tab limits the net and material orders. Its use further
        ' down depends on Checkomejitev.
        Dim omejitev As String = Pogoj_od_do("oznaka", ZapVirman0, ZapVirman1)
        SetHourglass()
        If vbmir.Fnb(dv("naracune")) Then
            ' The bank range applies only to these employee orders, not to deductions or
            ' contributions.
            For Each r As DataRow In Neto_po_delavcih(UCdateVirmano.Value, omejitev & Pogoj_od_do("banka", BankaVirmanod, BankaVirmando)).Rows
                Dim ime As String = vbmir.Fnc(r("priimek")) & " " & vbmir.Fnc(r("ime"))
                Dim kraj As String = vbmir.Fnc(r("posta")) & " " & vbmir.Fnc(r("kraj"))
                ' The order pays the net after deductions: a neto of 1,500.00 with odtegljaji of
                ' 200.00 gives 1,300.00. A result of zero or less creates no order.
                Dim neto As Decimal = vbmir.Round(vbmir.Fn(r("neto")) - vbmir.Fn(r("odtegljaji")), 2)
                If ChkNeto.Checked AndAlso neto > 0 Then Virman_prejemniku(ime, vbmir.Fnc(r("ulica")), kraj, r("tek_racun"), "Plača", "", vbmir.Fnc(dv("VPneto")), vbmir.Fnc(dv("KodaNeto")), r("delavec"), neto)
                Dim materialni As Decimal = vbmir.Round(vbmir.Fn(r("materialni")), 2)
                ' Material costs go as a separate order to the same account and are not reduced by
                ' deductions.
                If ChkMaterialni.Checked AndAlso materialni > 0 Then Virman_prejemniku(ime, vbmir.Fnc(r("ulica")), kraj, r("tek_racun"), "Povračila stroškov", "", vbmir.Fnc(dv("VPmaterialni")), vbmir.Fnc(dv("Kodamaterialni")), r("delavec"), materialni)
            Next
        End If
        ' Checkomejitev decides whether the employee range also limits deductions and
        ' contributions. When it is unchecked, all employees of the period are included.
        If Not Checkomejitev.Checked Then omejitev = ""
        If vbmir.Fnb(dv("zaodtegljaje")) Then
            ' The range is written for oznaka, so it is renamed to prometo.delavec for this query.
            For Each o As DataRow In getdt(ocnod, "select prometo.delavec, prometo.vrednost, odtegdel.prejemnik, odtegdel.stevilka from prometo inner join odtegdel on prometo.kljucodteg=odtegdel.kljuc where prometo.datumo=" & d & omejitev.Replace("oznaka", "prometo.delavec")).Rows
                ' The creditor is the partner whose idepa equals odtegdel.prejemnik. Without such
                ' a partner, or with an amount of zero or less, that deduction gets no order.
                Dim p As DataRow = getDR(ocnPART, Sqlpar("select * from partner where idepa=@idepa", vbmir.Fnc(o("prejemnik"))))
                If Not IsNothing(p) AndAlso vbmir.Fn(o("vrednost")) > 0 Then
                    Virman_prejemniku(vbmir.Fnc(p("naziv")), vbmir.Fnc(p("ulica")), vbmir.Fnc(p("posta")) & " " & vbmir.Fnc(p("kraj")), p("ziro"), "Odtegljaj " & vbmir.Fnc(o("delavec")), vbmir.Fnc(o("stevilka")),
                                      vbmir.Fnc(dv("VPodtegljaji")), vbmir.Fnc(dv("kodaodtegljaji")), o("delavec"), vbmir.Round(vbmir.Fn(o("vrednost")), 2), vbmir.Fnc(o("prejemnik")))
                End If
            Next
        End If
        If vbmir.Fnb(dv("zaprispevke")) Then
            Dim mzasebnik As String = ""
            ' mzasebnik receives an employee code with razmerje 'Z', or stays blank when there is
            ' none, and is passed on to sestavi_RS3sp.
            Najdiv(ocnod, "select oznaka from sifZaposleni where razmerje='Z'", mzasebnik)
            ' The shared par array is filled just before sestavi_RS3sp: par(1) is the prometp
            ' filter and par(3) the payment date. The date falls back to the main payment date
            ' when the contributions date is empty.
            ReDim par(3)
            par(1) = "prometp.datumo=" & d & omejitev.Replace("oznaka", "prometp.delavec")
            par(3) = If(IsNothing(UCdateVirmanP.Value), UCdateVirmani.Value, UCdateVirmanP.Value)
            sestavi_RS3sp(vbmir.Fnc(dv("VPprispevki")), mzasebnik, vbmir.Fnc(dv("kodaprispevki")))
        End If
        Setnormal()
        MsgBox("Plačilni nalogi so pripravljeni.", MsgBoxStyle.Information, "Priprava nalogov")
    End Sub

    ''' <summary>
    ''' Wages posting sheet of the period (deftem templates, sestaviRStem): printed (POR_temeljnica)
    ''' or, with izpis False, posted to the ledger (PrenesiPlace).
    ''' </summary>
    Public Sub Izpis_tem(ByVal izpis As Boolean)
        If Not Preveri_obracun(UCdateTemeljnicao) Then Exit Sub
        Dim datumo As Object = UCdateTemeljnicao.Value
        Dim y As New Frmotisk
        ' Par(1) is a blank and Par(3) is False. Par(0) receives the heading below.
        y.Par = New Object(3) {}
        y.Par(1) = " "
        y.Par(3) = False
        ' Periods of type R or D show their own description in the heading. Others show the month,
        ' for example "ZA MAREC  2024".
        If rsobracun("tip") = "R" Or rsobracun("tip") = "D" Then
            y.Par(0) = " Na dan: " & datumo & " " & vbCrLf & rsobracun("opis") & vbCrLf
        Else
            y.Par(0) = " Na dan: " & datumo & " " & vbCrLf & "ZA " & Obdobje(datumo) & vbCrLf
        End If
        ' par1 and letomesec are shared fields set right before sestaviRStem. Here par1 starts
        ' with " and ", while Izpis_zbir sets it without that prefix.
        par1 = " and  datumo=" & sqlDatevalue(ocnod, datumo)
        ' letomesec is the year plus a two-digit month: 2024 and 3 give "202403". Trim removes the
        ' space that Str adds.
        letomesec = Trim(Str(Year(datumo))) & Strings.Right("00" & Trim(Str(Month(datumo))), 2)
        SetHourglass()
        Dim rss1 As New DataView(sestaviRStem())
        ' Rows are ordered by zap for both the report and the posting.
        rss1.Sort = "zap"
        Setnormal()
        ' False posts the sorted rows to the ledger without showing the report.
        If izpis = False Then
            PrenesiPlace(rss1)
        Else
            y.Imeizpisa = "POR_temeljnica"
            y.Rs0 = rss1
            y.sqlpar.Clear()
            y.NapolniParametre(y.sqlpar, TabTemeljnica, True)
            vbmir.ShowForm(y, True, FormWindowState.Normal)
        End If
    End Sub

    ''' <summary>AJPES tab from the period: hours fund, minimum wage, employees paid.</summary>
    Private Sub napolni_ajpes()
        ' The period's pppm and mp fill the hours fund and minimum wage boxes.
        Stur.Value = vbmir.Fn(rsobracun("pppm"))
        minznesek.Value = vbmir.Fn(rsobracun("mp"))
        Dim n As Object = 0
        ' This counts distinct employees with a gross row on the period date. n starts at 0 and is
        ' read through Fn.
        Najdiv(ocnod, "select count(*) from (select distinct delavec from prometvp where datumo=" & sqlDatevalue(ocnod, rsobracun("datumo")) & ") as t", n)
        Stdel.Value = vbmir.Fn(n)
    End Sub

    ''' <summary>
    ''' REK-1 of the REK tab: 1 = the form (totals), 2 = per recipient (I-REK), 3 = XML for eDavki
    ''' (per recipient). Gross from prometvp, employee (tip 1) and employer (tip 2) contributions,
    ''' tax base and tax (tip 5) from prometp.
    ''' </summary>
    Sub izpis_rek(ByVal Tipizpisa As Integer)
        ' REK needs the period and its payment date, and the payment date is carried in tmpar(3).
        If Not Preveri_obracun(UCdateReko, UCdateReki) Then Exit Sub
        Dim datumo As Object = UCdateReko.Value
        ' tmpar is the report parameter array. Only indexes 0, 3 and 6 are set, and the rest stay
        ' Nothing.
        Dim tmpar(12) As Object
        tmpar(0) = " "
        tmpar(3) = UCdateReki.Value
        tmpar(6) = Obdobje(datumo)
        ' XML uses the year-month form, for example "2024-03", instead of the month name.
        If Tipizpisa = 3 Then tmpar(6) = Format(datumo, "yyyy-MM")
        Dim pogoj As String
        ' With the summary box checked, every period in the calendar month counts. Otherwise only
        ' the chosen date counts.
        If ChkRekZbir.Checked Then
            pogoj = "year(datumo)=" & Year(datumo) & " and month(datumo)=" & Month(datumo)
        Else
            pogoj = "datumo=" & sqlDatevalue(ocnod, datumo)
        End If
        ' The employee and cost-centre ranges join the same pogoj. Rek_po_prejemnikih applies it
        ' to both prometvp and prometp.
        pogoj = pogoj & Pogoj_od_do("delavec", Zap0Rek, Zap1rek) & Pogoj_od_do("nalog", StrmOdRek, StrmDoRek)
        Dim brez As String = ""
        ' brez limits only the gross rows, to payment types whose vp.tip is not 'D'. Contributions
        ' and tax stay unfiltered.
        If CheckIzkljuciDodatkeREK.Checked Then brez = " and vp in (select sifra from vp where tip<>'D')"
        SetHourglass()
        Dim rek As DataTable = Rek_po_prejemnikih(pogoj, brez)
        ' Type 1 collapses the per-recipient table into one total row with the same columns, so
        ' both printed reports read one layout.
        If Tipizpisa = 1 Then
            Dim skupaj As DataTable = rek.Clone
            Dim vsota As DataRow = skupaj.NewRow
            vsota("delavec") = "" : vsota("priimek") = "Skupaj"
            For Each c As String In New String() {"bruto", "prispevki", "osnova", "akontacija", "prispevkidelodajalca"}
                ' Each column starts at 0D so the sum stays Decimal. olajsave is not in the list,
                ' so it stays DBNull in the total row.
                vsota(c) = 0D
                For Each r As DataRow In rek.Rows
                    vsota(c) = vsota(c) + vbmir.Fn(r(c))
                Next
            Next
            skupaj.Rows.Add(vsota)
            rek = skupaj
        End If
        Setnormal()
        ' Types 1 and 2 print, each recipient or the total on its own page.
        If Tipizpisa = 1 Or Tipizpisa = 2 Then
            Dim sif As New Frmotisk
            sif.Par = tmpar
            sif.Rs0 = New DataView(rek)
            sif.Vsaknasvojostran = True
            sif.sqlpar.Clear()
            If Tipizpisa = 1 Then sif.Imeizpisa = "POR_REK1" Else sif.Imeizpisa = "POR_rek1ana"
            vbmir.ShowForm(sif, True, FormWindowState.Normal)
        Else
            Dim imadf As String = " "
            ' XML needs the company's tax number. imadf starts as a blank, so a missing number is
            ' caught by the <= " " test.
            Najdiv(ocnwis, "select davcna from maticni", imadf)
            If imadf <= " " Then
                MsgBox("Davčna številka podjetja ni vnešena.Vnesi jo v podatke o podjetju!", MsgBoxStyle.Information, "Napaka!")
                Exit Sub
            End If
            Dim sifxml As New frmOXML
            sifxml.Par = tmpar
            sifxml.Rs0 = New DataView(rek)
            sifxml.Imeizpisa = "XML_iREK1"
            ' The XML form opens modelessly, unlike the printed reports.
            sifxml.Show()
        End If
    End Sub

    ''' <summary>Per recipient: gross (prometvp), employee (tip 1) and employer (tip 2) contributions, tax base, reliefs and tax (tip 5, prometp) of the rows that meet pogoj.</summary>
    Private Function Rek_po_prejemnikih(ByVal pogoj As String, ByVal brez As String) As DataTable
        ' The second half spreads prometp by tip into five columns: tip 1 gives contributions, tip
        ' 5 gives base, relief and tax, and tip 2 gives employer contributions. Gross adds
        ' neizplacano to vrednost. Grouping by oznaka means max() only reads that one employee's
        ' data.
        Return getdt(ocnod, "select sifzaposleni.oznaka as delavec, max(davcna) as davcna, max(priimek) as priimek, max(ime) as ime," &
            " sum(bruto) as bruto, sum(prispevki) as prispevki, sum(osnova) as osnova, sum(olajsave) as olajsave, sum(akontacija) as akontacija, sum(prispevkidelodajalca) as prispevkidelodajalca" &
            " from sifzaposleni inner join (" &
            "select delavec, vrednost + " & IIFISNULL(ocnod, "neizplacano") & " as bruto, 0 as prispevki, 0 as osnova, 0 as olajsave, 0 as akontacija, 0 as prispevkidelodajalca from prometvp where " & pogoj & brez &
            " union all select delavec, 0, " & SQLIIF("tip='1'", "vrednost", "0") & ", " & SQLIIF("tip='5'", "osnova", "0") & ", " & SQLIIF("tip='5'", IIFISNULL(ocnod, "olajsava"), "0") & ", " & SQLIIF("tip='5'", "vrednost", "0") & ", " & SQLIIF("tip='2'", "vrednost", "0") & " from prometp where " & pogoj &
            ") as r on sifzaposleni.oznaka=r.delavec group by sifzaposleni.oznaka order by sifzaposleni.oznaka")
    End Function

    ''' <summary>Shows rows in the plain list report POR_zbir with a title and the period.</summary>
    Private Sub Prikazi_seznam(ByVal naslov As String, ByVal obdobje As String, ByVal dt As DataTable)
        ' Each list opens in its own Frmotisk with POR_zbir. Only Par(0), the title, and Par(6),
        ' the period, are set.
        Dim f As New Frmotisk
        f.Imeizpisa = "POR_zbir"
        f.Par = New Object(6) {}
        f.Par(0) = naslov
        f.Par(6) = obdobje
        f.Rs0 = New DataView(dt)
        vbmir.ShowForm(f, True, FormWindowState.Normal)
    End Sub

    ''' <summary>Summary lists of the Zbiri tab for the periods between the two dates.</summary>
    Private Sub Izpis_zbir()
        ' Only the start date is required. An empty end date gives a one-day range.
        If IsNothing(UCDatumodZbir.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            UCDatumodZbir.Focus()
            Exit Sub
        End If
        Dim do_ As Object = If(IsNothing(UCDatumdoZbir.Value), UCDatumodZbir.Value, UCDatumdoZbir.Value)
        Dim obdobje As String = Format(UCDatumodZbir.Value, "dd.MM.yyyy") & " - " & Format(do_, "dd.MM.yyyy")
        ' par1 is kept in the shared field and used unchanged as the condition on prometvp,
        ' prometp and prometd. For odpp, datumo is renamed.
        par1 = "datumo>=" & sqlDatevalue(ocnod, UCDatumodZbir.Value) & " and datumo<=" & sqlDatevalue(ocnod, do_) &
            Pogoj_od_do("delavec", Zap0Zbir, Zap1Zbir) & Pogoj_od_do("nalog", StrmodZbir, StrmDoZbir)
        ' A subquery limits the rows to active employees, so the condition works on tables that
        ' have no aktiven column.
        If CheckBoxAktivni.Checked Then par1 = par1 & " and delavec in (select oznaka from sifzaposleni where aktiven<>0)"
        Dim vrstni As String = "delavec"
        ' Both surname sortings give the same order here.
        If SortPriimekZbir.Checked Or SortStrmPriimekZbir.Checked Then vrstni = "priimek"
        If CheckBoxPadajoceZbir.Checked Then vrstni = vrstni & " DESC"
        ' The FROM and WHERE shared by the lists of receipts per person.
        Dim osebe As String = " from prometvp inner join sifzaposleni on prometvp.delavec=sifzaposleni.oznaka where " & par1
        SetHourglass()
        Try
            If RadioButtonRekapitulacija.Checked Then
                ' Gross rows carry vrsta '0' and their value as neto. prometp tip 1 and 5 rows
                ' carry their tip as vrsta and a negative neto. The recapitulation therefore lists
                ' payment types first, then contributions and tax, whose negative amounts take
                ' away from the net column.
                Prikazi_seznam("ZBIRNI PODATKI PODJETJA", obdobje, getdt(ocnod, "select vp, max(naziv) as naziv, sum(ur) as ure, sum(vrednost) as vrednost, sum(neto) as neto from (select '0' as vrsta, vp, vp.naziv, ur, vrednost, vrednost as neto from prometvp inner join vp on prometvp.vp=vp.sifra where " & par1 &
                    " union all select prometp.tip, prometp.sifra, prisp.naziv, 0, 0, -vrednost from prometp left join prisp on prometp.sifra=prisp.sifra where prometp.tip in ('1','5') and " & par1 & ") as r group by vrsta, vp order by vrsta, vp"))
            ElseIf RadioButtonSeznam.Checked Then
                ' In grouped queries priimek must be aggregated, so the sort key becomes
                ' max(priimek), and a DESC suffix stays attached.
                Prikazi_seznam("SEZNAM PREJEMKOV PO OSEBAH", obdobje, getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, vp, sum(ur) as ure, sum(vrednost) as vrednost" & osebe & " group by delavec, vp order by " & vrstni.Replace("priimek", "max(priimek)") & ", vp"))
            ElseIf RadioButtonZbirni.Checked Then
                Prikazi_seznam("ZBIRNI PODATKI ZAPOSLENIH", obdobje, getdt(ocnod, "select delavec, priimek, ime, ure, bruto, prispevki, davek, neto from " & Sql_neto(par1) & " as n inner join sifzaposleni on n.delavec=sifzaposleni.oznaka order by " & vrstni))
            ElseIf RadioButtonVppozaposlenih.Checked Then
                ' Passing the same combo as both ends selects one payment type, or all types when
                ' it is blank.
                Prikazi_seznam("VRSTE PLAČIL PO ZAPOSLENIH " & DGVP.Text, obdobje, getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, vp, sum(ur) as ure, sum(vrednost) as vrednost" & osebe & Pogoj_od_do("vp", DGVP, DGVP) & " group by delavec, vp order by " & vrstni.Replace("priimek", "max(priimek)") & ", vp"))
            ElseIf RadioButtonPrispevki.Checked Then
                Prikazi_seznam("PRISPEVKI PO ZAPOSLENIH " & DGPRISP.Text, obdobje, getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, sifra, sum(osnova) as osnova, sum(vrednost) as vrednost from prometp inner join sifzaposleni on prometp.delavec=sifzaposleni.oznaka where " & par1 & Pogoj_od_do("sifra", DGPRISP, DGPRISP) & " group by delavec, sifra order by " & vrstni.Replace("priimek", "max(priimek)") & ", sifra"))
            ElseIf RadioButtonRefundacije.Checked Then
                ' Refunds need a period on the start date. Exit Sub inside the Try still runs
                ' Setnormal in Finally.
                If Not Preveri_obracun(UCDatumodZbir) Then Exit Sub
                Prikazi_seznam("PODATKI ZA ZZZS - REFUNDACIJE", obdobje, sestaviRSZZZS())
            ElseIf RadioButtonDOD.Checked Then
                Prikazi_seznam("DODATKI", obdobje, getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, sifra, sum(vrednost) as vrednost from prometd inner join sifzaposleni on prometd.delavec=sifzaposleni.oznaka where " & par1 & " group by delavec, sifra order by " & vrstni.Replace("priimek", "max(priimek)") & ", sifra"))
            ElseIf RadioButtonstroskidela.Checked Then
                Prikazi_seznam("STROŠKI DELA PO ZAPOSLENIH", obdobje, getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, sum(bruto) as bruto, sum(prispevkidelodajalca) as prispevkidelodajalca, sum(bruto) + sum(prispevkidelodajalca) as stroski from (" &
                    "select delavec, vrednost as bruto, 0 as prispevkidelodajalca from prometvp where " & par1 & " union all select delavec, 0, vrednost from prometp where tip='2' and " & par1 &
                    ") as s inner join sifzaposleni on s.delavec=sifzaposleni.oznaka group by delavec order by " & vrstni.Replace("priimek", "max(priimek)")))
            ElseIf RadioButtonPrijave.Checked Then
                ' Registration periods (prijave) that reach into the chosen dates.
                Prikazi_seznam("PRIJAVE V PROGRAM", obdobje, getdt(ocnod, Sqlpar("select delavec, priimek, ime, prijava, odjava, ur, opomba from prijave inner join sifzaposleni on prijave.delavec=sifzaposleni.oznaka where prijava<=@do and (odjava is null or odjava>=@od)" &
                    Pogoj_od_do("delavec", Zap0Zbir, Zap1Zbir) & If(CheckBoxAktivni.Checked, " and aktiven<>0", "") & " order by " & vrstni & ", prijava", do_, UCDatumodZbir.Value)))
            ElseIf RadioButtonDPZ.Checked Then
                ' odpp has datum instead of datumo, so the shared condition is renamed for it.
                Prikazi_seznam("SEZNAM DPZ", obdobje, getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, placnik, sum(znesek) as znesek from odpp inner join sifzaposleni on odpp.delavec=sifzaposleni.oznaka where " & par1.Replace("datumo", "datum") & " group by delavec, placnik order by " & vrstni.Replace("priimek", "max(priimek)") & ", placnik"))
            Else
                MsgBox("Ta izpis ni na voljo.", MsgBoxStyle.Information, "Opozorilo!")
            End If
        Finally
            ' Finally restores the cursor whichever list ran, and also when a query fails.
            Setnormal()
        End Try
    End Sub

    ''' <summary>Bank lists (Banke tab): receipts to the employees' accounts, or deductions, by bank.</summary>
    Private Sub Izpis_banke()
        If Not Preveri_obracun(UCdateBankeO, UCdateBankeI) Then Exit Sub
        Dim obdobje As String = "Datum obračuna: " & Format(UCdateBankeO.Value, "dd.MM.yyyy") & "  Datum izplačila: " & Format(UCdateBankeI.Value, "dd.MM.yyyy")
        ' The deduction list ignores the neto and material boxes and is sorted by deduction code.
        If RadioButtonIzpisodtegljajev.Checked Then
            Prikazi_seznam("SEZNAM ODTEGLJAJEV", obdobje, getdt(ocnod, "select prometo.sifra, delavec, priimek, ime, vrednost from prometo inner join sifzaposleni on prometo.delavec=sifzaposleni.oznaka where datumo=" &
                sqlDatevalue(ocnod, UCdateBankeO.Value) & Pogoj_od_do("banka", BankaOd, BankaDo) & " order by prometo.sifra, delavec"))
            Exit Sub
        End If
        ' This local dt hides the form's dt field within this method.
        Dim dt As DataTable = Neto_po_delavcih(UCdateBankeO.Value, Pogoj_od_do("banka", BankaOd, BankaDo))
        dt.Columns.Add("znesek", GetType(Decimal))
        For Each r As DataRow In dt.Rows
            r("znesek") = 0D
            ' znesek starts at 0 and adds the net after deductions and/or material costs. With
            ' both boxes checked, a net of 1,000, deductions of 150 and material costs of 40 give
            ' 890.
            If CheckBoxbankeneto.Checked Then r("znesek") = vbmir.Round(vbmir.Fn(r("neto")) - vbmir.Fn(r("odtegljaji")), 2)
            If CheckBoxBankematerialni.Checked Then r("znesek") = r("znesek") + vbmir.Round(vbmir.Fn(r("materialni")), 2)
        Next
        ' The view sorts by bank and then by employee. ToTable keeps only the six listed columns
        ' in that order, and False keeps duplicate rows.
        Dim dv As New DataView(dt, "", "banka, delavec", DataViewRowState.CurrentRows)
        Prikazi_seznam("SEZNAM PREJEMKOV ZA BANKE", obdobje, dv.ToTable(False, "banka", "delavec", "priimek", "ime", "tek_racun", "znesek"))
    End Sub

    ''' <summary>The BANKART package of a payment date: the nets of the period's employees.</summary>
    Sub Kreiraj_Bankart(ByVal datumIzpl As Object, ByVal paket As String)
        ' This uses the Banke tab's calculation date and bank range. Only the payment date and the
        ' package name come from the arguments.
        For Each r As DataRow In Neto_po_delavcih(UCdateBankeO.Value, Pogoj_od_do("banka", BankaOd, BankaDo)).Rows
            Dim neto As Decimal = vbmir.Round(vbmir.Fn(r("neto")) - vbmir.Fn(r("odtegljaji")), 2)
            ' One bankart row is written per employee with a positive net. A net of zero or less
            ' is skipped.
            If neto > 0 Then INSERTDR(ocnod, "bankart", New String() {"datum", "paket", "delavec", "znesek"}, New Object() {datumIzpl, paket, r("delavec"), neto})
        Next
    End Sub

    ''' <summary>Contributions of the posting sheet's period by cost centre and code (Temeljnica tab).</summary>
    Private Sub ButtonPrispevki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrispevki.Click
        If Not Preveri_obracun(UCdateTemeljnicao) Then Exit Sub
        ' The checkbox switches the source table. Both are read with the same columns, so
        ' strmprometp needs nalog, sifra, tip, osnova, vrednost and datumo.
        Dim tabela As String = If(prispevkisorazmerno.Checked, "strmprometp", "prometp")
        ' Tax rows (tip 5) are left out, so only contributions appear, grouped by cost centre,
        ' code and type.
        Prikazi_seznam("RAZDELITEV PRISPEVKOV", Obdobje(UCdateTemeljnicao.Value), getdt(ocnod, "select nalog, " & tabela & ".sifra, max(naziv) as naziv, " & tabela & ".tip, sum(osnova) as osnova, sum(vrednost) as vrednost from " & tabela &
            " left join prisp on " & tabela & ".sifra=prisp.sifra where " & tabela & ".tip<>'5' and datumo=" & sqlDatevalue(ocnod, UCdateTemeljnicao.Value) & " group by nalog, " & tabela & ".sifra, " & tabela & ".tip order by nalog, " & tabela & ".sifra"))
    End Sub

    ''' <summary>The annual income data of the year (Leto) prepared into dohodnina (Dohodnina tab).</summary>
    Private Sub ButtonPregledDOH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPregledDOH.Click
        ' Leto's value is converted to Integer for @leto, and the list shows no period line.
        Prikazi_seznam("PODATKI O DOHODKIH ZA LETO " & Leto.Value, "", getdt(ocnod, Sqlpar("select delavec, davcna, priimek, ime, bruto, prispevki, osnova, olajsave, akontacija from dohodnina where leto=@leto order by delavec", CInt(Leto.Value))))
    End Sub

    ''' <summary>The voluntary pension (DPZ) premiums of the year (Leto) prepared into dpz, per employee and payer (Dohodnina tab).</summary>
    Private Sub ButtonPregledDPZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPregledDPZ.Click
        ' Rows come sorted by employee and then by payer, from the year's rows in dpz.
        Prikazi_seznam("PODATKI O VPLAČANIH PREMIJAH DPZ ZA LETO " & Leto.Value, "", getdt(ocnod, Sqlpar("select delavec, priimek, ime, davcna, placnik, znesek from dpz where leto=@leto order by delavec, placnik", CInt(Leto.Value))))
    End Sub

End Class
