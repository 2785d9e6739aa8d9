' Groups prometvp rows by worker and sums their values and hours into totals, then builds a
' DataTable from those totals. Each total is also placed into numbered slots, which end up in
' columns A001–A028. A first pass over all rows matching par1 produces a summary row and TIP-coded
' rows. When ChkPod is checked, a second pass repeats the same grouping for each distinct strm and
' appends one row per strm, tagged with maticna. The radio buttons decide which slot range
' receives the amounts, and the form values Stur, Stdel, minznesek and ChkAjpesZbir supply
' divisors and fixed amounts. Both passes need the rows ordered by delavec and share the
' ZneskiParts array, which is cleared after each copy.
Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    Public Function sestaviRSAJPES() As DataTable
        ' ZneskiParts is an untyped Object array used at indexes 1 to 28. A slot still holding
        ' Nothing is skipped when slots are copied into the A columns, so those columns keep
        ' DBNull.
        Dim ZneskiParts(30)
        ' Firma counts workers with positive counted hours, and Zaostala counts workers who had
        ' any ure_proc "N" hours. Both are whole-pass totals.
        Dim Firma As Decimal = 0
        Dim Zaostala As Decimal = 0
        Dim i As Long
        Dim konecbranja As Boolean
        Dim akt As Boolean
        Dim dtpog As Date
        Dim pog As String
        Dim RSVP As DataRow
        Dim RSP As Data.DataTable
        Dim RE As DataRow
        Dim delavec As String
        Dim prejvbruto As Decimal
        Dim pdrugidel As Decimal
        Dim vaktivnost As Decimal
        Dim neaktivnost As Decimal
        Dim placano As Decimal
        Dim mzaposleni As Decimal
        Dim mprisotni As Decimal
        Dim mprejvbruto As Decimal
        Dim maktivnego As Decimal
        Dim postav As Decimal
        Dim pvredoc As Decimal
        Dim minbruto As Decimal
        Dim mminbruto As Decimal
        Dim mzaposleniS As Decimal
        Dim mprisotniS As Decimal
        Dim mprejvbrutoS As Decimal
        Dim placaBruto As Decimal
        Dim zaposleni As Boolean
        Dim kosovnibrutoS2 As Decimal
        Dim LMBruto As Decimal
        Dim PPPM As Decimal
        Dim strSql As String
        Dim DRDEL As DataRow
        Dim DRE As DataRow
        Dim eRS As DataRow
        Dim RSP1 As DataRow
        Dim RSP2 As DataRow
        Dim TP As DataTable

        Dim ure_bruto As Decimal
        Dim ure_neto As Decimal
        Dim vno As Decimal
        Dim ZR_NOVI As Decimal
        Dim ZR_STARI As Decimal
        ure_bruto = 0
        ure_neto = 0
        vno = 0
        ZR_NOVI = 0
        ZR_STARI = 0
        PPPM = 0
        delavec = ""
        ' dt is created anew on every call, so the returned table holds only this run's rows.
        ' Columns A001–A028 match ZneskiParts slots 1 to 28 by zero-padded index.
        dt = New DataTable("TABELA0")
        vbmir.SetHourglass()
        dt.Columns.Add("Tip", Type.GetType("System.Int32"))
        dt.Columns.Add("besedilo", Type.GetType("System.String"))
        dt.Columns.Add("znesek", Type.GetType("System.Decimal"))
        dt.Columns.Add("A001", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A002", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A003", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A004", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A005", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A006", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A007", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A008", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A009", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A010", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A011", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A012", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A013", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A014", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A015", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A016", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A017", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A018", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A019", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A020", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A021", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A022", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A023", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A024", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A025", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A026", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A027", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("A028", System.Type.GetType("System.Decimal"))
        dt.Columns.Add("maticna", Type.GetType("System.String"))
        ' The ordering by delavec is required. The grouping loops below treat each run of equal
        ' DELAVEC values as one worker, so rows of one worker that were not adjacent would form
        ' separate groups.
        strSql = "Select datumo,vrednost,vp,delavec,ur from prometvp where " + par1 + " order by delavec "
        RSP = WNDATA.getdt(WNDATA.ocnod, strSql)
        DRDEL = Nothing
        RSVP = Nothing
        eRS = Nothing
        ' With no rows the loop is skipped, but the rows below are still built, from totals that
        ' were never added to.
        If RSP.Rows.Count > 0 Then
            i = 0
            konecbranja = False
            Do While Not konecbranja
                RE = RSP.Rows(i)
                ' A worker is looked up by oznaka in sifzaposleni. In this pass it counts only
                ' when found, flagged aktiven, and flagged none of detasiran, drugidelodajalec or
                ' javnadela; otherwise its whole run of rows is skipped.
                zaposleni = WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("select * from sifzaposleni where oznaka=@oznaka", RE("DELAVEC")), DRDEL)
                If zaposleni Then
                    akt = vbmir.Fnb(DRDEL("aktiven")) And Not vbmir.Fnb(DRDEL("detasiran")) And Not vbmir.Fnb(DRDEL("drugidelodajalec")) And Not vbmir.Fnb(DRDEL("javnadela"))
                Else
                    akt = False
                End If
                If akt Then
                    ' zaposleni dl je aktiven
                    pog = RE("DELAVEC")
                    dtpog = RE("datumo")

                    ' Per-worker accumulators are reset here. pdrugidel and vaktivnost are not
                    ' reset, so they sum over every counted worker of the pass.
                    postav = 0
                    pvredoc = 0
                    mzaposleni = 0
                    mprisotni = 0
                    prejvbruto = 0
                    neaktivnost = 0
                    mprejvbruto = 0

                    ' Consumes consecutive rows of the same worker. The loop ends either on a new
                    ' DELAVEC, leaving RE on that worker's first row for the outer loop, or
                    ' through Exit Do at the last row with konecbranja set.
                    Do While RE("DELAVEC") = pog

                        ' The worker's Pog decides the bucket: "K" workers feed postav, pvredoc
                        ' and prejvbruto, and all others feed mzaposleni, mprisotni and
                        ' mprejvbruto. The value is added before the vp lookup, so it counts even
                        ' when no vp entry is found.
                        If vbmir.Fnc(DRDEL("Pog")) = "K" Then
                            ' knjig,ublag
                            postav = postav + vbmir.Fn(RE("vrednost"))
                            If OD.NajdivVP(RSVP, RE("vp")) Then
                                ' velja dela praznike tako da se mi ne gleda  podatka dela praznike

                                If vbmir.Fnc(RSVP("TIP")) <> "D" And vbmir.Fnc(RSVP("ure_proc")) <> "N" And vbmir.Fnc(RSVP("TIP")) <> "I" And vbmir.Fnc(RSVP("TIP")) <> "F" Then
                                    pvredoc = pvredoc + vbmir.Fn(RE("ur"))
                                End If
                                If vbmir.Fnc(RSVP("TIP")) = "I" Or vbmir.Fnc(RSVP("TIP")) = "F" Then
                                    ' dnev,praz
                                    prejvbruto = prejvbruto + vbmir.Fn(RE("vrednost"))
                                End If
                                ' ure_proc "N" rows add their value to pdrugidel and their hours
                                ' both to the pass total vaktivnost and to this worker's
                                ' neaktivnost, which later counts the worker in Zaostala.
                                If vbmir.Fnc(RSVP("ure_proc")) = "N" Then
                                    pdrugidel = pdrugidel + vbmir.Fn(RE("vrednost"))

                                    vaktivnost = vaktivnost + vbmir.Fn(RE("ur"))
                                    neaktivnost = neaktivnost + vbmir.Fn(RE("ur"))
                                End If
                            End If
                        Else
                            ' prisot OD itd.za posamezno vp 
                            mzaposleni = mzaposleni + vbmir.Fn(RE("vrednost"))

                            If OD.NajdivVP(RSVP, RE("vp")) Then
                                ' Same classification as the "K" branch, but into the second set
                                ' of accumulators, so the two groups stay apart until LMBruto
                                ' combines them.
                                If vbmir.Fnc(RSVP("TIP")) <> "D" And vbmir.Fnc(RSVP("ure_proc")) <> "N" And vbmir.Fnc(RSVP("TIP")) <> "I" And vbmir.Fnc(RSVP("TIP")) <> "F" Then
                                    mprisotni = mprisotni + vbmir.Fn(RE("ur"))
                                End If
                                If vbmir.Fnc(RSVP("TIP")) = "I" Or vbmir.Fnc(RSVP("TIP")) = "F" Then
                                    mprejvbruto = mprejvbruto + vbmir.Fn(RE("vrednost"))
                                End If
                                If vbmir.Fnc(RSVP("ure_proc")) = "N" Then
                                    pdrugidel = pdrugidel + vbmir.Fn(RE("vrednost"))

                                    vaktivnost = vaktivnost + vbmir.Fn(RE("ur"))
                                    neaktivnost = neaktivnost + vbmir.Fn(RE("ur"))
                                End If


                            End If

                        End If
                        ' AND/OR odsotnosti za posamezno vp NE

                        i = i + 1
                        ' Running out of rows inside a group sets konecbranja, which also ends the
                        ' outer loop once this worker's totals are added below.
                        If i >= RSP.Rows.Count Then
                            konecbranja = True
                            Exit Do
                        End If
                        RE = RSP.Rows(i)
                    Loop
                    ure_bruto = 0
                    ure_neto = 0

                    ' The divisor for turning hours into ratios is chosen in this order. The enote
                    ' row named by usposobljenost gives fond_ur when it is positive, else Stur is
                    ' used. Without a matching enote row, ChkAjpesZbir selects pppm, else Stur is
                    ' used. A zero divisor in the chosen branch leaves both ratios at 0, and the
                    ' pppm branch has no Stur fallback. Example: pvredoc 87 with fond_ur 174 gives
                    ' ure_bruto 0.5.
                    If Not vbmir.IsnullE(DRDEL("usposobljenost")) AndAlso WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("select * from enote where sifra=@sifra", vbmir.Fnc(DRDEL("usposobljenost"))), eRS) Then
                        If vbmir.Fn(eRS("fond_ur")) > 0 Then
                            ' Per-worker ratios are kept to 8 places here; their sum is rounded to
                            ' 2 places only once, after the loop.
                            ure_bruto = Math.Round(pvredoc / vbmir.Fn(eRS("fond_ur")), 8)
                            ure_neto = Math.Round(mprisotni / vbmir.Fn(eRS("fond_ur")), 8)
                        ElseIf Stur.Value <> 0 Then
                            ure_bruto = Math.Round(pvredoc / Stur.Value, 8)
                            ure_neto = Math.Round(mprisotni / Stur.Value, 8)
                        End If
                    ElseIf ChkAjpesZbir.Checked Then
                        ' The date comes from dtpog, so a worker whose rows span several dates is
                        ' divided by the pppm of the first row's date only.
                        WNDATA.Najdiv(WNDATA.ocnod, "select pppm from datumobr where datumo=" & WNDATA.sqlDatevalue(WNDATA.ocnod, dtpog), PPPM)
                        If vbmir.Fn(PPPM) > 0 Then
                            ure_bruto = Math.Round(pvredoc / PPPM, 8)
                            ure_neto = Math.Round(mprisotni / PPPM, 8)
                        End If
                    ElseIf Stur.Value <> 0 Then
                        ure_bruto = Math.Round(pvredoc / Stur.Value, 8)
                        ure_neto = Math.Round(mprisotni / Stur.Value, 8)
                    End If
                    ' Worker sums fold into pass totals. mminbruto and minbruto take the "K"
                    ' workers' value and I/F value, while mzaposleniS and mprejvbrutoS take the
                    ' same two amounts for the other workers.
                    mminbruto = mminbruto + postav
                    maktivnego = maktivnego + pvredoc
                    minbruto = minbruto + prejvbruto
                    mzaposleniS = mzaposleniS + mzaposleni
                    mprisotniS = mprisotniS + mprisotni
                    mprejvbrutoS = mprejvbrutoS + mprejvbruto
                    placaBruto = placaBruto + ure_bruto
                    placano = placano + ure_neto
                    If neaktivnost > 0 Then Zaostala = Zaostala + 1
                    ' prispevki and neplacano are summed from this worker's prometp rows of tip 1
                    ' or 5, under the same par1 filter.
                    strSql = "Select sum(vrednost) as prispevki, sum(neplacano) as neplacano from prometp where (tip='1' or tip='5') and delavec='" & pog & "' and " & par1
                    DRE = WNDATA.getDR(WNDATA.ocnod, strSql)
                    kosovnibrutoS2 = mzaposleni + postav
                    ' LMBruto is the worker's value without I/F amounts, and ZR_NOVI is the share
                    ' of prispevki plus neplacano in proportion LMBruto / kosovnibrutoS2. Example:
                    ' mzaposleni 1000, mprejvbruto 200 and postav 0 give 800/1000. With prispevki
                    ' plus neplacano of 300, ZR_NOVI is 240 and ZR_STARI is 560, which is added to
                    ' vno.
                    LMBruto = mzaposleni - mprejvbruto + (postav - prejvbruto)
                    ' A worker whose total value is zero or negative gets no share, which also
                    ' keeps the division from reaching zero.
                    If kosovnibrutoS2 > 0 Then
                        ZR_NOVI = (vbmir.Fn(DRE("prispevki")) + vbmir.Fn(DRE("neplacano"))) * (LMBruto / kosovnibrutoS2)
                    Else
                        ZR_NOVI = 0
                    End If
                    ZR_STARI = LMBruto - ZR_NOVI
                    vno = vno + ZR_STARI
                    ' A worker whose rows are all D, I, F or "N" adds no counted hours and is
                    ' therefore not counted in Firma.
                    If (pvredoc + mprisotni) > 0 Then
                        Firma = Firma + 1
                    End If
                Else

                    ' Skipped workers are still consumed row by row so that i lands on the next
                    ' worker's first row. konecbranja stops both loops at the end of the data.
                    delavec = RE("DELAVEC")
                    Do While (Not konecbranja) And RE("DELAVEC") = delavec
                        i = i + 1
                        If i >= RSP.Rows.Count Then
                            konecbranja = True
                            Exit Do
                        End If
                        RE = RSP.Rows(i)

                    Loop

                End If
                ' naprej z naslednjim dl
            Loop

        End If
        ' Subtracting 0.001 before rounding to 2 places pushes exact midpoints down. For example,
        ' 3.135 becomes 3.134 and rounds to 3.13, where Math.Round alone, which rounds to even,
        ' would give 3.14.
        placaBruto = Math.Round(placaBruto - 0.001, 2)
        placano = Math.Round(placano - 0.001, 2)
        ' This first added row is dt.Rows(0), which later receives the A001–A028 values for the
        ' whole pass.
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 1
        RS("znesek") = placaBruto
        RS.EndEdit()
        ' 5 letos
        If RadioButtonPlaca.Checked Then
            ZneskiParts(5) = RS("znesek")
            ZneskiParts(4) = RS("znesek")
        ElseIf RadioButtonZaostala.Checked Then
            ZneskiParts(15) = RS("znesek")
            ZneskiParts(14) = RS("znesek")
        Else


            ZneskiParts(22) = RS("znesek")
            ZneskiParts(21) = RS("znesek")

        End If
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 2
        ' "K" workers' value minus their I/F value, rounded to whole units.
        RS("znesek") = vbmir.Round(mminbruto - minbruto, 0)
        RS.EndEdit()

        If RadioButtonPlaca.Checked Then
            ZneskiParts(1) = RS("znesek")
            ZneskiParts(2) = RS("znesek")
        ElseIf RadioButtonZaostala.Checked Then
            ZneskiParts(11) = RS("znesek")
            ZneskiParts(12) = RS("znesek")
        Else


            ZneskiParts(18) = RS("znesek")
            ZneskiParts(19) = RS("znesek")
        End If
        RS.EndEdit()
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 3
        ' minznesek and Stdel are form inputs copied with rounding only, and they reach slots 7
        ' and 8 only under RadioButtonPlaca.
        RS("znesek") = vbmir.Round(minznesek.Value, 0)
        RS.EndEdit()
        ' 7 letos
        If RadioButtonPlaca.Checked Then
            ZneskiParts(7) = RS("znesek")

        End If

        'STDEL
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 4
        RS("znesek") = vbmir.Round(Stdel.Value, 2)
        RS.EndEdit()
        ' 8 letos
        If RadioButtonPlaca.Checked Then
            ZneskiParts(8) = RS("znesek")

        End If
        'PLACAN NETO
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 5
        RS("znesek") = placano
        RS.EndEdit()
        If RadioButtonPlaca.Checked Then
            ' Slot 4 becomes placaBruto plus placano; for example, 12.50 and 10.25 give 22.75.
            ' Slots 5 and 6 keep each part alone.
            ZneskiParts(4) = ZneskiParts(4) + RS("znesek")
            ZneskiParts(6) = RS("znesek")

        ElseIf RadioButtonZaostala.Checked Then
            ZneskiParts(14) = ZneskiParts(14) + RS("znesek")
            ZneskiParts(16) = RS("znesek")
        Else


            ZneskiParts(21) = ZneskiParts(21) + RS("znesek")
            ZneskiParts(23) = RS("znesek")

        End If
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 6
        RS("znesek") = vbmir.Round(mzaposleniS - mprejvbrutoS, 0)
        RS.EndEdit()
        If RadioButtonPlaca.Checked Then

            ' Slot 1 adds the other workers' amount to the "K" amount already in it: 5000 in slot
            ' 2 and 12000 in slot 3 give 17000.
            ZneskiParts(1) = ZneskiParts(1) + RS("znesek")
            ZneskiParts(3) = RS("znesek")

        ElseIf RadioButtonZaostala.Checked Then
            ZneskiParts(11) = ZneskiParts(11) + RS("znesek")
            ZneskiParts(13) = RS("znesek")
        Else


            ZneskiParts(18) = ZneskiParts(18) + RS("znesek")
            ZneskiParts(20) = RS("znesek")

        End If
        RS = dt.NewRow()
        dt.Rows.Add(RS)
        RS("TIP") = 7
        RS("znesek") = vbmir.Round(pdrugidel, 0)
        RS.EndEdit()
        ' pdrugidel goes only to slot 9 or slot 17; the third choice has no slot for it.
        If RadioButtonPlaca.Checked Then
            ZneskiParts(9) = RS("znesek")

        Else
            If RadioButtonZaostala.Checked Then
                ZneskiParts(17) = RS("znesek")
            End If

        End If
        ' Slots 24 to 26 take vno, Firma and Zaostala whichever radio button is set.
        RS("TIP") = 8
        RS("znesek") = vbmir.Round(vno, 0)
        RS.EndEdit()
        ' 24 letos
        ZneskiParts(24) = RS("znesek")

        RS("TIP") = 9
        RS("znesek") = vbmir.Round(Firma, 0)
        RS.EndEdit()
        ' 25 letos
        ZneskiParts(25) = RS("znesek")

        RS("TIP") = 10
        RS("znesek") = vbmir.Round(Zaostala, 0)
        RS.EndEdit()
        ' 26 letos
        ZneskiParts(26) = RS("znesek")
        'KBK
        RS("TIP") = 11
        ' Slot 27 adds the "K" workers' counted hours, the other workers' counted hours and all
        ' "N" hours. Slot 28 holds the "N" hours alone.
        RS("znesek") = vbmir.Round(maktivnego + mprisotniS + vaktivnost, 0)
        RS.EndEdit()
        ZneskiParts(27) = RS("znesek")
        RS("TIP") = 12
        RS("znesek") = vbmir.Round(vaktivnost, 0)
        RS.EndEdit()
        ZneskiParts(28) = RS("znesek")

        ' The slot values go into the first row, and each slot is then set to 0 rather than
        ' Nothing. In the ChkPod rows below every A column is therefore written, with 0 where the
        ' chosen branch fills nothing, while this row keeps DBNull in those columns.
        RS = dt.Rows(0)
        For i = 1 To 28

            If Not IsNothing(ZneskiParts(i)) Then
                ' The column name is "A" followed by the index left-padded to three characters
                ' with "0"; for example, 7 gives A007. Trim removes the leading space that Str
                ' adds.
                RS("A" & vbmir.PADL(Trim(Str(i)), 3, "0")) = ZneskiParts(i)
            End If
            ZneskiParts(i) = 0

        Next i
        RS.EndEdit()
        ' For each distinct strm in sifzaposleni the grouping is repeated on prometvp rows whose
        ' nalog equals that strm. Every pass total, including pdrugidel and vaktivnost, is reset
        ' per strm.
        If ChkPod.Checked Then
            strSql = "select distinct strm as strm from sifzaposleni "

            TP = WNDATA.getdt(WNDATA.ocnod, strSql)

            For Each RSP1 In TP.Rows
                minbruto = 0
                mminbruto = 0
                maktivnego = 0
                placano = 0
                placaBruto = 0
                Firma = 0
                vno = 0
                Zaostala = 0
                mprisotniS = 0
                mzaposleniS = 0
                mprejvbrutoS = 0
                pdrugidel = 0
                vaktivnost = 0

                ' No datumo column is selected here, and the divisor choice below has no pppm
                ' branch.
                strSql = "Select vrednost,vp,delavec,ur from prometvp where nalog='" & RSP1("strm") & "' and " & par1 & " order by delavec "
                RSP = WNDATA.getdt(WNDATA.ocnod, strSql)
                delavec = ""
                If RSP.Rows.Count > 0 Then

                    i = 0
                    konecbranja = False
                    Do While Not konecbranja
                        RE = RSP.Rows(i)
                        ' Unlike the first pass, every worker found in sifzaposleni is counted
                        ' here, whatever its aktiven and other flags.
                        zaposleni = WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("select * from sifzaposleni where oznaka=@oznaka", RE("DELAVEC")), DRDEL)
                        If zaposleni Then
                            delavec = RE("DELAVEC")

                            postav = 0
                            pvredoc = 0
                            mzaposleni = 0
                            mprisotni = 0
                            prejvbruto = 0
                            neaktivnost = 0
                            mprejvbruto = 0

                            Do While RE("DELAVEC") = delavec

                                If vbmir.Fnc(DRDEL("Pog")) = "K" Then
                                    ' knjig,ublag
                                    postav = postav + vbmir.Fn(RE("vrednost"))
                                    If OD.NajdivVP(RSVP, RE("vp")) Then
                                        ' velja dela praznike tako da se mi ne gleda  podatka dela praznike

                                        If vbmir.Fnc(RSVP("TIP")) <> "D" And vbmir.Fnc(RSVP("ure_proc")) <> "N" And vbmir.Fnc(RSVP("TIP")) <> "I" And vbmir.Fnc(RSVP("TIP")) <> "F" Then
                                            pvredoc = pvredoc + vbmir.Fn(RE("ur"))
                                        End If
                                        If vbmir.Fnc(RSVP("TIP")) = "I" Or vbmir.Fnc(RSVP("TIP")) = "F" Then
                                            ' dnev,praz
                                            prejvbruto = prejvbruto + vbmir.Fn(RE("vrednost"))
                                        End If
                                        If vbmir.Fnc(RSVP("ure_proc")) = "N" Then
                                            pdrugidel = pdrugidel + vbmir.Fn(RE("vrednost"))

                                            vaktivnost = vaktivnost + vbmir.Fn(RE("ur"))
                                            neaktivnost = neaktivnost + vbmir.Fn(RE("ur"))
                                        End If
                                    End If
                                Else
                                    ' prisot OD itd.za posamezno vp 
                                    mzaposleni = mzaposleni + vbmir.Fn(RE("vrednost"))

                                    If OD.NajdivVP(RSVP, RE("vp")) Then
                                        If vbmir.Fnc(RSVP("TIP")) <> "D" And vbmir.Fnc(RSVP("ure_proc")) <> "N" And vbmir.Fnc(RSVP("TIP")) <> "I" And vbmir.Fnc(RSVP("TIP")) <> "F" Then
                                            mprisotni = mprisotni + vbmir.Fn(RE("ur"))
                                        End If
                                        If vbmir.Fnc(RSVP("TIP")) = "I" Or vbmir.Fnc(RSVP("TIP")) = "F" Then
                                            mprejvbruto = mprejvbruto + vbmir.Fn(RE("vrednost"))
                                        End If
                                        If vbmir.Fnc(RSVP("ure_proc")) = "N" Then
                                            pdrugidel = pdrugidel + vbmir.Fn(RE("vrednost"))

                                            vaktivnost = vaktivnost + vbmir.Fn(RE("ur"))
                                            neaktivnost = neaktivnost + vbmir.Fn(RE("ur"))
                                        End If


                                    End If

                                End If
                                ' AND/OR odsotnosti za posamezno vp NE

                                i = i + 1
                                If i >= RSP.Rows.Count Then
                                    konecbranja = True
                                    Exit Do
                                End If
                                RE = RSP.Rows(i)
                            Loop
                        Else
                            ' Rows of a worker that is not found are skipped one at a time.
                            ' Continue Do re-enters the outer loop, which reloads RE from i and
                            ' leaves the totals untouched.
                            i = i + 1
                            If i >= RSP.Rows.Count Then
                                konecbranja = True

                            Else
                                RE = RSP.Rows(i)

                            End If
                            Continue Do

                        End If
                        ure_bruto = 0
                        ure_neto = 0
                        ' Same divisor choice as in the first pass, minus the ChkAjpesZbir branch.
                        ' Each worker's ratio is rounded to 2 places, so these sums can differ
                        ' slightly from the first pass's 8-place ratios rounded once.
                        If Not vbmir.IsnullE(DRDEL("usposobljenost")) AndAlso WNDATA.NajdivDR(WNDATA.ocnod, WNDATA.Sqlpar("select * from enote where sifra=@sifra", vbmir.Fnc(DRDEL("usposobljenost"))), eRS) Then
                            If vbmir.Fn(eRS("fond_ur")) > 0 Then
                                ure_bruto = vbmir.Round(pvredoc / vbmir.Fn(eRS("fond_ur")), 2)
                                ure_neto = vbmir.Round(mprisotni / vbmir.Fn(eRS("fond_ur")), 2)
                            ElseIf Stur.Value <> 0 Then
                                ure_bruto = vbmir.Round(pvredoc / Stur.Value, 2)
                                ure_neto = vbmir.Round(mprisotni / Stur.Value, 2)
                            End If

                        ElseIf Stur.Value <> 0 Then
                            ure_bruto = vbmir.Round(pvredoc / Stur.Value, 2)
                            ure_neto = vbmir.Round(mprisotni / Stur.Value, 2)

                        End If
                        mminbruto = mminbruto + postav
                        maktivnego = maktivnego + pvredoc
                        minbruto = minbruto + prejvbruto
                        mzaposleniS = mzaposleniS + mzaposleni
                        mprisotniS = mprisotniS + mprisotni
                        mprejvbrutoS = mprejvbrutoS + mprejvbruto
                        placaBruto = placaBruto + ure_bruto
                        placano = placano + ure_neto
                        If neaktivnost > 0 Then Zaostala = Zaostala + 1
                        strSql = "Select sum(vrednost) as prispevki, sum(neplacano) as neplacano from prometp where (tip='1' or tip='5') and delavec='" & delavec & "' and " & par1
                        DRE = WNDATA.getDR(WNDATA.ocnod, strSql)
                        kosovnibrutoS2 = mzaposleni + postav
                        LMBruto = mzaposleni - mprejvbruto + (postav - prejvbruto)
                        If kosovnibrutoS2 > 0 Then
                            ZR_NOVI = (vbmir.Fn(DRE("prispevki")) + vbmir.Fn(DRE("neplacano"))) * (LMBruto / kosovnibrutoS2)
                        Else
                            ZR_NOVI = 0
                        End If
                        ZR_STARI = LMBruto - ZR_NOVI
                        vno = vno + ZR_STARI
                        If (pvredoc + mprisotni) > 0 Then
                            Firma = Firma + 1
                        End If
                    Loop
                    ' Same slot mapping as for the summary row, filled directly from the strm
                    ' totals and without the 0.001 shift on placaBruto and placano.
                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(5) = placaBruto
                        ZneskiParts(4) = placaBruto
                    ElseIf RadioButtonZaostala.Checked Then
                        ZneskiParts(15) = placaBruto
                        ZneskiParts(14) = placaBruto
                    Else


                        ZneskiParts(22) = placaBruto
                        ZneskiParts(21) = placaBruto

                    End If

                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(1) = vbmir.Round(mminbruto - minbruto, 0)
                        ZneskiParts(2) = vbmir.Round(mminbruto - minbruto, 0)
                    ElseIf RadioButtonZaostala.Checked Then
                        ZneskiParts(11) = vbmir.Round(mminbruto - minbruto, 0)
                        ZneskiParts(12) = vbmir.Round(mminbruto - minbruto, 0)
                    Else


                        ZneskiParts(18) = vbmir.Round(mminbruto - minbruto, 0)
                        ZneskiParts(19) = vbmir.Round(mminbruto - minbruto, 0)
                    End If
                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(7) = vbmir.Round(minznesek.Value, 0)

                    End If
                    ' Stdel
                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(8) = vbmir.Round(Stdel.Value, 2)

                    End If


                    'PLACANO

                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(4) = ZneskiParts(4) + placano
                        ZneskiParts(6) = placano

                    ElseIf RadioButtonZaostala.Checked Then
                        ZneskiParts(14) = ZneskiParts(14) + placano
                        ZneskiParts(16) = placano
                    Else


                        ZneskiParts(21) = ZneskiParts(21) + placano
                        ZneskiParts(23) = placano

                    End If

                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(1) = ZneskiParts(1) + vbmir.Round(mzaposleniS - mprejvbrutoS, 0)
                        ZneskiParts(3) = vbmir.Round(mzaposleniS - mprejvbrutoS, 0)

                    ElseIf RadioButtonZaostala.Checked Then
                        ZneskiParts(11) = ZneskiParts(11) + vbmir.Round(mzaposleniS - mprejvbrutoS, 0)
                        ZneskiParts(13) = vbmir.Round(mzaposleniS - mprejvbrutoS, 0)
                    Else


                        ZneskiParts(18) = ZneskiParts(18) + vbmir.Round(mzaposleniS - mprejvbrutoS, 0)
                        ZneskiParts(20) = vbmir.Round(mzaposleniS - mprejvbrutoS, 0)
                    End If

                    If RadioButtonPlaca.Checked Then
                        ZneskiParts(9) = vbmir.Round(pdrugidel, 0)

                    ElseIf RadioButtonZaostala.Checked Then
                        ZneskiParts(17) = vbmir.Round(pdrugidel, 0)

                    End If
                    ZneskiParts(24) = vbmir.Round(vno, 0)

                    ZneskiParts(25) = vbmir.Round(Firma, 0)
                    ZneskiParts(26) = vbmir.Round(Zaostala, 0)
                    'KBK
                    ZneskiParts(27) = vbmir.Round(maktivnego + mprisotniS + vaktivnost, 0)
                    ZneskiParts(28) = vbmir.Round(vaktivnost, 0)
                    ' A new row is appended for each strm that has matching prometvp rows; a strm
                    ' without rows adds nothing.
                    If dt.Rows.Count = 0 Then
                        RS = dt.NewRow()
                        dt.Rows.Add(RS)
                    Else

                        RS = dt.NewRow()
                        dt.Rows.Add(RS)

                    End If
                    For i = 1 To 28

                        If Not IsNothing(ZneskiParts(i)) Then
                            RS("A" & vbmir.PADL(Trim(Str(i)), 3, "0")) = ZneskiParts(i)
                        End If
                        ZneskiParts(i) = 0

                    Next i
                    RSP2 = Nothing
                    ' maticna is taken from izdelek of the nalogi row whose nalog equals the strm,
                    ' read over the ocnwis connection. If no such row is found, maticna stays
                    ' DBNull.
                    If WNDATA.NajdivDR(WNDATA.ocnwis, WNDATA.Sqlpar("Select * from nalogi where nalog=@NALOG ", RSP1("STRM")), RSP2) Then
                        RS("maticna") = vbmir.Fnc(RSP2("izdelek"))

                    End If
                    RS.EndEdit()
                End If
            Next
        End If
        ' The caller receives the summary row first, then the TIP-coded rows, then, when ChkPod is
        ' checked, one row per strm.
        Return dt
    End Function
End Class
