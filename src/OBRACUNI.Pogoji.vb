' Part of the OBRACUNI form that checks an employee row's contribution-relief flags against the
' currently selected calculation, and opens two related windows from toolbar buttons. The
' calculation comes from TABELABindingSource.Current: its datumo date drives every age and expiry
' test, its status can block the maintenance window, and its tip is passed on. The flag checks
' also read the form-level values jeoproscenopodjetje, jeinvalidskopodjetje and the
' pogojlet/pogojmes pairs. The user must confirm each correction, and only preverba_pogojev writes
' a corrected row back to the database.
Option Strict Off
Option Explicit On
Imports CYTELIO.WNDATA
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs the checks on one employee row against the current calculation date. Each rule that
    ''' fires asks the user with OK/Cancel, and only OK changes the flag. The row is saved at the
    ''' end only if at least one change was accepted.
    ''' </summary>
    Private Sub preverba_pogojev(ByVal rsdel As DataRowView)
        ' datum uveljavljanja pogojev za predčasno upokojitev starostniki
        Dim datumuv As Date

        'pogoji za predčasno upokojitev za moške +
        Dim pogojleta, pogojmeseca As Integer
        ' Set by any accepted correction and used at the end to decide whether to commit and save
        ' the row.
        Dim popravljeno As Boolean = False
        ' These starting values are never used, because the only code that reads pogojleta and
        ' pogojmeseca first replaces them with the male or female values.
        pogojleta = 58
        pogojmeseca = 4
        ' The date comparison sits behind AndAlso, so a null end date is never compared and the
        ' flag stays. The test is strict: an end date equal to datumo does not expire the flag.
        If Fnb(rsdel("chk_0krat")) And (Not (IsnullE(rsdel("datum_0kratDO"))) AndAlso (rsdel("datum_0kratDO") < TABELABindingSource.Current("datumo"))) Then
            ' On Cancel the flag stays set, so the same question comes up on the next check.
            If MsgBox("Za delavca " & rsdel("oznaka") & " " & rsdel("priimek") & " " & rsdel("ime") & " se je iztekla oprostitev plačila prispevka delodajalca za brezposelnost. Popravim oznako?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_0krat") = False
                popravljeno = True
            End If
        End If

        If Fnb(rsdel("chk_vracilo")) And (Not (IsnullE(rsdel("datum_vraciloDO"))) AndAlso (rsdel("datum_vraciloDO") < TABELABindingSource.Current("datumo"))) Then
            If MsgBox("Za delavca " & rsdel("oznaka") & " " & rsdel("priimek") & " " & rsdel("ime") & " se je izteklo vračilo prispevkov delodajalca za brezposelnost. Popravim oznako?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_vracilo") = False
                popravljeno = True
            End If
        End If
        If Fnb(rsdel("chk_do30")) And (Not (IsnullE(rsdel("datum_do30"))) AndAlso (rsdel("datum_do30") < TABELABindingSource.Current("datumo"))) Then
            If MsgBox("Za delavca " & rsdel("oznaka") & " " & rsdel("priimek") & " " & rsdel("ime") & " se je iztekla oprostitev prispevkov delodajalca. Popravim oznako?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_do30") = False
                popravljeno = True
            End If
        End If

        'pri obdobjih pred 1. 7. 2013 ni pogoja za zaposlene v nadstandardnih delavnicah in invalidskih podjetjih


        If TABELABindingSource.Current("datumo") > DateValue("01.07.2013") And Not (Fnb(rsdel("jeinvalidnadkvoto")) Or jeoproscenopodjetje Or (jeinvalidskopodjetje And rsdel("jeinvalid"))) And Not IsnullE(rsdel("rojstni_datum")) Then
            ' The age limit is reached on the 60th birthday itself. For example, with a birth date
            ' of 10.5.1960 and datumo 10.5.2020, DateAdd gives 10.5.2020 <= 10.5.2020, so the
            ' question is asked.
            If (Not Fnb(rsdel("chk_nad60"))) And (DateAdd(DateInterval.Year, 60, CType(rsdel("rojstni_datum"), Date)) <= TABELABindingSource.Current("datumo")) Then
                If MsgBox("Delavec " & rsdel("oznaka") & " " & rsdel("priimek") & " " & rsdel("ime") & " je presegel 60 let (30% oprostitev prispevka delodajalca za PIZ). Popravim oznako?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                    rsdel("chk_nad60") = True
                    ' The two reliefs are kept mutually exclusive here. Setting nad60 clears
                    ' starost, and because nad60 is now set, the retirement-condition check below
                    ' is skipped for this row.
                    rsdel("chk_starost") = False
                    popravljeno = True
                End If
            End If

            ' Only "Ž" (any case, through UCase) selects the female limits. Every other value,
            ' including empty, uses the male pair.
            If UCase(Fnc(rsdel("spol"))) = "Ž" Then
                pogojleta = pogojletZ
                pogojmeseca = pogojmesZ
            Else
                pogojleta = pogojletM
                pogojmeseca = pogojmesM
            End If

            datumuv = DateAdd(DateInterval.Year, pogojleta, CType(rsdel("rojstni_datum"), Date))
            ' Years are added before months. For example, a birth date of 15.3.1960 with 58 years
            ' and 4 months gives 15.3.2018 and then 15.7.2018. DateAdd clamps to the month's last
            ' day, so 31.10.1960 plus 4 months becomes 28.2.1961.
            datumuv = DateAdd(DateInterval.Month, pogojmeseca, datumuv)
            ' Asked only when neither flag is set, so a worker already marked over 60 is never
            ' offered the retirement-condition flag.
            If (Not Fnb(rsdel("chk_nad60"))) And (Not Fnb(rsdel("chk_starost"))) And datumuv <= TABELABindingSource.Current("datumo") Then
                If MsgBox("Delavec " & rsdel("oznaka") & " " & rsdel("priimek") & " " & rsdel("ime") & " je dosegel starostni pogoj za predčasno upokojitev (50% oprostitev prispevka delodajalca za PIZ). Popravim oznako?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                    rsdel("chk_starost") = True
                    popravljeno = True
                End If
            End If
        End If
        If popravljeno Then
            ' EndEdit commits the pending edits on the DataRowView before the underlying Row is
            ' handed to updateDR. The update targets sifzaposleni, keyed on the row's oznaka
            ' passed through SqlStr.
            rsdel.EndEdit()
            updateDR(ocnod, "sifzaposleni", rsdel.Row, "where oznaka=" & SqlStr(rsdel("oznaka"), True), , True)
        End If

    End Sub
    ''' <summary>
    ''' Checks combinations of flags, contract type (delovnorazmerje) and entry date (prihod).
    ''' Changes are made on rsdel only: this method neither ends the edit nor calls updateDR.
    ''' </summary>
    Private Sub preverba_pogojev_neuporabljena(ByVal rsdel As DataRowView)


        If (Fnb(rsdel("chk_starost")) Or Fnb(rsdel("chk_nad60"))) AndAlso (Fnb(rsdel("jeinvalidnadkvoto")) Or jeoproscenopodjetje Or (jeinvalidskopodjetje And rsdel("jeinvalid"))) Then
            If MsgBox("Če je delavec invalid nad kvoto ali je podetje invalidsko podjetje, je potrebno izbrisati oznako za starost nad 60  let oziroma oznako za pogoje za predčasno upokojitev. Izbrišem? ", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_starost") = False
                rsdel("chk_nad60") = False
            End If
        End If

        ' Runs after the invalid/exempt check above, so if both flags were just cleared there,
        ' this condition is false.
        If rsdel("chk_starost") And rsdel("chk_nad60") Then
            If MsgBox("Če ima delavec označene pogoje za predčasno upokojitev, ne sme imeti hkrati označene starosti nad 60 let. Popravim?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_nad60") = False
            End If
        End If

        If Fnb(rsdel("chk_vracilo")) And rsdel("delovnorazmerje") <> "1" Then

            If MsgBox("Če delavec ni zaposlen za nedoločen čas, ne sme imeti označeno vračilo prispevkov. Popravim?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_vracilo") = False
            End If

        End If
        ' Accepting this also sets delovnorazmerje to "2". The next check then sees a non-"1"
        ' contract with a late entry date and does not undo chk_5krat.
        If Not Fnb(rsdel("chk_5krat")) And rsdel("delovnorazmerje") <> "1" And rsdel("prihod") >= DateValue("12.04.2013") Then
            If MsgBox("Če delavec ni zaposlen za nedoločen čas, in je datum vstopa po 12.4.2013, mora imeti oznako za 5 kratno plačilo prispevka delodajalca za brezposelnost. Popravim?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_5krat") = True
                rsdel("delovnorazmerje") = "2"
            End If

        End If
        If Fnb(rsdel("chk_5krat")) And (rsdel("delovnorazmerje") = "1" Or rsdel("prihod") < DateValue("12.04.2013")) Then
            If MsgBox("Če je datum vstopa pred 12.4.2013 ali je delavec zaposlen za nedoločen čas, ne sme imeti oznake za 5 kratno plačilo prispevka delodajalca za brezposelnost. Popravim?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_5krat") = False
            End If

        End If
        ' The conditions here and in the next block cannot both hold, so at most one of them fires
        ' for chk_0krat.
        If Not Fnb(rsdel("chk_0krat")) And rsdel("delovnorazmerje") = "1" And rsdel("prihod") >= DateValue("12.04.2013") Then
            If MsgBox("Datum vstopa je po 12.4.2013, delavec je zaposlen za nedoločen čas, nima pa oznake za oprostitev plačila prispevka delodajalca za brezposelnost. Popravim?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_0krat") = True
            End If

        End If
        If Fnb(rsdel("chk_0krat")) And (rsdel("delovnorazmerje") <> "1" Or rsdel("prihod") < DateValue("12.04.2013")) Then
            If MsgBox("Delavec ni zaposlen za nedoločen čas ali se je zaposlil pred 12.4.2013, ima pa oznako za oprostitev plačila prispevka delodajalca za brezposelnost. Popravim?", MessageBoxButtons.OKCancel, "Pozor,potreben je popravek!") = MsgBoxResult.Ok Then
                rsdel("chk_0krat") = False
            End If

        End If
    End Sub


    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        Dim datumdok As Date
        Dim zgodo As sifzgodovinaTAB

        ' M_nivo is compared as a string, so "01" to "03" pass and "10" does not, because "1"
        ' sorts after "0".
        If M_nivo <= "03" Then
            If Not IsNothing(ocnODlog) Then


                If Not IsNothing(TABELABindingSource.Current) Then
                    If Not IsDBNull(TABELABindingSource.Current("DATUMO")) Then
                        datumdok = CType(TABELABindingSource.Current("DATUMO"), Date)
                        ' Opened without a modal dialog, with the calculation's date as the value
                        ' to look up in ocnODlog.
                        zgodo = New sifzgodovinaTAB("OD", ocnODlog, "DATUMOBR", "DATUMO", "", "Datum obračuna", datumdok, "")
                        zgodo.Show()
                    End If

                End If

            End If

        End If
    End Sub

    Private Sub ToolStripButtonVzdrzevani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonVzdrzevani.Click
        Dim mivzd As sifprometvdc

        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                ' A locked calculation ("Z") stops here, before the maintenance window is created.
                If Fnc(TABELABindingSource.Current("status")) = "Z" Then
                    MsgBox("Obračun je zaklenjen!", MsgBoxStyle.Information, "Napaka")
                    Exit Sub
                End If

                ' Passes the current calculation's date and tip. Show is not modal, so the form
                ' stays usable while the window is open.
                mivzd = New sifprometvdc(CType(TABELABindingSource.Current("datumo"), Date), CType(TABELABindingSource.Current("tip"), String))
                mivzd.Show()
            End If

        End If
    End Sub


    Private Sub DGtabela_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellContentClick

    End Sub


End Class
