' Handles the calculate button on the OBRACUNI form by checking the current payroll header row of
' TABELABindingSource, loading the chosen active employees from sifzaposleni, and running a fixed
' chain of per-employee calculation routines on each row while a Frmstatus window steps through
' them. Form-level values such as zadnji, povezani, dodatek_do_minimalne, razlika_do_minimalne,
' rstdod, rstmin, soolajsave and sumposebnaolajsava are set here or by earlier routines and read
' by later ones, so the call order inside the loop matters. After the loop the header row is
' stamped with status, user and time and committed with EndEdit.
Imports System.Data.SqlClient
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Private Sub GumbObracunaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbObracunaj.Click
        Dim rst1 As DataTable
        Dim dan As Integer
        Dim m_Frmstatus As Frmstatus

        Dim rowdel As DataRowView
        Dim resp As Boolean

        Dim strsql As String
        Dim ok As Boolean
        Dim cnt As Integer
        Dim rst As DataTable


        cnt = 0
        ok = True
        strsql = ""

        resp = False
        ' This table is read only to test, further down, that the column chk_do30 exists in
        ' sifzaposleni.
        rst1 = WNDATA.getdt(WNDATA.ocnod, "select * from sifzaposleni", True)

        ' Every check from here to the confirmation shows a message and leaves before any data is
        ' written; a status of "Z" marks a locked calculation.
        If Fnc(TABELABindingSource.Current("status")) = "Z" Then
            MsgBox("Obračun je zaklenjen!", , "Napaka")
            Exit Sub
        End If

        If IsnullE(TABELABindingSource.Current("datumo")) Then
            MsgBox("Za akcijo je potreben vnos datuma obračuna!", , "Napaka")
            Exit Sub
        End If
        If IsnullE(TABELABindingSource.Current("TIP")) Then
            MsgBox("Vnesi vrsto prejemka (P- Plača / R-Regres! )", , "Napaka")
            Exit Sub
        End If
        ' These four header values are required only when JEjavnauprava is set, and each must be
        ' above zero.
        If JEjavnauprava Then
            If Fn(TABELABindingSource.Current("mbod")) <= 0 Then
                MsgBox("Vnesi poprečno število ur v mesecu!", , "Napaka")
                Exit Sub
            End If
        End If
        If JEjavnauprava Then
            If Fn(TABELABindingSource.Current("pppm")) <= 0 Then
                MsgBox("Vnesi število ur v mesecu!", , "Napaka")
                Exit Sub
            End If
        End If

        If JEjavnauprava Then
            If Fn(TABELABindingSource.Current("koeftednov")) <= 0 Then
                MsgBox("Vnesi koeficient tednov v mesecu!", , "Napaka")
                Exit Sub
            End If
        End If

        If JEjavnauprava Then
            If Fn(TABELABindingSource.Current("koeftednovfix")) <= 0 Then
                MsgBox("Vnesi fiksni koeficient tednov!", , "Napaka")
                Exit Sub
            End If
        End If

        ' Unless nacindoh is "L", a linked earlier calculation date must be filled in and must
        ' exist in datumobr; OrElse skips the lookup when predobracun is DBNull.
        If (Fnc(TABELABindingSource.Current("nacindoh")) <> "L") And (IsDBNull(TABELABindingSource.Current("predobracun")) OrElse Not WNDATA.Najdiv(WNDATA.ocnod, "select datumo from datumobr where datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, TABELABindingSource.Current("predobracun")))) Then
            MsgBox("Za obračun dohodnine po povprečni stopnji mora predhodno obstajati povezani obračun! OBRAČUN SE NI IZVRŠIL! ", , "Napaka")
            Exit Sub
        End If
        If Not IsDBNull(TABELABindingSource.Current("predobracun")) Then
            ' A calculation may not be linked to itself.
            If TABELABindingSource.Current("datumo") = TABELABindingSource.Current("predobracun") Then
                MsgBox("Datum povezanega obračuna ne sme biti enak obračunskemu datumu!", , "Napaka")
                Exit Sub
            End If
        End If
        If Not WNDATA.Jefield(rst1, "chk_do30") Then
            MsgBox("Podatkovna baza ni usklajena z zadnjo nadgradnjo (manjkajo polja posebnih pogojev)! Potrebna ja posodobitev podatkovnih baz. Kontaktirajte vzdrževalca programske opreme.", MsgBoxStyle.Exclamation, "Opozorilo - obračun ni možen")
            Exit Sub

        End If

        ' Any row before the last one counts as a past calculation and needs a Yes; on the last
        ' row ok stays True with no prompt.
        If TABELABindingSource.Position < TABELABindingSource.Count - 1 Then
            ok = (MsgBox("Res želiš ponoviti pretekli obračun?", MsgBoxStyle.YesNo, "Pozor!") = MsgBoxResult.Yes)
        End If

        If ok Then
            dan = TABELABindingSource.Current("datumo").DAY

            ' zadnji becomes the last day of the previous month, for example datumo 15 March gives
            ' dan 15, and 15 March minus 15 days is the last day of February.
            zadnji = DateAdd(DateInterval.Day, -dan, TABELABindingSource.Current("datumo"))

            ' With no linked calculation, povezani falls back to zadnji.
            If IsnullE(TABELABindingSource.Current("predobracun")) Then
                povezani = zadnji
            Else
                povezani = CDate(TABELABindingSource.Current("predobracun"))
            End If

            ' Both flags are cleared on each click, so a previous run's setting never carries
            ' over.
            razlika_do_minimalne = False
            dodatek_do_minimalne = False

            ' The supplement is set up only for type "P" and needs mp and pppm above zero plus a
            ' vp row marked 'DOD' in rstdod; under JEjavnauprava a 'MIN' row in rstmin is also
            ' required, or the flag is cleared again.
            If dodaj_dod.Checked And TABELABindingSource.Current("tip") = "P" Then


                If Fn(Me.TABELABindingSource.Current("mp")) <= 0 Or Fn(TABELABindingSource.Current("pppm")) <= 0 Then
                    MsgBox("Minimalna plača ali število mesečnih ur ni vnešeno - dodatek do minimalne plače se ne bo obračunal!", , "Napaka")
                Else
                    strsql = "Select * from vp where AOPREK='DOD'"
                    If WNDATA.NajdivDR(WNDATA.ocnod, strsql, rstdod) Then
                        dodatek_do_minimalne = True
                        If JEjavnauprava Then
                            strsql = "Select * from vp where AOPREK='MIN'"
                            If Not WNDATA.NajdivDR(WNDATA.ocnod, strsql, rstmin) Then
                                dodatek_do_minimalne = False
                            End If
                        End If
                    Else
                        MsgBox("VP za dodatek do minimalne plače (DOD) ni pravilno označen, dodatek do minimalne plače se ne bo obračunal!", , "Napaka")
                    End If
                End If

            End If

            ' This branch also fills rstmin, so for type "P" it may overwrite the row loaded by
            ' the supplement branch above.
            If dodaj_min.Checked And TABELABindingSource.Current("tip") = "P" Then
                If Fn(Me.TABELABindingSource.Current("minpokosn")) <= 0 Or Fn(TABELABindingSource.Current("pppm")) <= 0 Then
                    MsgBox("Minimalna pok. osnova ali število mesečnih ur ni vnešeno - razlika do minimalne pokojninska osnove se ne bo obračunala!", , "Napaka")
                Else

                    If WNDATA.NajdivDR(WNDATA.ocnod, "Select * from vp where AOPREK='MIN'", rstmin) Then
                        razlika_do_minimalne = True
                    Else
                        MsgBox("VP za razliko do minimalne pokojninske osnove ni pravilno označen, razlika do minimalne pokojninske osnove se ne bo obračunala!", , "Napaka")
                    End If
                End If

            End If

            ' Age-related conditions are set once, from the year of datumo, before any employee is
            ' processed.
            Call doloci_starostne_pogoje(Year(CDate(TABELABindingSource.Current("datumo"))))
            ' "where 1=1" lets the " and aktiven<>0" clause be appended whichever filter applies.
            ' Zap0 alone selects one oznaka, and a filled Zap1 replaces that with a range from
            ' Zap0 to Zap1. For example Zap0 "100" and Zap1 "200" give oznaka>='100' and
            ' oznaka<='200' and aktiven<>0 order by oznaka.
            strsql = "Select * from sifzaposleni where 1=1 "

            If Zap0.Text > " " Then
                strsql = "Select * from sifzaposleni where oznaka='" & Replace(Zap0.Text, "'", "''") & "'"
            End If
            If Zap1.Text > " " Then
                strsql = "Select * from sifzaposleni where oznaka>='" & Replace(Zap0.Text, "'", "''") & "'"
                strsql = strsql & " and oznaka<='" & Replace(Zap1.Text, "'", "''") & "'"
            End If
            strsql = strsql & " and aktiven<>0 order by oznaka"
            rst = WNDATA.getdt(WNDATA.ocnod, strsql)
            If Not IsNothing(rst) Then
                SetHourglass()
                m_Frmstatus = New Frmstatus(rst)

                m_Frmstatus.Text = "Obračun " & TABELABindingSource.Current("datumo")
                m_Frmstatus.Show()
                ' The loop ends at the last employee or when STAcancel is set; DoEvents keeps the
                ' windows responsive between employees.
                While Not m_Frmstatus.EOF And Not STAcancel

                    cnt = cnt + 1
                    rowdel = CType(m_Frmstatus.RSBS.Current, DataRowView)
                    m_Frmstatus.Label1.Text = "Zaposleni:" & rowdel.Item("oznaka")
                    Application.DoEvents()
                    If CheckPreveri.Checked Then
                        preverba_pogojev(rowdel)
                    End If


                    'ponastavitev storno obračuna in delavca
                    stornodelavec(rowdel)

                    ' resp is cleared for each employee and read after OBRAC_VPJU as the gate for
                    ' the later steps, so a previous employee's result never applies.
                    resp = False
                    ' Type "N" skips the whole calculation block, but obrac_dodatkov below still
                    ' runs for it.
                    If Fnc(TABELABindingSource.Current("tip")) <> "N" Then


                        Call izrac_pretmes_JU(rowdel)


                        Call OBRAC_VPJU(rowdel, resp)
                        ' Both values are cleared per employee before the later routines fill
                        ' them; they are read in the special-allowance check further down.
                        soolajsave = False
                        sumposebnaolajsava = 0
                        If resp Then
                            ' With JEjavnauprava the supplement goes through obracun_DM_DOD,
                            ' otherwise through obracun_DOD.
                            If dodatek_do_minimalne And JEjavnauprava Then
                                Call obracun_DM_DOD(rowdel)
                            ElseIf dodatek_do_minimalne Then ' narejen popravek da se DOD obračuna brez pokojninskih odtegljajev
                                Call obracun_DOD(rowdel)
                            End If

                            If razlika_do_minimalne Then
                                Call obracun_MIN(rowdel)
                            End If
                            ' Pension is calculated only for type "P" with odtegljaji "D"; outside
                            ' JEjavnauprava the employee's pokzavarovan must also be "D".
                            If JEjavnauprava Then
                                If Fnc(TABELABindingSource.Current("TIP")) = "P" And Fnc(TABELABindingSource.Current("odtegljaji")) = "D" Then
                                    Call obrac_pokojninsko(rowdel)
                                End If

                            Else
                                If Fnc(TABELABindingSource.Current("TIP")) = "P" And Fnc(rowdel("pokzavarovan")) = "D" And Fnc(TABELABindingSource.Current("odtegljaji")) = "D" Then
                                    Call izracun_pok(rowdel)
                                End If

                            End If


                            ' Contributions run before tax, after the gross items and pension
                            ' above.
                            Call obrac_prisp(rowdel)
                            Call obrac_davka(rowdel)

                        End If
                    End If
                    Call obrac_dodatkov(rowdel)

                    If Not Fnc(TABELABindingSource.Current("tip")) = "N" Then
                        ' Normal deductions need odtegljaji "D", a true resp and mbrutoosnova
                        ' above zero; otherwise, under JEjavnauprava, they run with True only when
                        ' opis contains "PORAČUN".
                        If Fnc(TABELABindingSource.Current("odtegljaji")) = "D" AndAlso resp <> False AndAlso mbrutoosnova > 0 Then

                            Call obrac_odtegljajev(rowdel, False)
                        ElseIf resp AndAlso JEjavnauprava Then

                            If InStr(Fnc(TABELABindingSource.Current("opis")), "PORAČUN") > 0 Then
                                Call obrac_odtegljajev(rowdel, True)
                            End If
                        End If

                        If JEjavnauprava Then

                            Call obrac_neto(rowdel)

                        End If
                        ' After the VDC entries are written, their sum for this employee and date
                        ' is compared with sumposebnaolajsava; a gap above 0.5 only warns. For
                        ' example 120.00 against 120.40 passes, while 121.00 warns.
                        If soolajsave Then
                            Call Testnoviholajsav()
                            Call obrac_VDC(rowdel, CDate(TABELABindingSource.Current("datumo")))

                            Dim vsotavdc As Decimal = 0
                            If WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select sum(znesek) from prometvdc where delavec=@delavec and datumo=@datumo", New Object() {rowdel("oznaka"), TABELABindingSource.Current("datumo")}), vsotavdc) Then
                                If Math.Abs(sumposebnaolajsava - vsotavdc) > 0.5 Then
                                    MsgBox("Seštevek olajšav po vzdrževanih družinskih članih: " & Str(vsotavdc) & " se razlikuje od zneska posebne olajšave delavca: " & Str(sumposebnaolajsava) & ". Preveri vzdrževane družinske člane!", MsgBoxStyle.Critical, "Napaka")

                                End If

                            End If
                        End If
                    End If


                    ' Advancing the status window's position is what moves the loop on to the next
                    ' employee and eventually makes EOF true.
                    m_Frmstatus.movenext()
                End While
                ' The cursor is restored, and the status window is disposed unless it is already
                ' disposed.
                Setnormal()
                If Not m_Frmstatus.IsDisposed Then
                    m_Frmstatus.Dispose()
                End If
            End If

            ' Setting the status to a space leaves the calculation unlocked, since only "Z" blocks
            ' it at the top.
            TABELABindingSource.Current("Status") = " "
            TABELABindingSource.Current("uporabnik") = m_userlog
            TABELABindingSource.Current("datum_spremembe") = Now

            TABELABindingSource.EndEdit()

            ' cnt counts every employee visited, including those skipped by type "N" or a false
            ' resp.
            MsgBox("Število obračunanih:" & Str(cnt), , "Opravilo je končano")

        End If


    End Sub


End Class
