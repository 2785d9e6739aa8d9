' Validates and saves the employee record held in rs, and loads two side datasets shown on tab 4:
' work-place shares (deldelmesto, through DMBS) and financers (financerji, as DRfin). Saving
' always runs POSODOBI_ZAPIS, whether from the save button or from leaving a tab. After a save or
' cancel the cancel and save buttons are disabled, and elsewhere in the file an enabled
' Gumb_preklici is read as "unsaved changes exist". The kontrola checks return False only for
' blocking errors; every other message is a warning that still lets the save go on. While novi is
' set, the form stays on tab 0 until the record is stored.
Imports System.Data.SqlTypes
Partial Public Class Vkadri
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the employment-contract flags in rs. It returns False, after showing a message and
    ''' moving focus to the offending control, for the blocking errors, and True otherwise,
    ''' including after any warnings. Because VB's And does not short-circuit, both sides of each
    ''' condition are always evaluated.
    ''' </summary>
    Public Function kontrola2()
        ' An empty contribution code sorts below a single space, so it fails this test whenever
        ' ben is set.
        If vbmir.Fnb(rs("ben")) And vbmir.Fnc(rs("prispevekben")) < " " Then
            MsgBox("Vnesi šifro prispevka za delovno dobo s povečanjem!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            prispevekben.Focus()
            Return False
        End If
        ' Only a warning: a blank employment type does not stop the save.
        If vbmir.Fnc(rs("delovnorazmerje")) <= " " Then
            MsgBox("Vnesi '1' - nedoločen čas / '2' - določen čas (v zavihku Delovno mesto,pogodba)", MsgBoxStyle.OkOnly, "OPOZOTILO")
        End If
        ' All the flag cross-checks below run only while Chk_0krat is enabled; otherwise the
        ' method returns True after the two checks above.
        If Chk_0krat.Enabled Then
            If vbmir.Fnb(rs("Chk_vracilo")) And vbmir.Fnc(rs("delovnorazmerje")) <> "1" Then
                MsgBox("Če delavec ni zaposlen za nedoločen čas, ne sme imeti označeno vračilo prispevkov! (Zavihek: Delovno mesto,pogodba)", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                Chk_vracilo.Focus()
                Return False
            End If
            If vbmir.Fnb(rs("Chk_starost")) Or vbmir.Fnb(rs("Chk_nad60")) Then
                If vbmir.Fnb(rs("jeinvalidnadkvoto")) Then
                    MsgBox("Če je delavec invalid nad kvoto se ne vnaša oznaka za starost nad 60  let oziroma oznaka za pogoje za predčasno upokojitev! (Zavihek: Delovno mesto,pogodba)", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                    Chk_starost.Focus()
                    Return False
                End If
            End If
            ' The over-60 flag and the early-retirement flag exclude each other, so having both
            ' set is blocking.
            If vbmir.Fnb(rs("Chk_starost")) And vbmir.Fnb(rs("Chk_nad60")) Then
                MsgBox("Če ima delavec oznako da je star nad 60 let, ne sme imeti hkrati oznake pogojev za predčasno upokojitev,! (Zavihek: Delovno mesto,pogodba)", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                Chk_starost.Focus()
                Return False
            End If
            ' The following four checks only warn. Together they tie the 5-times flag (Chk_5krat)
            ' and the exemption flag (Chk_0krat) to employment type "1" and to an arrival on or
            ' after the DateValue cutoff. For example, a fixed-term contract that starts after the
            ' cutoff without Chk_5krat triggers this first warning.
            If (Not vbmir.Fnb(rs("Chk_5krat")) And vbmir.Fnc(rs("delovnorazmerje")) <> "1") And rs("prihod") >= DateValue("12.04.2013") Then
                MsgBox("Če delavec ni zaposlen za nedoločen čas in je datum sklenil pogodbo o zaposlitvi od 12.4.2013, mora imeti oznako za 5 kratno plačilo prispevka delodajalca za brezposelnost (Zavihek: Delovno mesto,pogodba)- PREVERITE!", MsgBoxStyle.OkOnly, "OPOZORILO")
            End If
            If vbmir.Fnb(rs("Chk_5krat")) And (vbmir.Fnc(rs("delovnorazmerje")) = "1" Or rs("prihod") < DateValue("12.04.2013")) Then
                MsgBox("Če je datum vstopa pred 12.4.2013 ali je delavec zaposlen za nedoločen čas, ne sme imeti oznake za 5 kratno plačilo prispevka delodajalca za brezposelnost (Zavihek: Delovno mesto,pogodba)- PREVERITE!", MsgBoxStyle.OkOnly, "OPOZORILO")
            End If
            If (Not vbmir.Fnb(rs("Chk_0krat")) And vbmir.Fnc(rs("delovnorazmerje")) = "1") And rs("prihod") >= DateValue("12.04.2013") Then
                MsgBox("Datum vstopa je po 12.4.2013, delavec je zaposlen za nedoločen čas, nima pa oznake za oprostitev plačila prispevka delodajalca za brezposelnost - PREVERITE!", MsgBoxStyle.OkOnly, "OPOZORILO")
            End If
            If vbmir.Fnb(rs("Chk_0krat")) And (Not vbmir.Fnc(rs("delovnorazmerje")) = "1" Or rs("prihod") < DateValue("12.04.2013")) Then
                MsgBox("Delavec ni zaposlen za nedoločen čas ali se je zaposlil pred 12.4.2013, ima pa oznako za oprostitev plačila prispevka delodajalca za brezposelnost - PREVERITE!", MsgBoxStyle.OkOnly, "OPOZORILO")
            End If

        End If
        Return True
    End Function
    ''' <summary>
    ''' Always returns True, so a missing birth date or sex only produces a warning and never stops
    ''' a save.
    ''' </summary>
    Public Function kontrola1()
        Dim sporocilo As String = " "

        ' The first message replaces the initial single space, and the second is appended. If both
        ' are missing, one box shows both sentences, and the length test below passes whenever
        ' either one was set.
        If Not IsDate(rs("rojstni_datum")) Then sporocilo = "Rojstni datum (v zavihku Dodatni podatki) ni vnešen!  "
        If vbmir.Fnc(rs("spol")) <= " " Then sporocilo += "SPOL (v zavihku Dodatni podatki) ni vnešen!"

        If sporocilo > " " Then
            MsgBox(sporocilo, MsgBoxStyle.OkOnly, "OPOZORILO")
        End If

        Return True
    End Function

    Private Sub Posodobi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumb_posodobi.Click
        ' OrElse runs the checks in order and stops at the first failure, so kontrola1's warning
        ' only appears once kontrola and kontrola2 have both passed.
        If Not kontrola() OrElse Not kontrola2() OrElse Not kontrola1() Then Exit Sub

        rs("UPORABNIK") = M_username
        rs("datum_spremembe") = Now
        ' Null flags are stored as False before saving. The same defaults are applied when leaving
        ' tab 0.
        If IsDBNull(rs("drugidelodajalec")) Then
            rs("drugidelodajalec") = False
        End If
        If IsDBNull(rs("detasiran")) Then
            rs("detasiran") = False
        End If
        POSODOBI_ZAPIS()
        If novi Then
            novi = False
            oznaka.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Shared save path for the button and for the tab-change handler. EndEdit commits the pending
    ''' edit into the row before sqlupdate writes it.
    ''' </summary>
    Public Sub POSODOBI_ZAPIS()
        rs.EndEdit()
        ' A new row the list let go (its number was in use) goes back into the table.
        If rs.Row.RowState = DataRowState.Detached Then rs.Row.Table.Rows.Add(rs.Row)
        sqlupdate()
        If novi Then
            novi = False
            oznaka.Enabled = False
        End If

        ' Disabling Gumb_preklici marks the record as saved. The Deselecting handler relies on
        ' this so that it does not save a second time.
        Gumb_preklici.Enabled = False
        Gumb_posodobi.Enabled = False
        setChangeEvents(True)
    End Sub

    ''' <summary>
    ''' CancelEdit drops the uncommitted edit first. A new record then ends the form.
    ''' </summary>
    Private Sub Gumb_preklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumb_preklici.Click
        rs.CancelEdit()
        If novi Then
            ' Cancelling a record that was never saved closes the form instead of rebinding; its row,
            ' when the list has ended it already (another employee chosen), is taken out again.
            If rs.Row.RowState = DataRowState.Added Then rs.Row.RejectChanges()
            Me.Dispose() : Exit Sub
        End If
        ' After the rollback, bindzap rebinds the controls. DoEvents lets pending window messages
        ' run before the buttons are disabled and change tracking is re-armed.
        rs.Row.RejectChanges() ' Mono writes a typed value into the row with no edit begun
        bindzap()
        System.Windows.Forms.Application.DoEvents()
        Gumb_preklici.Enabled = False
        Gumb_posodobi.Enabled = False
        setChangeEvents(True)

    End Sub

    ''' <summary>
    ''' Each check guards the tab being left. Setting e.Cancel keeps the user on that tab.
    ''' </summary>
    Private Sub TabControl1_Deselecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles TabControl1.Deselecting

        'kontrola zavihka OSNOVNI PODATKI
        If TabControl1.SelectedIndex = 0 Then
            ' For tab 0 the record is saved only when kontrola passes. Because POSODOBI_ZAPIS
            ' disables Gumb_preklici, the generic save further down does not repeat it.
            If kontrola() Then
                rs("UPORABNIK") = M_username
                rs("datum_spremembe") = Now
                If IsDBNull(rs("drugidelodajalec")) Then
                    rs("drugidelodajalec") = False
                End If
                If IsDBNull(rs("detasiran")) Then
                    rs("detasiran") = False
                End If
                POSODOBI_ZAPIS()

            Else
                e.Cancel = True

            End If
        End If
        'kontrola zavihka ZAPOSLITEV
        If TabControl1.SelectedIndex = 2 Then
            ' For tab 2 a save happens only when kontrola2 passes and there are unsaved changes.
            If Not kontrola2() Then
                e.Cancel = True
            Else
                If Gumb_preklici.Enabled Then
                    POSODOBI_ZAPIS()
                End If
            End If
        End If


        ' Tab 4 holds the work-place rows. Leaving it is blocked while their save button is
        ' enabled and a work place is entered; otherwise the pending DMBS edit is discarded.
        If TabControl1.SelectedIndex = 4 Then
            If DMGumbShrani.Enabled And DMdelmesto.Text > " " Then
                MsgBox("Spremembe niso shranjene!", MsgBoxStyle.Information, "Opozorilo")
                e.Cancel = True

            Else
                DMBS.CancelEdit()
                setDMChangeEvents(True)
            End If
            Gumb_preklici.Enabled = False
            Gumb_posodobi.Enabled = False
            setChangeEvents(True)
        Else
            ' For every tab except 4, pending changes are saved unless a check above cancelled the
            ' switch.
            If Gumb_preklici.Enabled AndAlso Not e.Cancel Then
                POSODOBI_ZAPIS()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching tabs always clears the unsaved state first.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged

        Gumb_preklici.Enabled = False
        Gumb_posodobi.Enabled = False
        setChangeEvents(True)

        ' Setting SelectedIndex back to 0 raises the tab events again, so a new record can never
        ' be shown on another tab.
        If TabControl1.SelectedIndex > 0 AndAlso novi Then
            TabControl1.SelectedIndex = 0
            Exit Sub
        End If
        If TabControl1.SelectedIndex = 1 Then
        End If

        ' Tab 4 reloads both side datasets for the current oznaka each time it is entered.
        If TabControl1.SelectedIndex = 4 Then
            Odpridelmesto()
            Odprifin()

        Else
            Panel6.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Each lookup button disposes the lookup form opened earlier from its field and shows a fresh
    ''' non-modal one, so at most one instance per field is kept.
    ''' </summary>
    Private Sub Buttoniscipart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonbanke.Click
        If Not Frmsifpart Is Nothing Then Frmsifpart.Dispose()
        Frmsifpart = New sifpartner
        Frmsifpart.Show()
    End Sub

    Private Sub Buttonisciobcine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonObcine.Click, Buttonobcine2.Click
        If Not Frmsifobcine Is Nothing Then Frmsifobcine.Dispose()
        Frmsifobcine = New sifobcine
        Frmsifobcine.Show()
    End Sub
    Private Sub Buttoniscidrzave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttondrzave2.Click, ButtonDrzave.Click, Buttondrzave3.Click
        If Not Frmsifdrzave Is Nothing Then Frmsifdrzave.Dispose()
        Frmsifdrzave = New sifdrzave
        Frmsifdrzave.Show()
    End Sub

    Private Sub Buttoniscidavcne_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDavcne.Click
        If Not Frmsifdavcne Is Nothing Then Frmsifdavcne.Dispose()
        Frmsifdavcne = New sifdavcne
        Frmsifdavcne.Show()
    End Sub

    Private Sub Buttoniscistrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonstrm.Click
        If Not Frmsifstrm Is Nothing Then Frmsifstrm.Dispose()
        Frmsifstrm = New Sifstrm
        Frmsifstrm.Show()
    End Sub

    Private Sub ButtonRazredi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRazredi.Click
        If Not Frmsifrazredi Is Nothing Then Frmsifrazredi.Dispose()
        Frmsifrazredi = New sifrazredi
        Frmsifrazredi.Show()
    End Sub

    Private Sub ButtonisciPoste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPoste.Click, ButtonPoste2.Click, ButtonPoste3.Click
        If Not Frmsifposte Is Nothing Then Frmsifposte.Dispose()
        Frmsifposte = New sifposta
        Frmsifposte.Show()
    End Sub

    Private Sub Buttonrel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonrel.Click
        If Not Frmsifrel Is Nothing Then Frmsifrel.Dispose()
        Frmsifrel = New sifrelacije
        Frmsifrel.Show()
    End Sub

    ''' <summary>
    ''' Looks up the description of the entered work-place code in prodm. Single quotes are doubled
    ''' for the SQL literal, so O'B is sent as O''B. del_mesto changes only when Najdiv returns
    ''' True.
    ''' </summary>
    Private Sub dm_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dm.Validated
        Dim opis As String = ""
        If sender.text > " " Then
            If WNDATA.Najdiv(ocnwis, "select dm,opis from prodm where dm='" & Replace(sender.text, "'", "''") & "' ", opis) Then WNDATA.SetText(del_mesto, opis)
        End If
    End Sub

    ''' <summary>
    ''' A lowercase letter is replaced by its uppercase keystroke and the original is swallowed; for
    ''' example, typing "d" sends "D". The uppercase key passes this test unchanged, so it does not
    ''' loop. The Validating check below compares case-sensitively.
    ''' </summary>
    Private Sub razmerje_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles razmerje.KeyPress
        Dim s As String = e.KeyChar
        If Char.IsLetter(e.KeyChar) AndAlso UCase(e.KeyChar) <> e.KeyChar Then
            SendKeys.Send(UCase(e.KeyChar))
            e.Handled = True
        End If
    End Sub

    Private Sub razmerje_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles razmerje.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Only D, P, N or Z are accepted. Cancelling keeps focus in the combo until a valid value is
    ''' entered.
    ''' </summary>
    Private Sub razmerje_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles razmerje.Validating
        If Not (razmerje.Text = "D" Or razmerje.Text = "P" Or razmerje.Text = "N" Or razmerje.Text = "Z") Then
            MsgBox("Vnesi 'D' - delavec / 'P' - pogodbeni / 'N' - neaktiven ", MsgBoxStyle.Information, "Opozorilo")
            e.Cancel = True
        End If

    End Sub
    ''' <summary>
    ''' Keeps dopust equal to lanskidopust plus letnidopust, for example 10 + 20 = 30.
    ''' </summary>
    Private Sub lanskidopust_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles lanskidopust.Validated, letnidopust.Validated
        dopust.Value = lanskidopust.Value + letnidopust.Value
    End Sub
    ''' <summary>
    ''' Edits the total in the opposite direction: with dopust 30 and letnidopust 20, lanskidopust
    ''' becomes 10.
    ''' </summary>
    Private Sub dopust_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles dopust.Validated
        lanskidopust.Value = dopust.Value - letnidopust.Value
    End Sub

    ''' <summary>
    ''' Loads the employee's financers row into FP1 to FP9. If the query throws, the financers group
    ''' is disabled and nothing is shown.
    ''' </summary>
    Public Sub Odprifin()
        Dim sql As String
        sql = "SELECT * from financerji where oznaka=" & SqlStr(oznaka.Text, True)
        Dim dt As DataTable = Nothing
        Try
            dt = getdt(ocnod, sql)
        Catch ex As Exception
            gbFIN.Enabled = False
            Exit Sub
        End Try
        If dt.Rows.Count > 0 Then
            DRfin = dt.Rows(0)
        Else
            DRfin = dt.NewRow
            DRfin("oznaka") = oznaka.Text
            DRfin("f01") = 0
            DRfin("f02") = 0
            DRfin("f03") = 0
            DRfin("f04") = 0
            DRfin("f05") = 0
            DRfin("f06") = 0
            DRfin("f07") = 0
            DRfin("f08") = 0
            DRfin("f09") = 0
            dt.Rows.Add(DRfin)
            INSERTDR(ocnod, "financerji", DRfin)
        End If
        ' DataRow column lookup ignores case, so "F01" here finds the column set as "f01" above.
        FP1.Value = Fn(DRfin("F01"))
        FP2.Value = Fn(DRfin("F02"))
        FP3.Value = Fn(DRfin("F03"))
        FP4.Value = Fn(DRfin("F04"))
        FP5.Value = Fn(DRfin("F05"))
        FP6.Value = Fn(DRfin("F06"))
        FP7.Value = Fn(DRfin("F07"))
        FP8.Value = Fn(DRfin("F08"))
        FP9.Value = Fn(DRfin("F09"))
        fINTEST()
    End Sub

    ''' <summary>
    ''' getds receives the existing DMDS and DMDA. The binding source and navigator are then pointed
    ''' at the result.
    ''' </summary>
    Public Sub Odpridelmesto()
        Dim sql As String
        sql = "SELECT * from deldelmesto where delavec=" & SqlStr(oznaka.Text, True)
        DMDS = getds(ocnod, sql, DMDA, True, DMDS)
        daaddhanlerwod(DMDA)
        DMBS.DataSource = DMDS.Tables(0)
        DMBN.BindingSource = DMBS

        ' Bindings are attached before initDM, which sets its defaults through these controls.
        bindDM()
        ' An employee with no work-place rows gets a new row filled with defaults; otherwise the
        ' existing rows are just tracked for changes.
        If DMBS.Count = 0 Then
            DMBS.AddNew()
            initDM()
        Else
            setDMChangeEvents(True)
        End If
    End Sub

    ''' <summary>
    ''' Fills the defaults of a new work-place row: active, starting on the first day of the current
    ''' month, the same work place and grade as the main record, no reduction, and jerazlika set.
    ''' </summary>
    Public Sub initDM()
        WNDATA.Setchecked(DMaktivno, True)
        Dim vsota As Decimal = Fn(DMDS.Tables(0).Compute("SUM(delez)", String.Empty))
        dmdatzac.SetValue = DateSerial(Today.Year, Today.Month, 1)
        DMBS.Current("delavec") = oznaka.Text
        If Not IsDBNull(rs("dm")) Then DMdelmesto.SetText = rs("dm")
        ' The share is whatever remains of 100 after the existing delez values. A sum of 60 gives
        ' 40; a sum of 100 or more, or a negative sum, gives 0.
        If 100 - vsota > 0 AndAlso 100 - vsota <= 100 Then
            dmdelez.SetValue = 100 - vsota
        Else
            dmdelez.SetValue = 0
        End If
        If razred.Text > " " Then DMrazred.SetText = razred.Text
        DMZmanjsanjeProcent.SetValue = 0
        WNDATA.Setchecked(DMjerazlika, True)

        setDMChangeEvents(True)

    End Sub

    ''' <summary>
    ''' Binds each work-place control to its column in DMBS.
    ''' </summary>
    Public Sub bindDM()
        WNDATA.Bind(DMaktivno, DMBS, "aktivno")
        WNDATA.Bind(DMdelmesto, DMBS, "delmesto")
        WNDATA.Bind(dmdelez, DMBS, "delez")
        WNDATA.Bind(dmplacaprimerljiva, DMBS, "placaprimerljiva")
        WNDATA.Bind(DMrazred, DMBS, "razred")
        WNDATA.Bind(DMplacaRazred, DMBS, "placarazred")
        WNDATA.Bind(DMPlacaosnovna, DMBS, "placaosnovna")
        WNDATA.Bind(DMRazredFDMN, DMBS, "razredFDMN")
        WNDATA.Bind(DMPlacarazredFDMN, DMBS, "placarazredFDMN")
        WNDATA.Bind(DMPlacaosnovnaFDMN, DMBS, "placaosnovnaFDMN")
        WNDATA.Bind(DMRazredPreveden, DMBS, "razredpreveden")
        WNDATA.Bind(DMPlacaPRazred, DMBS, "placaprazred")
        WNDATA.Bind(DMPlacaprevedena, DMBS, "placaprevedena")
        WNDATA.Bind(DMZmanjsanjeProcent, DMBS, "zmanjsanjeprocent")
        WNDATA.Bind(DMjerazlika, DMBS, "jerazlika")
        WNDATA.Bind(dmdatzac, DMBS, "datzac")
        WNDATA.Bind(dmdatkon, DMBS, "datkon")
    End Sub

End Class
