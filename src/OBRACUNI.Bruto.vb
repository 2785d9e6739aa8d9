' Computes and saves the amount of each pay item of one worker for the current calculation date.
' OBRAC_VPJU reads the worker's prometvp rows twice. The first pass sums the surcharge percents
' that raise the base hourly rate. The second pass works out each row's rate, base and amount and
' writes the row back through WNDATA.updateDR. Along the way it rebuilds values held in form
' fields (mbrutoosnova, minvalidnina, old_sk_zadoh, delmestoZaMIN), and it reads average amounts
' from fields (pretmesd, pretmes, pretmesp, pretmespn, PretmesPF) as rates for items marked for
' them.
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' jepromet is only ever set to True, once any row exists, so the caller has to reset it
    ''' beforehand; otherwise it keeps the value the caller passed.
    ''' </summary>
    Private Sub OBRAC_VPJU(ByVal rsdel As System.Data.DataRowView, ByRef jepromet As Boolean)
        Dim inotura, tocka, mosnova, nurna As Decimal
        Dim mbruto, mosnove, mostevilka As Decimal

        Dim delezVP, normaur As Decimal
        Dim rsprometvpure, rsnasp, rsur, rsvsota As System.Data.DataRow
        Dim rsprometvp As System.Data.DataTable
        Dim rsdelmesto As System.Data.DataRow
        Dim sqlpro As String
        Dim procenti, procBRUTO As Decimal
        procenti = 0
        sqlpro = "Select * from prometvp where delavec=@delavec and datumo =@datumo order by vp"
        rsdelmesto = Nothing
        ' minvalidnina and mbrutoosnova are form fields that are reset on each call and
        ' accumulated row by row in the second loop.
        minvalidnina = 0
        'Nov SBP
        mbrutoosnova = 0
        rsnasp = Nothing

        ' Rows are ordered by vp, which fixes the order in which amounts are computed and saved;
        ' percentage items further down sum the vrednost values as they are stored when their turn
        ' comes.
        rsprometvp = WNDATA.getdt(ocnod, WNDATA.Sqlpar(sqlpro, rsdel!oznaka, TABELABindingSource.Current!datumo))
        ' Tracks the lowest non-blank sk_za_doh code among rows that end up with an amount; blank
        ' means none has been found yet.
        old_sk_zadoh = ""
        If Not IsNothing(rsprometvp) Then

            For Each rsprometvpure In rsprometvp.Rows
                'NAJPREJ NAJDEM VISINO PROCENTNEGA ZMNOZKA
                jepromet = True
                ' The first pass only collects percents. A row adds its procent when its item has
                ' ure_proc M, S or L, and again when Pretmes is "+", so a row meeting both adds it
                ' twice. Rows whose item code is not found are ignored.
                If WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar("select * from VP where sifra=@sifra", rsprometvpure!vp), rsnasp) Then
                    If InStr("MSL", vbmir.Fnc(rsnasp.Item("ure_proc"))) > 0 Then
                        procenti = procenti + vbmir.Fn(rsprometvpure!procent)
                    End If
                    If vbmir.Fnc(rsnasp.Item("Pretmes")) = "+" Then
                        procenti = procenti + vbmir.Fn(rsprometvpure!procent)
                    End If
                End If
            Next
            'IZRACUN PROCENTOV DOPLACILA ZA BRUTO JIH MUZE IMETI VEC KOT ENO
            tocka = vbmir.Fn(TABELABindingSource.Current!tocka)
            mbruto = vbmir.Fn(rsdel!brutoura)
            mosnove = vbmir.Round(tocka * mbruto, mdec)
            ' Example: tocka 2 and brutoura 5 give mosnove 10, and surcharges totalling 20 percent
            ' give procBRUTO 12; procBRUTO is the fallback hourly rate for the items below.
            procBRUTO = vbmir.Round(mosnove * ((100 + procenti) / 100), mdec)

            For Each rsprometvpure In rsprometvp.Rows
                ' In the second pass, rows whose item code cannot be found are neither computed
                ' nor saved.
                If WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar("select * from VP where sifra=@sifra", rsprometvpure!vp), rsnasp) Then
                    mosnova = 0
                    mostevilka = 0
                    normaur = 0
                    ' The default rate is the plain base rate without surcharges;
                    ' public-administration mode replaces it from the workplace record.
                    nurna = mosnove
                    delmestoZaMIN = ""
                    If vbmir.JEjavnauprava Then
                        sqlpro = "select * from deldelmesto where delavec=@delavec and delmesto=@delmesto"
                        ' The workplace lookup runs only when del_mesto is non-blank; otherwise a
                        ' message is shown and nurna stays at mosnove.
                        If vbmir.Fnc(rsprometvpure!del_mesto) > " " AndAlso WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar(sqlpro, rsprometvpure!delavec, rsprometvpure!del_mesto), rsdelmesto) Then
                            'NAJDEMO TUDI DEL ZA PRETMESEV DELEZ MORMA BITI DELEZ >0
                            If vbmir.Fn(rsdelmesto.Item("delez")) > 0 And vbmir.Fn(TABELABindingSource.Current!mbod) > 0 Then
                                'jav.nep ali neposredni
                                delmestoZaMIN = CType(rsprometvpure!del_mesto, String)
                                izrac_pretmes_PO_DM(rsdel, rsdelmesto)
                                If vbmir.Fnb(rsdel!javnadela) Or rsdelmesto!jerazlika Then
                                    delezVP = vbmir.Round(
                                        vbmir.Fn(TABELABindingSource.Current!delezrazlike) / 100 * (vbmir.Fn(rsdelmesto.Item("placaosnovna")) - vbmir.Fn(rsdelmesto.Item("placaprevedena"))), 2)
                                    ' Example: placaosnovna 1000, placaprevedena 800 and
                                    ' delezrazlike 50 give delezVP 100; with mbod 50 and delez 100
                                    ' the divisor is 50, so nurna is 900 / 50 = 18.
                                    nurna = (vbmir.Fn(rsdelmesto.Item("placaosnovna")) - delezVP) / vbmir.Round(vbmir.Fn(TABELABindingSource.Current!mbod) * vbmir.Fn(rsdelmesto.Item("delez")) / 100, 2)
                                Else
                                    ' Example: zmanjsanjeprocent 10 and placaosnovna 1000 give
                                    ' delezVP 100, which leaves 900 to divide by the rounded share
                                    ' of mbod.
                                    delezVP = vbmir.Round(vbmir.Fn(rsdelmesto.Item("zmanjsanjeprocent")) / 100 * vbmir.Fn(rsdelmesto.Item("placaosnovna")), 2)
                                    nurna = (vbmir.Fn(rsdelmesto.Item("placaosnovna")) - delezVP) / vbmir.Round(vbmir.Fn(TABELABindingSource.Current!mbod) * vbmir.Fn(rsdelmesto.Item("delez")) / 100, 2)
                                End If
                            Else
                                ' The message does not stop the calculation: nurna keeps mosnove
                                ' and the row is still computed and saved.
                                MsgBox("V podatkih o delovnem mestu " & rsprometvpure!del_mesto & " za delavca " & rsprometvpure!delavec & " ni vnešen delež zaposlitve!", MsgBoxStyle.OkOnly, _
                                              "Napaka v obračunu!")

                            End If
                        Else
                            MsgBox("Manjkajo podatki o delovnem mestu " & vbmir.Fnc(rsprometvpure!del_mesto) & " za delavca " & rsprometvpure!delavec & " !", MsgBoxStyle.OkOnly, _
                                           "Napaka v obračunu!")

                        End If
                        ' procBRUTO is recomputed for each row from that row's rate, so in this
                        ' mode it can change from row to row, and later rows see the value set by
                        ' the latest one.
                        procBRUTO = vbmir.Round(nurna * ((100 + procenti) / 100), mdec)
                    End If
                    ' normaur defaults to the row's stored base and is saved back into osnova;
                    ' only a percentage item whose sum is found replaces it.
                    normaur = vbmir.Fn(rsprometvpure!osnova)
                    ' These are the hourly items U, N, D and T. A T item takes its point count
                    ' times the point value, and a D item uses the worker's own count from
                    ' delproc.
                    If InStr("UNDT", vbmir.Fnc(rsnasp.Item("ure_proc"))) > 0 Then
                        'NUR
                        If vbmir.Fnc(rsnasp.Item("ure_proc")) = "T" Then
                            'MNOZIM Z TOCKO
                            nurna = vbmir.Round(vbmir.Fn(rsnasp.Item("tock")) * tocka, mdec)
                        ElseIf vbmir.Fnc(rsnasp.Item("ure_proc")) = "D" Then

                            rsur = Nothing
                            If WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar("select * from delproc where sifra=@sifra and delavec =@delavec", rsprometvpure!vp, rsprometvpure!delavec), rsur) Then
                                'MNOZIM Z TOCKO
                                nurna = vbmir.Round(vbmir.Fn(rsur!tock) * tocka, mdec)
                            Else
                                ' A D item with no delproc record for this worker has rate 0
                                ' unless a Pretmes code or an entered rate replaces it below.
                                nurna = 0
                            End If
                        End If

                        ' The Pretmes code replaces the rate with one of the average amounts, and
                        ' a zero average falls back to procBRUTO. For P in public-administration
                        ' mode, pretmespn is used even when it is zero.
                        If vbmir.Fnc(rsnasp.Item("Pretmes")) = "D" Then
                            nurna = pretmesd

                            If pretmesd = 0 Then nurna = procBRUTO
                        ElseIf vbmir.Fnc(rsnasp.Item("Pretmes")) = "R" Then
                            nurna = pretmes

                            If pretmes = 0 Then nurna = procBRUTO
                        ElseIf vbmir.Fnc(rsnasp.Item("Pretmes")) = "T" Then
                            nurna = procBRUTO
                        ElseIf vbmir.Fnc(rsnasp.Item("Pretmes")) = "P" Then
                            If vbmir.JEjavnauprava Then
                                nurna = pretmespn
                            Else
                                nurna = pretmesp

                                If pretmesp = 0 Then nurna = procBRUTO
                            End If
                        ElseIf vbmir.Fnc(rsnasp.Item("Pretmes")) = "F" Then ' Povprasevanje za refundacijo za menjalnikom delodajalca
                            nurna = PretmesPF

                            If PretmesPF = 0 Then nurna = procBRUTO
                        ElseIf vbmir.Fnc(rsnasp.Item("TIP")) = "F" Then ' Povrarevanje za refundacijo za menjalnikom drzave
                            ' This branch is reached only when Pretmes is none of D, R, T, P or F.
                            ' Example: brutolani 1000 and pokzneskep 80 give nurna 800;
                            ' pokzneskep, when positive, replaces indref.
                            inotura = vbmir.Fn(TABELABindingSource.Current!indref)
                            If vbmir.Fn(rsdel.Item("pokzneskep")) > 0 Then inotura = vbmir.Fn(rsdel.Item("pokzneskep"))
                            nurna = vbmir.Round(vbmir.Fn(rsdel.Item("brutolani")) * inotura / 100, mdec)
                            If nurna = 0 Then
                                MsgBox("V podatkih manjaka urna postavka za refundacije za delavca " & rsprometvpure!delavec & " !", MsgBoxStyle.OkOnly, _
                                               "Napaka v obračunu!")
                                nurna = procBRUTO

                            End If
                        End If

                        ' A manually entered rate overrides everything above, including the
                        ' fallbacks.
                        If vbmir.Fn(rsprometvpure!vnesenaurna) <> 0 Then
                            nurna = vbmir.Fn(rsprometvpure!vnesenaurna)
                        End If
                        If vbmir.Fn(rsprometvpure!procent) <> 0 Then
                            ' Example: nurna 12 with procent 150 gives 18. Outside public
                            ' administration, U items that take a D, R, P or F average are then
                            ' capped at procBRUTO.
                            nurna = vbmir.Round(nurna * vbmir.Fn(rsprometvpure!procent) / 100, mdec)
                            If Not vbmir.JEjavnauprava And vbmir.Fnc(rsnasp.Item("ure_proc")) = "U" And InStr("DRPF", vbmir.Fnc(rsnasp.Item("pretmes"))) > 0 And nurna > procBRUTO Then
                                nurna = procBRUTO
                            End If
                        End If
                        ' Hours come from the row's normaur in public-administration mode and from
                        ' ur otherwise.
                        If vbmir.JEjavnauprava Then
                            mosnova = vbmir.Fn(rsprometvpure!normaur) * nurna
                        Else
                            mosnova = vbmir.Fn(rsprometvpure!ur) * nurna
                        End If
                        'preskoci tocke ' AKO JE PROCENT 0 , JE BILO TUDI MNOZENO Z 0 IN SE POPOLNOMA POBRISE!!!!!!!!!
                        If vbmir.Fn(rsprometvpure!procent) = 0 Then
                            ' With procent 0 the rate is not scaled; the whole amount goes to
                            ' neizplacano and the paid amount becomes 0.
                            mostevilka = vbmir.Round(mosnova, decmest)
                            mosnova = 0
                        Else
                            mosnova = vbmir.Round(mosnova, decmest)
                        End If

                    ElseIf InStr("PMSL", rsnasp!ure_proc) > 0 Then
                        rsvsota = Nothing
                        Dim najdeno As Boolean
                        If vbmir.JEjavnauprava Then
                            ' Public administration narrows the sum to the row's own order and
                            ' workplace.
                            sqlpro = "Select sum(vrednost) as mosnova from prometvp where delavec=@delavec" & _
                                    " and datumo =@datumo and nalog=@nalog" & _
                                    " and del_mesto=@del_mesto"
                            sqlpro = sqlpro & " and vp in (select vp from sk_osnov where sifra =@sifra)"
                            najdeno = WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar(sqlpro, rsdel!oznaka, TABELABindingSource.Current!datumo, rsprometvpure!nalog, rsprometvpure!del_mesto, rsnasp!sk_osnove), rsvsota)
                        Else 'OBICAJNI DEL
                            ' M, S and L items and items at 100 percent sum over the whole date;
                            ' other P items sum only over the row's order.
                            If InStr("MSL", rsnasp!ure_proc) > 0 Or vbmir.Fn(rsnasp!procent) = 100 Then
                                sqlpro = "Select sum(vrednost) as mosnova from prometvp where delavec=@delavec" & _
                                    " and datumo =@datumo"
                                sqlpro = sqlpro & " and vp in (select vp from sk_osnov where sifra =@sifra)"
                                najdeno = WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar(sqlpro, rsdel!oznaka, TABELABindingSource.Current!datumo, rsnasp!sk_osnove), rsvsota)
                            Else
                                sqlpro = "Select sum(vrednost) as mosnova from prometvp where delavec=@delavec" & _
                                    " and datumo =@datumo and nalog=@nalog"
                                sqlpro = sqlpro & " and vp in (select vp from sk_osnov where sifra =@sifra)"
                                najdeno = WNDATA.NajdivDR(ocnod, WNDATA.Sqlpar(sqlpro, rsdel!oznaka, TABELABindingSource.Current!datumo, rsprometvpure!nalog, rsnasp!sk_osnove), rsvsota)
                            End If
                        End If
                        ' If no sum is found, or it is null, the amount stays 0 and osnova keeps
                        ' its stored value.
                        If najdeno AndAlso Not IsDBNull(rsvsota.Item("mosnova")) Then
                            normaur = vbmir.Fn(rsvsota.Item("mosnova"))
                            mosnova = vbmir.Round(normaur * vbmir.Fn(rsprometvpure!procent) / 100, decmest)
                        End If
                    Else
                        ' For other items the amount is procent of the stored osnova; with procent
                        ' 0 the osnova goes to neizplacano and the amount becomes 0.
                        mosnova = vbmir.Fn(rsprometvpure!osnova)
                        If vbmir.Fn(rsprometvpure!procent) = 0 Then
                            mostevilka = vbmir.Round(mosnova, decmest)
                        End If
                        mosnova = vbmir.Round(mosnova * vbmir.Fn(rsprometvpure!procent) / 100, decmest)

                    End If
                    rsprometvpure!vrednost = vbmir.Round(mosnova, decmest)
                    rsprometvpure!Status = "O"
                    ' A row with an empty order takes the worker's Strm.
                    If vbmir.IsnullE(rsprometvpure!nalog) Then rsprometvpure!nalog = vbmir.Fnc(rsdel!Strm)
                    rsprometvpure!osnova = normaur

                    rsprometvpure!sk_prisp = vbmir.Fnc(rsnasp!sk_prisp)
                    rsprometvpure!sk_za_doh = vbmir.Fnc(rsnasp!sk_za_doh)
                    rsprometvpure!vredtock = vbmir.Fn(tocka)
                    ' tock stores the rate procBRUTO, not a point count, and pretmes always
                    ' receives pretmespn whatever the mode.
                    rsprometvpure!tock = vbmir.Fn(procBRUTO)

                    rsprometvpure!urna = vbmir.Fn(nurna)
                    rsprometvpure!pretmes = pretmespn
                    rsprometvpure!neizplacano = vbmir.Fn(mostevilka)
                    rsprometvpure!Tipobracuna = vbmir.Fnc(TABELABindingSource.Current!TIP)
                    rsprometvpure!uporabnik = vbmir.m_userlog
                    rsprometvpure!datum_spremembe = Now


                    ' Each row is saved on its own, keyed on KLJUC, before the totals below are
                    ' updated.
                    WNDATA.updateDR(ocnod, "PROMETVP", rsprometvpure, "WHERE KLJUC=" & rsprometvpure!KLJUC)

                    'START_SBP
                    'TO JE BIL NOV DEL KI JE DOLOČIL NAJVIŠJO DOVOLJENO ODTEGLJAJO DO KI JE MOGOCE
                    If vbmir.Fnc(rsprometvpure!sk_za_doh) > "  " And (rsprometvpure!vrednost <> 0 Or rsprometvpure!neizplacano <> 0) And (old_sk_zadoh <= "  " Or vbmir.Fnc(rsnasp!sk_za_doh) < old_sk_zadoh) Then
                        old_sk_zadoh = vbmir.Fnc(rsnasp!sk_za_doh)
                    End If
                    'end_sbp
                    If vbmir.Fnc(rsnasp!TIP) = "I" Then
                        ' This adds mosnova, which is 0 for zero-percent rows even though their
                        ' amount sits in neizplacano.
                        minvalidnina = minvalidnina + mosnova
                    End If
                    'NOV DE NEKATERE POSTAVKE ES ALI MIN V SVOJI VREDNOSTI NE NAJDEJO
                    If ((Not dodatek_do_minimalne) Or vbmir.Fnc(rsnasp!aoprek) <> "DOD") And _
                        ((Not razlika_do_minimalne) Or vbmir.Fnc(rsnasp!aoprek) <> "MIN") And _
                        vbmir.Fnc(rsnasp!sifra) <> vppok Then
                        ' Every saved value is added except DOD items while dodatek_do_minimalne
                        ' is set, MIN items while razlika_do_minimalne is set, and the item whose
                        ' code equals vppok.
                        mbrutoosnova = mbrutoosnova + vbmir.Fn(rsprometvpure!vrednost)
                    End If
                End If
            Next
        End If
    End Sub

End Class
