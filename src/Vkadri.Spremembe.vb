Partial Public Class Vkadri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Attaches (postavi True) or detaches (False) RS_TextChanged on every tracked field.
    ''' Checkboxes use CheckedChanged and all other controls use TextChanged. AddHandler does not
    ''' skip a handler that is already attached. Calling with True twice in a row therefore attaches
    ''' it twice, and one later pass with False leaves one copy behind, so call with True only while
    ''' detached. A field left out of this list never enables save or cancel.
    ''' </summary>
    Public Sub setChangeEvents(ByVal postavi As Boolean)
        ' Both branches build their delegate with AddressOf Me.RS_TextChanged. Each AddressOf
        ' makes a new delegate object, but RemoveHandler matches delegates by target object and
        ' method, so the one built in the Else branch finds and removes the one attached here.
        If postavi = True Then
            ' Setting Text from code raises TextChanged just like typing does. Fill the form with
            ' tracking off and attach afterwards, or loading a record would already enable save
            ' and cancel.
            AddHandler oznaka.TextChanged, AddressOf Me.RS_TextChanged
            ' Controls tracked through TextChanged react to any change of their Text property,
            ' whether it comes from a keystroke, a paste or an assignment in code.
            AddHandler priimek.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ime.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler emso.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler davcna.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler razmerje.TextChanged, AddressOf Me.RS_TextChanged
            ' Nerezident and davcnajeidtujca are tracked through CheckedChanged. That event is
            ' raised only when Checked actually flips, so assigning the value a box already holds
            ' raises nothing and leaves tracking armed.
            AddHandler Nerezident.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler davcnajeidtujca.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Ulica.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Posta.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler kraj.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler telefon.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler relacija.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler obcina.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler drzava.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler drzavljanstvo.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler pog.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler razred.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler brutoura.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler brutolani.TextChanged, AddressOf Me.RS_TextChanged
            ' pokzneskep here and Pokznesekp further down differ in spelling, not only in case.
            ' Visual Basic ignores case in identifiers but not letters, so they are separate
            ' controls and each needs its own line in both branches.
            AddHandler pokzneskep.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler letoosnove.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler strm.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler davcna_upravai.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler solajsava.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler oolajsava.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler polajsava.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler opombe.TextChanged, AddressOf Me.RS_TextChanged
            ' kontrola also reads drugidelodajalec. While it is checked, a blank stopnjadohodnine
            ' blocks saving, so ticking this box both marks the record as edited and makes that
            ' field required.
            AddHandler drugidelodajalec.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler stopnjadohodnine.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler skupina_prisotnost.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler banka.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler tek_racun.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler bankanak.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler banka2.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Tek_racun2.TextChanged, AddressOf Me.RS_TextChanged
            ' tek_racun2procent is tracked through TextChanged, while kontrola reads its Value. An
            ' edit to it is noticed only when changing that value also changes the control's text.
            AddHandler tek_racun2procent.TextChanged, AddressOf Me.RS_TextChanged
            ' prihod follows the same rule: kontrola reads it through Value, while tracking
            ' listens to TextChanged.
            AddHandler prihod.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler odhod.TextChanged, AddressOf Me.RS_TextChanged
            ' The three ddizven_podjetja fields are tracked separately. Changing any one of them
            ' counts as an edit even when the other two stay as loaded.
            AddHandler ddizven_podjetja_dni.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ddizven_podjetja_let.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ddizven_podjetja_mes.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler rojstni_datum.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler rojstni_kraj.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler drzava_rojstva.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler spol.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler regstev.TextChanged, AddressOf Me.RS_TextChanged
            ' The z-prefixed fields are separate controls from Ulica, Posta, kraj, obcina and
            ' drzava above. An edit to either set counts as a change on its own.
            AddHandler zulica.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler zposta.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler zkraj.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler zobcina.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler zdrzava.TextChanged, AddressOf Me.RS_TextChanged
            ' Controls in this block that use CheckedChanged must stay on that event. Clicking a
            ' box does not change its Text, so wiring it through TextChanged would never enable
            ' save.
            AddHandler jeinvalid.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler jeinvalidnadkvoto.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler stopnjainvalidnosti.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler opisinvalidnosti.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler jeupokojen.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler dopolnilnodelo.CheckedChanged, AddressOf Me.RS_TextChanged
            ' These fields are tracked whether or not drugidelodajalec is checked, and kontrola
            ' requires none of them. They take part only in change tracking.
            AddHandler ddelodajalecime.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ddelodajalecmaticna.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ddelodajaleckraj.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ddelodajalecposta.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler ddelodajaleculica.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler izravnava.TextChanged, AddressOf Me.RS_TextChanged
            ' ben and prispevekben are separate entries, so ticking ben alone marks the record as
            ' edited even when prispevekben is left untouched.
            AddHandler ben.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler prispevekben.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler oznakaaop.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler dodatnaoznaka.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler lanskidopust.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler letnidopust.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler dopust.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler del_mesto.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler dm.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler usposobljenost.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler detasiran.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler izobrazba.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler izobrazbao.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler stopnjastrokovneusposobljenosti.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler poklicnaziv.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler datumpogodbe.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler vrstapogodbe.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler delovnorazmerje.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler razlogzadolocencas.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler konkurencnaklavzula.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler razporeditevdelcasa.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler urtedensko.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler prisotnost.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Status_ident.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler krajdela.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler vzrok_odhoda.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler nacinprenehanja.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler mednarodnaodlocba.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler drugapogodba.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler datumodlocbe.TextChanged, AddressOf Me.RS_TextChanged
            ' kontrola checks none of the fields in this block before saving. A blank or partial
            ' entry here never stops a save.
            AddHandler vrstadeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler datumizdajedeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler datumiztekadeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler stevilkadeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler organizdajedovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            ' The posebni and Chk_ boxes each get their own line, because no loop over the form's
            ' controls is used. A control added to the form is not tracked until it is listed here
            ' and in the Else branch.
            AddHandler posebni1.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler posebni2.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler posebni3.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler posebni4.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler posebni5.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Chk_nad60.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Chk_starost.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Chk_vracilo.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Chk_5krat.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Chk_0krat.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Chk_do30.CheckedChanged, AddressOf Me.RS_TextChanged
            ' The three date fields that follow are tracked on their own. Editing a date counts as
            ' a change even when the box listed just above it is left as it was.
            AddHandler datum_vraciloDO.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler datum_0kratDO.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler datum_do30.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler A024.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler A025.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler javnadela.CheckedChanged, AddressOf Me.RS_TextChanged
            AddHandler Pogodba.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler PogodbaJS.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokrazred.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler pokfinancer1.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler pokfinancer2.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokfinancer3.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokprocent.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokzavarovan.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokznesekp.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokznesekd.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokzneseks.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokprocentd.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokprocentp.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokdatumzac.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokdatumkon.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokpogodba.TextChanged, AddressOf Me.RS_TextChanged
            AddHandler Pokracun.TextChanged, AddressOf Me.RS_TextChanged
            ' A new tracked field needs an AddHandler line here and a RemoveHandler line in the
            ' Else branch. Both lines must name the same control and the same event.
            AddHandler RegstevVozila.TextChanged, AddressOf Me.RS_TextChanged
        Else
            ' This list must name exactly the same controls and events as the one above. A control
            ' missing here stays attached after the first change and keeps firing. Removing a
            ' handler that is not attached does nothing, so calling with False twice is harmless.
            RemoveHandler oznaka.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler priimek.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ime.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler emso.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler davcna.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler razmerje.TextChanged, AddressOf Me.RS_TextChanged
            ' RemoveHandler must name the event that was used to attach. Removing Nerezident's
            ' handler from TextChanged instead of CheckedChanged would find nothing to remove and
            ' would leave the CheckedChanged handler in place.
            RemoveHandler Nerezident.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler davcnajeidtujca.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Ulica.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Posta.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler kraj.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler telefon.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler relacija.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler obcina.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler drzava.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler drzavljanstvo.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler pog.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler razred.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler brutoura.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler brutolani.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler pokzneskep.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler letoosnove.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler strm.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler davcna_upravai.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler solajsava.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler oolajsava.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler polajsava.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler opombe.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler drugidelodajalec.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler stopnjadohodnine.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler skupina_prisotnost.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler banka.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler tek_racun.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler bankanak.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler banka2.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Tek_racun2.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler tek_racun2procent.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler prihod.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler odhod.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddizven_podjetja_dni.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddizven_podjetja_let.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddizven_podjetja_mes.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler rojstni_datum.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler rojstni_kraj.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler drzava_rojstva.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler spol.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler regstev.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler zulica.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler zposta.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler zkraj.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler zobcina.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler zdrzava.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler jeinvalid.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler jeinvalidnadkvoto.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler stopnjainvalidnosti.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler opisinvalidnosti.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler jeupokojen.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler dopolnilnodelo.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddelodajalecime.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddelodajalecmaticna.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddelodajaleckraj.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddelodajalecposta.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ddelodajaleculica.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler izravnava.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler ben.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler prispevekben.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler oznakaaop.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler dodatnaoznaka.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler lanskidopust.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler letnidopust.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler dopust.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler del_mesto.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler dm.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler usposobljenost.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler detasiran.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler izobrazba.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler izobrazbao.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler stopnjastrokovneusposobljenosti.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler poklicnaziv.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datumpogodbe.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler vrstapogodbe.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler delovnorazmerje.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler razlogzadolocencas.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler konkurencnaklavzula.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler razporeditevdelcasa.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler urtedensko.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler prisotnost.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Status_ident.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler krajdela.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler vzrok_odhoda.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler nacinprenehanja.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler mednarodnaodlocba.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler drugapogodba.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datumodlocbe.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler vrstadeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datumizdajedeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datumiztekadeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler stevilkadeldovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler organizdajedovoljenja.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler posebni1.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler posebni2.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler posebni3.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler posebni4.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler posebni5.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Chk_nad60.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Chk_starost.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Chk_vracilo.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Chk_5krat.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Chk_0krat.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Chk_do30.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datum_vraciloDO.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datum_0kratDO.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler datum_do30.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler A024.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler A025.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler javnadela.CheckedChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pogodba.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler PogodbaJS.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokrazred.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler pokfinancer1.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler pokfinancer2.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokfinancer3.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokprocent.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokzavarovan.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokznesekp.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokznesekd.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokzneseks.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokprocentd.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokprocentp.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokdatumzac.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokdatumkon.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokpogodba.TextChanged, AddressOf Me.RS_TextChanged
            RemoveHandler Pokracun.TextChanged, AddressOf Me.RS_TextChanged
            ' Once this runs, no control that was attached once and is listed here reaches
            ' RS_TextChanged. Code may then fill or clear the form freely, and edits are seen
            ' again only after setChangeEvents(True).
            RemoveHandler RegstevVozila.TextChanged, AddressOf Me.RS_TextChanged
        End If
    End Sub

    ''' <summary>
    ''' Shared handler for every tracked control. Sender is ignored, so an edit to any field has the
    ''' same effect: it enables save and cancel and then stops tracking.
    ''' </summary>
    Private Sub RS_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' sender and e are never read, so the handler cannot tell which field changed. It only
        ' ever turns the two buttons on and never turns them off.
        If Gumb_posodobi.Enabled = False Then Gumb_posodobi.Enabled = True
        ' Removing the handlers from inside a call raised by one of those same events is allowed.
        ' The running call completes, and the removal applies from the next time any of the events
        ' is raised.
        If Gumb_preklici.Enabled = False Then Gumb_preklici.Enabled = True
        ' Detaching on the first change makes tracking one-shot. Later keystrokes cost nothing,
        ' and no further change is seen until setChangeEvents(True) is called again. Any control
        ' changed after that, including by code that fills the form, no longer marks the record as
        ' edited.
        Call setChangeEvents(False)
    End Sub

    ''' <summary>
    ''' Validates the form before saving and returns True when it can be saved, False otherwise. It
    ''' is declared without a type, so the result is an Object holding a Boolean. Checks run in a
    ''' fixed order and stop at the first failure. That failure shows one message and moves focus to
    ''' the control at fault, so the user fixes one problem per save attempt.
    ''' </summary>
    Public Function kontrola(Optional ByVal samoSifra As Boolean = False)
        ' The number is looked up only for a new record (novi True). An edited record skips this,
        ' so changing its number is not checked here. The lookup runs before the blank-number
        ' check below.
        If novi = True Then
            ' The query compares oznaka with =, so only a stored number equal to the entered text
            ' counts as taken. For example, entering 12 does not clash with a stored 123. The
            ' query returns priimek and ime joined by one space as naziv.
            Dim test As String = ""
            ' Single quotes in the number are doubled so the text stays inside the SQL string
            ' literal. For example, an entry of 12'A is sent as '12''A'. When Najdiv finds a row,
            ' test is shown in the message, the result is False and the function exits before any
            ' other check.
            If WNDATA.Najdiv(WNDATA.ocnod, "select oznaka,priimek+' '+ime as naziv from sifzaposleni where oznaka='" & Replace(Me.oznaka.Text, "'", "''") & "' ", test) Then MsgBox("Na vnešeni šifri že obstaja zaposleneni: (" & test & ") ", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA!") : kontrola = False : Me.oznaka.Focus() : Exit Function
        End If
        ' With samoSifra True every field check is skipped. On a new record the result is True
        ' only after the lookup found no row. On an edited record (novi False) it is True at once,
        ' with no database lookup.
        If samoSifra Then Return True ' the list asks only whether the number is free
        ' A field counts as blank by string comparison with a single space. Under binary
        ' comparison an empty box and " " are blank. Two spaces ("  ") sort above " " and pass as
        ' entered, as does any text starting with a letter or digit.
        If Me.oznaka.Text <= " " Then 'je stevilka zaposlenega vpisana ?
            ' The checks form one If/ElseIf chain, so one call shows at most one message, and the
            ' first failing field in this order wins. For example, with both priimek and ime blank
            ' only the priimek message appears, and focus goes to priimek.
            MsgBox("Vnesi številko zaposlenega!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            ' Assigning to the function name sets the value to return but does not leave the
            ' function. The chain ensures no later branch runs, and execution reaches End Function
            ' with False.
            kontrola = False
            ' Focus puts the cursor in the field at fault so the user can type into it directly.
            ' Each failing branch below does the same for its own control.
            Me.oznaka.Focus()
        ElseIf Me.priimek.Text <= " " Then 'je priimek zaposlenega vpisan ?
            MsgBox("Vnesi priimek zaposlenega!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.priimek.Focus()
        ElseIf Me.ime.Text <= " " Then 'je ime zaposlenega vpisano
            MsgBox("Vnesi ime zaposlenega!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.ime.Focus()
        ElseIf Me.razmerje.Text <= " " Then ' vrsta delovnega razmerja ?
            ' The message offers three codes, but this branch tests only that razmerje is not
            ' blank. The codes themselves are not compared here, so any non-blank text reaches the
            ' next check.
            MsgBox("Vnesi 'D' - delavec / 'P' - pogodbeni / 'N' - neaktiven ", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.razmerje.Focus()
        ElseIf Me.drugidelodajalec.Checked And Me.stopnjadohodnine.Text <= " " Then
            MsgBox("Vnesi fiksno stopnjo za obračun dohodnine!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.stopnjadohodnine.Focus()
        ElseIf Me.tek_racun.Text <= " " Then ' ali je vnešen tekoci racun ?
            MsgBox("Številka TRK zaposlenega mora biti vnešena!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.tek_racun.Focus()
        ElseIf Me.tek_racun2procent.Value > 0 And Tek_racun2.Text <= " " Then ' ali je vnešen tekoci racun ?
            MsgBox("Če je vnesen % nakazila na drugi TRK, morate vnesti tudi drugi TRK !", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            ' Both pair checks move focus to Tek_racun2, including the case where the missing part
            ' is the percentage.
            Me.Tek_racun2.Focus()
        ElseIf Me.tek_racun2procent.Value = 0 And Tek_racun2.Text > " " Then ' ali je vnešen tekoci racun ?
            MsgBox("Če je vnesen drugi TRK, morate vnesti tudi % nakazila na drugi TRK !", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.Tek_racun2.Focus()
        ElseIf Not IsDate(Me.prihod.Value) Then ' ali je vnešen datum prihoda v podjetje ?
            MsgBox("Datum vstopa v podjetje mora biti vnešen!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            kontrola = False
            Me.prihod.Focus()
        Else
            ' True is reached only when every branch above was passed over. For a new record that
            ' also means the number lookup found no row. Like False, it is returned as an Object
            ' holding a Boolean.
            kontrola = True
        End If
    End Function

End Class
