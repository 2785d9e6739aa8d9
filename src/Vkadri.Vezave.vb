' Ties the form's input controls to the columns of one DataRowView held in rs, so that each
' control shows and edits a single column of that row. Most controls are bound through
' WNDATA.Bind, while letoosnove alone is bound by hand with DataBindings.Add. Two groups of
' controls are bound only when WNDATA.Jefield returns True for a marker column and are disabled
' otherwise. RegstevVozila is likewise bound only on such a check. The caller must assign rs
' before calling bindzap, because every binding is given the reference rs holds at that moment.
Partial Public Class Vkadri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row that bindzap hands to every binding. Assigning a new row here afterwards does not move
    ''' bindings already made, since each one received the reference held at the time of the call.
    ''' </summary>
    Public rs As DataRowView

    ''' <summary>
    ''' Binds the controls one by one, in a fixed order, against whatever row rs holds when it runs.
    ''' On a repeat call, only letoosnove is cleared explicitly here; every other control goes
    ''' through WNDATA.Bind again.
    ''' </summary>
    Public Sub bindzap()
        WNDATA.Bind(oznaka, rs, "oznaka")
        WNDATA.Bind(priimek, rs, "priimek")
        WNDATA.Bind(ime, rs, "ime")
        WNDATA.Bind(emso, rs, "emso")
        WNDATA.Bind(davcna, rs, "davcna")
        WNDATA.Bind(razmerje, rs, "razmerje")
        WNDATA.Bind(Nerezident, rs, "nerezident")
        WNDATA.Bind(davcnajeidtujca, rs, "davcnajeidtujca")
        WNDATA.Bind(Ulica, rs, "ulica")
        WNDATA.Bind(Posta, rs, "posta")
        WNDATA.Bind(kraj, rs, "kraj")
        WNDATA.Bind(telefon, rs, "telefon")
        WNDATA.Bind(relacija, rs, "relacija")
        WNDATA.Bind(obcina, rs, "obcina")
        WNDATA.Bind(drzava, rs, "drzava")
        WNDATA.Bind(drzavljanstvo, rs, "drzavljanstvo")
        WNDATA.Bind(pog, rs, "pog")
        WNDATA.Bind(razred, rs, "razred")
        WNDATA.Bind(brutoura, rs, "brutoura")
        WNDATA.Bind(brutolani, rs, "brutolani")
        ' pokzneskep here and Pokznesekp further down name different columns, so the two spellings
        ' cannot be swapped.
        WNDATA.Bind(pokzneskep, rs, "pokzneskep")
        ' Bound directly instead of through WNDATA.Bind. The Clear comes first because Windows
        ' Forms DataBindings.Add throws when the Text property already has a binding. Without it,
        ' a second call to bindzap would fail on this control.
        ' The binding cleared is first kept from writing, as in WNDATA.Bind (Mono leaves it on Validating).
        For Each b As Binding In letoosnove.DataBindings
            b.DataSourceUpdateMode = DataSourceUpdateMode.Never
        Next
        letoosnove.DataBindings.Clear()
        ' Uses the default update mode, so edits in the Text property reach the row when the
        ' control validates.
        letoosnove.DataBindings.Add("text", rs, "letoosnove")
        WNDATA.Bind(strm, rs, "strm")
        WNDATA.Bind(davcna_upravai, rs, "davcna_upravai")
        WNDATA.Bind(solajsava, rs, "solajsava")
        WNDATA.Bind(oolajsava, rs, "oolajsava")
        WNDATA.Bind(polajsava, rs, "polajsava")
        WNDATA.Bind(opombe, rs, "opombe")
        WNDATA.Bind(drugidelodajalec, rs, "drugidelodajalec")
        WNDATA.Bind(stopnjadohodnine, rs, "stopnjadohodnine")
        WNDATA.Bind(skupina_prisotnost, rs, "skupina_prisotnost")
        WNDATA.Bind(banka, rs, "banka")
        WNDATA.Bind(tek_racun, rs, "tek_racun")
        WNDATA.Bind(bankanak, rs, "bankanak")
        WNDATA.Bind(banka2, rs, "banka2")
        WNDATA.Bind(Tek_racun2, rs, "tek_racun2")
        WNDATA.Bind(tek_racun2procent, rs, "tek_racun2procent")
        WNDATA.Bind(prihod, rs, "prihod")
        WNDATA.Bind(odhod, rs, "odhod")
        WNDATA.Bind(ddizven_podjetja_dni, rs, "ddizven_podjetja_dni")
        WNDATA.Bind(ddizven_podjetja_mes, rs, "ddizven_podjetja_mes")
        WNDATA.Bind(ddizven_podjetja_let, rs, "ddizven_podjetja_let")
        WNDATA.Bind(rojstni_datum, rs, "rojstni_datum")
        WNDATA.Bind(rojstni_kraj, rs, "rojstni_kraj")
        WNDATA.Bind(drzava_rojstva, rs, "drzava_rojstva")
        WNDATA.Bind(spol, rs, "spol")
        WNDATA.Bind(regstev, rs, "regstev")
        WNDATA.Bind(zulica, rs, "zulica")
        WNDATA.Bind(zposta, rs, "zposta")
        WNDATA.Bind(zkraj, rs, "zkraj")
        WNDATA.Bind(zobcina, rs, "zobcina")
        WNDATA.Bind(zdrzava, rs, "zdrzava")
        WNDATA.Bind(jeinvalid, rs, "jeinvalid")
        WNDATA.Bind(jeinvalidnadkvoto, rs, "jeinvalidnadkvoto")
        WNDATA.Bind(stopnjainvalidnosti, rs, "stopnjainvalidnosti")
        WNDATA.Bind(opisinvalidnosti, rs, "opisinvalidnosti")
        WNDATA.Bind(jeupokojen, rs, "jeupokojen")
        WNDATA.Bind(dopolnilnodelo, rs, "dopolnilnodelo")
        WNDATA.Bind(ddelodajalecime, rs, "ddelodajalecime")
        WNDATA.Bind(ddelodajalecmaticna, rs, "ddelodajalecmaticna")
        WNDATA.Bind(ddelodajaleculica, rs, "ddelodajaleculica")
        WNDATA.Bind(ddelodajalecposta, rs, "ddelodajalecposta")
        WNDATA.Bind(ddelodajaleckraj, rs, "ddelodajaleckraj")
        WNDATA.Bind(izravnava, rs, "izravnava")
        WNDATA.Bind(ben, rs, "ben")
        WNDATA.Bind(prispevekben, rs, "prispevekben")
        WNDATA.Bind(oznakaaop, rs, "oznakaaop")
        WNDATA.Bind(lanskidopust, rs, "lanskidopust")
        WNDATA.Bind(letnidopust, rs, "letnidopust")
        WNDATA.Bind(dopust, rs, "dopust")
        WNDATA.Bind(del_mesto, rs, "del_mesto")
        WNDATA.Bind(dm, rs, "dm")
        WNDATA.Bind(usposobljenost, rs, "usposobljenost")
        WNDATA.Bind(detasiran, rs, "detasiran")
        WNDATA.Bind(izobrazba, rs, "izobrazba")
        WNDATA.Bind(izobrazbao, rs, "izobrazbao")
        WNDATA.Bind(stopnjastrokovneusposobljenosti, rs, "stopnjastrokovneusposobljenosti")
        WNDATA.Bind(poklicnaziv, rs, "poklicnaziv")
        WNDATA.Bind(datumpogodbe, rs, "datumpogodbe")
        WNDATA.Bind(vrstapogodbe, rs, "vrstapogodbe")
        WNDATA.Bind(delovnorazmerje, rs, "delovnorazmerje")
        WNDATA.Bind(razlogzadolocencas, rs, "razlogzadolocencas")
        WNDATA.Bind(konkurencnaklavzula, rs, "konkurencnaklavzula")
        WNDATA.Bind(razporeditevdelcasa, rs, "razporeditevdelcasa")
        WNDATA.Bind(urtedensko, rs, "urtedensko")
        WNDATA.Bind(prisotnost, rs, "prisotnost")
        WNDATA.Bind(Status_ident, rs, "status_ident")
        WNDATA.Bind(krajdela, rs, "krajdela")
        WNDATA.Bind(vzrok_odhoda, rs, "vzrok_odhoda")
        WNDATA.Bind(nacinprenehanja, rs, "nacinprenehanja")
        WNDATA.Bind(mednarodnaodlocba, rs, "mednarodnaodlocba")
        WNDATA.Bind(drugapogodba, rs, "drugapogodba")
        WNDATA.Bind(datumodlocbe, rs, "datumodlocbe")
        WNDATA.Bind(vrstadeldovoljenja, rs, "vrstadeldovoljenja")
        WNDATA.Bind(datumizdajedeldovoljenja, rs, "datumizdajedeldovoljenja")
        WNDATA.Bind(datumiztekadeldovoljenja, rs, "datumiztekadeldovoljenja")
        WNDATA.Bind(stevilkadeldovoljenja, rs, "stevilkadeldovoljenja")
        ' The control name and the column name differ here: the column has "del" in the middle and
        ' the control does not. Both are used as they stand.
        WNDATA.Bind(organizdajedovoljenja, rs, "organizdajedeldovoljenja")

        WNDATA.Bind(Pokzavarovan, rs, "pokzavarovan")
        WNDATA.Bind(Pokznesekp, rs, "pokznesekp")
        WNDATA.Bind(Pokznesekd, rs, "pokznesekd")
        WNDATA.Bind(Pokzneseks, rs, "pokzneseks")
        WNDATA.Bind(Pokprocentd, rs, "pokprocentd")
        WNDATA.Bind(Pokprocentp, rs, "pokprocentp")
        WNDATA.Bind(Pokdatumzac, rs, "pokdatumzac")
        WNDATA.Bind(Pokdatumkon, rs, "pokdatumkon")
        WNDATA.Bind(Pokpogodba, rs, "pokpogodba")
        WNDATA.Bind(Pokracun, rs, "pokracun")
        ' The five posebni controls take the chk_ columns in order, from posebni1 on chk_DJU to
        ' posebni5 on chk_PIZ, so control numbers and column names do not match.
        WNDATA.Bind(posebni1, rs, "chk_DJU")
        WNDATA.Bind(posebni2, rs, "chk_LDP")
        WNDATA.Bind(posebni3, rs, "chk_S55")
        WNDATA.Bind(posebni4, rs, "chk_SVS")
        WNDATA.Bind(posebni5, rs, "chk_PIZ")

        ' A single Jefield check on chk_nad60 decides for all nine controls from Chk_nad60 to
        ' A025. They are therefore either all bound or all left unbound and disabled.
        If WNDATA.Jefield(rs, "chk_nad60") Then

            WNDATA.Bind(Chk_nad60, rs, "chk_nad60")
            WNDATA.Bind(Chk_starost, rs, "chk_starost")
            WNDATA.Bind(Chk_vracilo, rs, "chk_vracilo")
            WNDATA.Bind(Chk_5krat, rs, "chk_5krat")
            WNDATA.Bind(Chk_0krat, rs, "chk_0krat")
            WNDATA.Bind(datum_vraciloDO, rs, "datum_vraciloDO")
            WNDATA.Bind(datum_0kratDO, rs, "datum_0kratDO")
            WNDATA.Bind(A024, rs, "A024")
            WNDATA.Bind(A025, rs, "A025")
        Else
            ' Without a binding these controls keep whatever value they already held and are only
            ' disabled. Nothing in bindzap sets Enabled back to True, so a later call with a row
            ' that passes the check binds them while they stay disabled.
            Chk_nad60.Enabled = False
            Chk_starost.Enabled = False
            Chk_vracilo.Enabled = False
            Chk_5krat.Enabled = False
            Chk_0krat.Enabled = False
            datum_vraciloDO.Enabled = False
            datum_0kratDO.Enabled = False
            A024.Enabled = False
            A025.Enabled = False

        End If
        ' Same pattern as the group above, for the three controls from Chk_do30 to dodatnaoznaka,
        ' gated on chk_do30 alone.
        If WNDATA.Jefield(rs, "chk_do30") Then

            WNDATA.Bind(Chk_do30, rs, "chk_do30")
            WNDATA.Bind(datum_do30, rs, "datum_do30")
            WNDATA.Bind(dodatnaoznaka, rs, "dodatnaoznaka")

        Else
            Chk_do30.Enabled = False
            datum_do30.Enabled = False
            dodatnaoznaka.Enabled = False

        End If



        WNDATA.Bind(javnadela, rs, "javnadela")

        ' Pogodba and PogodbaJS both read the Pogodba column, so the same value appears in two
        ' places. An edit in one reaches the other only after it has been written to the row.
        WNDATA.Bind(Pogodba, rs, "Pogodba")
        WNDATA.Bind(PogodbaJS, rs, "Pogodba")
        WNDATA.Bind(Pokrazred, rs, "Pokrazred")
        WNDATA.Bind(pokfinancer1, rs, "Pokfinancer1")
        WNDATA.Bind(pokfinancer2, rs, "Pokfinancer2")
        WNDATA.Bind(Pokfinancer3, rs, "Pokfinancer3")
        ' Pokprocent names PokprocentP, which differs only in case from the pokprocentp column
        ' that Pokprocentp binds above.
        WNDATA.Bind(Pokprocent, rs, "PokprocentP")
        ' Unlike the two gated groups above, RegstevVozila is not disabled when the check fails;
        ' it is only left without a binding.
        If WNDATA.Jefield(rs, "REGSTEVVOZILA") Then
            WNDATA.Bind(RegstevVozila, rs, "regstevvozila")
        End If
    End Sub
End Class
