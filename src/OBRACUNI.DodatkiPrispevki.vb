Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    '--- dodatek do minimalne plače (DOD), obračunan brez pokojninskih odtegljajev -------------
    Private Sub obracun_DOD(ByVal rsdel As DataRowView)
        Dim rsvsota As DataRow = Nothing
        ' Each supplement line is worked out in three steps: the total already paid, the hours
        ' worked, and the pro-rated minimum for those hours.
        Dim mpvkupno, mureproc, mpolo, mosnova, mrazlika, mznesek As Decimal
        Dim mdelmestoVP As String
        Dim sqlt As String

        ' stari vnosi dodatka se najprej pobrišejo, da se ne štejejo v plačo
        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar("delete from prometvp where delavec=@delavec and datumo=@datumo and vp=@vp", rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rstdod("sifra"))))

        ' The sum covers all posted items that have a matching vp row. The old supplement lines
        ' were deleted just before, so they are not counted. The highest del_mesto is kept as the
        ' workplace for the new line.
        sqlt = "Select sum(prometvp.vrednost) as bruto, sum(prometvp.neizplacano) as neizpl, max(del_mesto) as mdel_mesto from prometvp inner join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and status='O'"
        WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo")), rsvsota)
        mpvkupno = vbmir.Fn(rsvsota("bruto")) + vbmir.Fn(rsvsota("neizpl"))
        mdelmestoVP = vbmir.Fnc(rsvsota("mdel_mesto"))
        ' An employee with no paid amount, or only a negative one, gets no supplement.
        If mpvkupno <= 0 Then Exit Sub

        ' ure kot pri razliki do minimalne osnove (obracun_MIN)
        sqlt = "Select sum(ur) as ur from prometvp inner join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and status='O' and vp.tip<>'D' and vp.ure_proc<>'N'"
        ' rsvsota is reused for the hours query. Only vp types other than 'D' count, and only
        ' those whose ure_proc is not 'N'.
        WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo")), rsvsota)
        mureproc = vbmir.Fn(rsvsota("ur"))

        ' The hourly minimum is mp divided by pppm and kept to 8 decimals. With mp 1000 and pppm
        ' 160 it is 6.25, so 120 hours give a base of 750.
        mpolo = vbmir.Round(vbmir.Fn(TABELABindingSource.Current("mp")) / TABELABindingSource.Current("pppm"), 8)
        mosnova = vbmir.Round(mpolo * mureproc, 2)
        ' Full hours get exactly mp. Without this, rounding the hourly rate could leave the
        ' full-time base a cent off the minimum.
        If mureproc = TABELABindingSource.Current("pppm") Then mosnova = vbmir.Fn(TABELABindingSource.Current("mp"))

        mrazlika = mosnova - mpvkupno
        If mrazlika > 0 Then
            ' Only the rstdod percentage of the difference is paid, and the rest goes into
            ' neizplacano. With a base of 750, pay of 700 and 80%, the difference of 50 splits
            ' into 40 paid and 10 unpaid.
            mznesek = vbmir.Round(mrazlika * vbmir.Fn(rstdod("procent")) / 100, decmest)
            ' ur is written as 0, so the supplement adds nothing to the hours. osnova holds the
            ' whole difference.
            WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "nalog", "vp", "procent", "ur", "vrednost", "neizplacano", "status", "tipobracuna", "sk_prisp", "sk_za_doh", "osnova", "vredtock", "tock", "urna", "del_mesto", "uporabnik", "datum_spremembe"}, New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel("strm")), vbmir.Fnc(rstdod("sifra")), vbmir.Fn(rstdod("procent")), 0, mznesek, mrazlika - mznesek, "O", TABELABindingSource.Current("TIP"), vbmir.Fnc(rstdod("SK_PRISP")), vbmir.Fnc(rstdod("sk_za_doh")), mrazlika, 0, 0, 0, mdelmestoVP, vbmir.m_userlog, Now()})
            ' mbrutoosnova grows by the paid part only. Later it drives relief code "09" in
            ' obracunaj_davek and the b1 and b2 fields in obrac_pokojninsko.
            mbrutoosnova = mbrutoosnova + mznesek
        End If
    End Sub

    '--- dodatek do minimalne plače v javni upravi: po delovnih mestih, ure so normaur ------------
    Private Sub obracun_DM_DOD(ByVal rsdel As DataRowView)
        Dim rsdm As DataTable
        Dim mpvkupno, mureproc, mosnova, mrazlika, mznesek As Decimal
        Dim sqlt As String

        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar("delete from prometvp where delavec=@delavec and datumo=@datumo and vp=@vp", rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rstdod("sifra"))))

        ' razlika do minimalne osnove (MIN) se ne šteje v plačo za primerjavo
        sqlt = "Select del_mesto, max(nalog) as mnalog, sum(vrednost) as bruto, sum(neizplacano) as neizpl from prometvp where delavec=@delavec and datumo=@datumo and status='O' and vp<>@vpmin group by del_mesto"
        ' The query returns one row per workplace. Lines with rstmin's code are left out, and the
        ' supplement lines were already deleted above, so neither counts as pay.
        rsdm = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rstmin("sifra"))))
        ' Exits without writing anything when the query returns no table.
        If IsNothing(rsdm) Then Exit Sub
        For Each rdm As DataRow In rsdm.Rows
            mpvkupno = vbmir.Fn(rdm("bruto")) + vbmir.Fn(rdm("neizpl"))
            If mpvkupno > 0 Then
                sqlt = "Select sum(normaur) from prometvp inner join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and del_mesto=@del_mesto and status='O' and vp.tip<>'D' and vp.ure_proc<>'N'"
                ' mureproc is reset for each workplace, so the previous workplace's hours are not
                ' reused if the lookup leaves the value unchanged.
                mureproc = 0
                WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rdm("del_mesto"))), mureproc)
                ' The same pro-rated minimum as obracun_DOD is applied here, but it uses normaur
                ' and is computed per workplace. Each workplace is therefore compared only with
                ' its own share of the minimum.
                mosnova = vbmir.Round(vbmir.Round(vbmir.Fn(TABELABindingSource.Current("mp")) / TABELABindingSource.Current("pppm"), 8) * mureproc, 2)
                If mureproc = TABELABindingSource.Current("pppm") Then mosnova = vbmir.Fn(TABELABindingSource.Current("mp"))
                mrazlika = mosnova - mpvkupno
                If mrazlika > 0 Then
                    mznesek = vbmir.Round(mrazlika * vbmir.Fn(rstdod("procent")) / 100, decmest)
                    ' The line takes the workplace's highest nalog and its del_mesto, so each
                    ' supplement stays with the workplace it was computed for.
                    WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", New String() {"delavec", "datumo", "nalog", "vp", "procent", "ur", "normaur", "vrednost", "neizplacano", "status", "tipobracuna", "sk_prisp", "sk_za_doh", "osnova", "vredtock", "tock", "urna", "del_mesto", "uporabnik", "datum_spremembe"}, New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rdm("mnalog")), vbmir.Fnc(rstdod("sifra")), vbmir.Fn(rstdod("procent")), 0, 0, mznesek, mrazlika - mznesek, "O", TABELABindingSource.Current("TIP"), vbmir.Fnc(rstdod("SK_PRISP")), vbmir.Fnc(rstdod("sk_za_doh")), mrazlika, 0, 0, 0, vbmir.Fnc(rdm("del_mesto")), vbmir.m_userlog, Now()})
                    mbrutoosnova = mbrutoosnova + mznesek
                End If
            End If
        Next
    End Sub

    '--- kolektivno dodatno pokojninsko zavarovanje v javni upravi (premija po pokojninskem razredu)
    Private Sub obrac_pokojninsko(ByVal rsdel As DataRowView)
        Dim premija As Decimal = 0
        Dim neto As Decimal = 0
        ' Employees whose pokzavarovan is not "D" get no pension lines at all.
        If vbmir.Fnc(rsdel("pokzavarovan")) <> "D" Then Exit Sub
        ' znesek pri delavcu ima prednost pred zneskom razreda
        If vbmir.Fn(rsdel("pokznesekp")) > 0 Then
            premija = vbmir.Fn(rsdel("pokznesekp"))
        ElseIf vbmir.Fnc(rsdel("pokrazred")) > " " Then
            ' A class amount is looked up only when the employee has no amount of their own but
            ' does have a class code.
            WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select vrednost from pokrazredi where sifra=@sifra", rsdel("pokrazred")), premija)
        End If
        ' The employee's own share is written separately as a line with payer "D". The premium is
        ' written with payer "P".
        neto = vbmir.Fn(rsdel("pokznesekd"))
        ' A zero amount writes no line. Both lines round to 2 decimals rather than decmest. They
        ' carry mbrutoosnova as b1 and b2, so they reflect any supplements added to it before this
        ' call.
        If premija > 0 Then
            WNDATA.INSERTDR(WNDATA.ocnod, "odpp", New String() {"delavec", "datum", "nalog", "znesek", "placnik", "b1", "b2", "uporabnik", "datum_spremembe"},
                New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel("strm")), vbmir.Round(premija, 2), "P", mbrutoosnova, mbrutoosnova, vbmir.m_userlog, Now()})
        End If
        If neto > 0 Then
            WNDATA.INSERTDR(WNDATA.ocnod, "odpp", New String() {"delavec", "datum", "nalog", "znesek", "placnik", "b1", "b2", "uporabnik", "datum_spremembe"},
                New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel("strm")), vbmir.Round(neto, 2), "D", mbrutoosnova, mbrutoosnova, vbmir.m_userlog, Now()})
        End If
    End Sub

    '--- prispevki iz bruto (tip 1, 3) in na bruto (tip 2, 4) po skupinah prispevkov ------------
    ' Osnova skupine je vsota izplačanega in neizplačanega; prispevek od neizplačanega gre v neplacano.
    Private Sub obrac_prisp(ByVal rsdel As DataRowView)
        Dim rsosn, rspr As DataTable
        Dim sqlt As String
        Dim mosnova, mneizpl, mprisp, mneplprisp As Decimal
        Dim mprisppl As Decimal = 0
        ' The totals are reset for each employee, because obrac_davka subtracts mprispevkov from
        ' the tax base and reads whatever this method last left in it.
        mprispevkov = 0 : mprispevkov12 = 0 : mbrutoprisp12 = 0
        modtbruto = 0
        ' modtbruto sums only the paid value of all posted items, whatever their contribution
        ' group. The unpaid part is left out.
        WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sum(vrednost) from prometvp where delavec=@delavec and datumo=@datumo and status='O'", rsdel("oznaka"), TABELABindingSource.Current("datumo")), modtbruto)

        ' Items with a blank contribution group are not grouped, so no contributions are charged
        ' on them.
        sqlt = "Select sk_prisp, sum(vrednost) as svrednost, sum(neizplacano) as sneizplacano from prometvp where delavec=@delavec and datumo=@datumo and status='O' and sk_prisp>' ' group by sk_prisp"
        rsosn = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo")))
        If Not IsNothing(rsosn) Then
            For Each rso As DataRow In rsosn.Rows
                mosnova = vbmir.Fn(rso("svrednost"))
                mneizpl = vbmir.Fn(rso("sneizplacano"))
                sqlt = "Select prisp.* from sk_prisp inner join prisp on sk_prisp.sifra_p=prisp.sifra where sk_prisp.sifra=@sifra order by prisp.sifra"
                ' Each group expands to its list of contributions through sk_prisp, in order of
                ' contribution code.
                rspr = WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rso("sk_prisp")))
                Dim jeizbruto As Boolean = False
                For Each rp As DataRow In rspr.Rows
                    ' prispevek za beneficirano dobo samo delavcem z beneficirano dobo (in njihovim prispevkom)
                    If vbmir.Fnc(rp("ben")) = "D" AndAlso (Not vbmir.Fnb(rsdel("ben")) OrElse (vbmir.Fnc(rsdel("prispevekben")) > " " AndAlso vbmir.Fnc(rsdel("prispevekben")) <> vbmir.Fnc(rp("sifra")))) Then Continue For
                    ' The paid and unpaid parts are rounded separately. For a paid 1000, an unpaid
                    ' 200 and 15.5%, the amounts are 155 and 31.
                    mprisp = vbmir.Round(mosnova * vbmir.Fn(rp("procent")) / 100, decmest)
                    mneplprisp = vbmir.Round(mneizpl * vbmir.Fn(rp("procent")) / 100, decmest)
                    ' Every contribution is written, including those of type 2 and 4. osnova
                    ' stores the group's paid plus unpaid total.
                    WNDATA.INSERTDR(WNDATA.ocnod, "prometp", New String() {"delavec", "datumo", "nalog", "sifra", "procent", "vrednost", "neplacano", "status", "osnova", "sk_za_doh", "olajsava", "Tip", "Tipobracuna", "sk_prisp", "uporabnik", "datum_spremembe"},
                        New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), vbmir.Fnc(rsdel("strm")), rp("sifra"), vbmir.Fn(rp("procent")), mprisp, mneplprisp, "O", mosnova + mneizpl, old_sk_zadoh, 0, vbmir.Fnc(rp("tip")), TABELABindingSource.Current("tip"), rso("sk_prisp"), vbmir.m_userlog, Now})
                    ' Types 1 and 3 are taken out of the gross, so only they change the totals.
                    ' Types 2 and 4 are recorded and nothing more.
                    If vbmir.Fnc(rp("tip")) = "1" Or vbmir.Fnc(rp("tip")) = "3" Then
                        ' prispevki delavca znižajo davčno osnovo (z neizplačanim) in neto (le izplačani)
                        mprispevkov = mprispevkov + mprisp + mneplprisp
                        mprisppl = mprisppl + mprisp
                        jeizbruto = True
                    End If
                Next
                ' The group's paid base is added once for the group, not once per contribution,
                ' and only when at least one contribution from the gross was charged.
                If jeizbruto Then mbrutoprisp12 = mbrutoprisp12 + mosnova
            Next
        End If
        mprispevkov12 = mprisppl
        ' The net base starts as the paid gross less the paid employee contributions, so 1000 less
        ' 221 gives 779. The tax routines then subtract the tax from modtosnova.
        modtosnova = modtbruto - mprisppl
    End Sub

    ''' <summary>
    ''' The izracun codes match the ones recomputed in obrac_dodatkov, so only computed supplements
    ''' are removed. Entered ones are kept.
    ''' </summary>
    Private Const IZRACUNANI_DODATKI As String = "delete from prometd where delavec=@delavec and datumo=@datumo and sifra in (select sifra from dodatki where izracun in ('1','2','3','4'))"

    '--- dodatki (prehrana, prevoz) po dnevih plačil z oznako prehrane / prevoza --------------
    ' Vneseni dodatki obdobja so obračunani (status O); dodatki z načinom izračuna 1-4 se izračunajo na novo.
    Private Sub obrac_dodatkov(ByVal rsdel As DataRowView)
        Dim rsdod As DataTable
        Dim rsrel As DataRow = Nothing
        Dim dniprehrana As Decimal = 0
        Dim dniprevoz As Decimal = 0
        Dim mznesek As Decimal
        Dim sqlt As String

        ' Deleting before recomputing keeps a second run from doubling the computed lines.
        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar(IZRACUNANI_DODATKI, rsdel("oznaka"), TABELABindingSource.Current("datumo")))
        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar("update prometd set status='O' where delavec=@delavec and datumo=@datumo", rsdel("oznaka"), TABELABindingSource.Current("datumo")))

        ' Meal days come from items whose vp has prehrana set. Travel days below use prevoz in the
        ' same way.
        sqlt = "Select sum(dni) from prometvp inner join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and vp.prehrana<>0"
        WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo")), dniprehrana)
        sqlt = "Select sum(dni) from prometvp inner join vp on prometvp.vp=vp.sifra where delavec=@delavec and datumo=@datumo and vp.prevoz<>0"
        WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar(sqlt, rsdel("oznaka"), TABELABindingSource.Current("datumo")), dniprevoz)
        ' rsrel stays Nothing when the employee has no relacija, so methods 3 and 4 then give 0.
        If vbmir.Fnc(rsdel("relacija")) > " " Then WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("select * from relacije where relacija=@relacija", rsdel("relacija")), rsrel)

        rsdod = WNDATA.getdt(WNDATA.ocnod, "select * from dodatki where izracun in ('1','2','3','4') order by sifra")
        If IsNothing(rsdod) Then Exit Sub
        For Each rd As DataRow In rsdod.Rows
            mznesek = 0
            Select Case vbmir.Fnc(rd("izracun"))
                ' Methods 1 and 2 multiply a daily rate by the days. With na_dan 6.12 and 20 days,
                ' the amount is 122.40.
                Case "1" : mznesek = vbmir.Fn(rd("na_dan")) * dniprehrana
                Case "2" : mznesek = vbmir.Fn(rd("na_dan")) * dniprevoz
                Case "3" : If Not IsNothing(rsrel) Then mznesek = vbmir.Fn(rsrel("znesekdan")) * dniprevoz
                ' Method 4 pays the route's monthly amount in full when there is at least one
                ' travel day, whatever the number of days.
                Case "4" : If Not IsNothing(rsrel) AndAlso dniprevoz > 0 Then mznesek = vbmir.Fn(rsrel("znesekmes"))
            End Select
            mznesek = vbmir.Round(mznesek, decmest)
            ' A zero result writes no line, so an employee without qualifying days gets no
            ' supplement row.
            If mznesek > 0 Then
                WNDATA.INSERTDR(WNDATA.ocnod, "prometd", New String() {"delavec", "datumo", "sifra", "vrednost", "status", "nalog"},
                    New Object() {rsdel("oznaka"), TABELABindingSource.Current("datumo"), rd("sifra"), mznesek, "O", vbmir.Fnc(rsdel("strm"))})
            End If
        Next
    End Sub

End Class
