Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the posting table TABELA0 for the run in rsobracun from the deftem templates. Each
    ''' template sums its amounts per nalog, and some also post per employee.
    ''' </summary>
    Function sestaviRStem() As DataTable
        ' rpl, rr1 to rr10, rtem, rrnp and rpp serve only as For Each cursors over mdbknjDT. Each
        ' loop assigns its own variable before using it, so reusing one across templates carries
        ' no row from one template to the next.
        Dim rpl As DataRow
        Dim rtem As DataRow
        ' testsk_priztekaVP holds the name of the VP item table. It is spliced into the FROM and
        ' JOIN of templates 00–09, 81, 11 and 05, and into the per-employee subqueries of 05, 83
        ' and 13.
        Dim testsk_priztekaVP As String = ""
        ' testsk_priztekaP names the allowance table. Only templates 50–59 read it, for both their
        ' nalog sums and their per-employee rows.
        Dim testsk_priztekaP As String = ""
        ' testsk_priztekaPP holds the SQL text of the current query. It is assigned anew before
        ' each Getdt call, so no query text is carried from one template to the next.
        Dim testsk_priztekaPP As String = ""
        ' testsk_prisp1 holds the code that a "<>" oznaka excludes, after any PIZ mapping. The
        ' 30–39 loop does not use it and takes the code straight from oznaka instead.
        Dim testsk_prisp1 As String = ""
        ' testsk_prisp names the contribution table for templates 20–45, 84–99 and 14–29. The
        ' per-employee deduction subqueries always read prometp and ignore this name.
        Dim testsk_prisp As String = ""
        ' nadaljttekst records whether template 00 exists. Templates 03 and 01 read it so that
        ' items with M4='B', which 00 already posts, are not taken a second time.
        Dim nadaljttekst As Boolean
        ' znesu is the VP total of template 81 (R run) or 11 (other runs). Template 82 or 12
        ' reuses it as a debit, and template 83 or 13 uses it as the amount that contributions are
        ' subtracted from.
        Dim znesu As Decimal = 0
        ' skpl18 collects the nalog sums for template 05 only when no per-employee rows are
        ' wanted. It is local, so it starts at 0 on every call.
        Dim skpl18 As Decimal = 0
        ' skcrpi sums the svrednost of contribution lines. Templates 05, 83 and 13 subtract it, so
        ' it is reset just before each contribution loop that feeds them.
        Dim skcrpi As Decimal = 0
        ' nadaljelem records whether template 03 exists, and only template 01 reads it.
        Dim nadaljelem As Boolean
        ' posladm records whether template 07 exists. Only template 02 reads it, and both branches
        ' of the 07 test set it before that read.
        Dim posladm As Boolean
        ' pozneto sums sneto over the nalog groups of the current template. It matters only when
        ' that template's oznaka is N.
        Dim pozneto As Decimal = 0
        Dim rr1 As DataRow
        Dim rr2 As DataRow
        Dim rr3 As DataRow
        Dim rr8 As DataRow
        Dim rr6 As DataRow
        Dim rr10 As DataRow
        Dim rr4 As DataRow
        Dim rr7 As DataRow
        Dim rr9 As DataRow
        Dim rr5 As DataRow
        Dim fnajden As Boolean
        ' ddlelav holds the looped template code as text, for example "20", for the deftem lookup
        ' and the pisi_ calls.
        Dim ddlelav As String = ""
        Dim rrnp As DataRow
        Dim rpp As DataRow
        ' lvrsta counts through the numeric template codes. zadnjavrsta is the upper bound of the
        ' 14–29 Do loop, and that bound can move while the loop runs.
        Dim lvrsta As Integer
        Dim zadnjavrsta As Integer

        ' Each checkbox picks the table the sums come from: the strm-prefixed table when the
        ' proportional option is checked, the plain one otherwise. The names are spliced into the
        ' SQL texts below.
        If prispevkisorazmerno.Checked Then
            testsk_prisp = "strmprometp"
        Else
            testsk_prisp = "prometp"
        End If
        If dodatkisorazmerno.Checked Then
            testsk_priztekaP = "strmprometd"
        Else
            testsk_priztekaP = "prometd"
        End If
        If VPsorazmerno.Checked Then
            ' testsk_priztekaVP is shared by every VP-based template in all three run types, so
            ' this one checkbox switches all of them at once. Template 06 is the exception: it
            ' reads prometo whatever the checkbox says.
            testsk_priztekaVP = "strmprometVP"
        Else
            testsk_priztekaVP = "prometVP"
        End If

        sestaviRStem = Nothing

        ' dt is a form field: each call replaces the table, and the function returns that same
        ' instance.
        dt = New DataTable("TABELA0")

        Call SetHourglass()

        ' Every column except Datum gets a non-null DefaultValue, so a row that fills only some
        ' fields still holds empty strings and zero amounts in the others. This function adds no
        ' rows itself; whatever dt holds on return is added through the calls below.
        dt.Columns.Add("Zap", System.Type.GetType("System.String"))
        dt.Columns("Zap").DefaultValue = ""
        dt.Columns.Add("Sifra", System.Type.GetType("System.String"))
        dt.Columns("Sifra").DefaultValue = ""
        dt.Columns.Add("opis", System.Type.GetType("System.String"))
        dt.Columns("opis").DefaultValue = ""
        dt.Columns.Add("konto", System.Type.GetType("System.String"))
        dt.Columns("konto").DefaultValue = ""
        dt.Columns.Add("strm", System.Type.GetType("System.String"))
        dt.Columns("strm").DefaultValue = ""
        dt.Columns.Add("idepa", System.Type.GetType("System.String"))
        dt.Columns("idepa").DefaultValue = ""
        dt.Columns.Add("stevdok", System.Type.GetType("System.String"))
        dt.Columns("stevdok").DefaultValue = ""
        dt.Columns.Add("Breme", System.Type.GetType("System.Decimal"))
        ' Breme and Dobro are the debit and credit amounts. Their default of 0 keeps a row that is
        ' filled on only one side summable on the other side.
        dt.Columns("Breme").DefaultValue = 0
        dt.Columns.Add("Dobro", System.Type.GetType("System.Decimal"))
        dt.Columns("Dobro").DefaultValue = 0
        dt.Columns.Add("Datum", System.Type.GetType("System.DateTime"))
        dt.Columns("Datum").DefaultValue = Nothing

        fnajden = False
        ' TIP P builds templates 00–09 and 20–45, TIP R builds 81–99, and any other value builds
        ' 11–29 and 91–99. Each template is built only when its deftem row exists.
        If rsobracun.Item("TIP") = "P" Then
            'predujem
            If NajdivDR(ocnod, "select * from deftem where sifra='00'", rsttem) Then

                ' Marking 00 as present makes templates 03 and 01 leave out the M4='B' items that
                ' this template posts.
                nadaljttekst = True

                ' par1 is appended after the WHERE conditions of every query, so it must be empty
                ' or begin with a connective such as AND.
                testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto, max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O'  and tipobracuna<>'A' and vp.tip='N' and vp.m4='B' " & par1 & " group by nalog order by nalog"
                ' These totals are fields shared by all templates; every template starts them at
                ' zero before writing its rows and total.
                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                ' pozneto is reset per template, so the oznaka N replacement uses only this
                ' template's nalog groups.
                pozneto = 0
                ' Getdt fills mdbknjDT, a field shared by all templates. The loop below must
                ' finish reading it before the next template's Getdt call replaces it.
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                ' Each row is one nalog group carrying svrednost, sneto and snalog. Rows arrive in
                ' nalog order because of the ORDER BY.
                For Each rpl In mdbknjDT.Rows

                    Call pisi_strm("00", rpl, "03", Nothing)
                    ' For example, two nalog groups with sneto 1,200 and 800 give pozneto 2,000,
                    ' which becomes the credit total when oznaka is N.
                    pozneto = pozneto + Fn(rpl.Item("sneto"))
                Next
                ' For a template whose oznaka is N, the credit total is replaced by the summed net
                ' (sneto) of the nalog groups before the total is written.
                If Trim(Fnc(rsttem.Item("oznaka"))) = "N" Then
                    skupdobro = pozneto
                End If
                ' The template total is written after all its nalog rows, with the same two codes
                ' as pisi_strm. It reads the shared totals as the loop and the oznaka check left
                ' them.
                Call pisi_skupaj("00", "03")

            Else
                ' Without template 00, template 03 takes every tip N item. Template 01, if 03 is
                ' also missing, keeps the M4='B' items too.
                nadaljttekst = False
            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='03'", rsttem) Then

                ' Marking 03 as present makes template 01 leave out all tip N items, which 03
                ' posts (together with 00 when 00 exists).
                nadaljelem = True

                ' When template 00 exists it already took the M4='B' net items, so 03 excludes
                ' them; otherwise 03 takes every tip N item.
                If nadaljttekst Then
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and vp.tip='N' and vp.M4<>'B' " & par1 & " group by nalog order by nalog"
                Else
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and vp.tip='N' " & par1 & " group by nalog order by nalog"
                End If

                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                pozneto = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rpl In mdbknjDT.Rows

                    ' Template 03 is written with code "02", while 00 uses "03", 07 "04", 02 "05",
                    ' 09 "19", 04 "20" and 06 "29". The second argument therefore cannot be
                    ' derived from the template code.
                    Call pisi_strm("03", rpl, "02", Nothing)
                    pozneto = pozneto + Fn(rpl.Item("sneto"))
                Next
                If Trim(Fnc(rsttem.Item("oznaka"))) = "N" Then
                    skupdobro = pozneto
                End If
                Call pisi_skupaj("03", "02")

            Else
                ' With 03 missing, template 01 falls back to the nadaljttekst test below.
                nadaljelem = False

            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='01'", rsttem) Then

                If nadaljelem Then
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra " & _
                    " where status='O' and tipobracuna<>'A' and left(" & IIfIsNull(ocnod, "vp.dodatninaziv", "''") & ",2)<>'JD' and vp.tip<>'F' and vp.tip<>'I' and vp.tip<>'N' " & par1 & " group by nalog order by nalog"
                Else
                    If nadaljttekst Then
                        testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra " & _
                         " where status='O' and tipobracuna<>'A' and left(" & IIfIsNull(ocnod, "vp.dodatninaziv", "''") & ",2)<>'JD' and vp.tip<>'F' and vp.tip<>'I' and vp.M4<>'B' " & par1 & " group by nalog order by nalog"
                    Else

                        testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra " & _
                        " where status='O' and tipobracuna<>'A' and left(" & IIfIsNull(ocnod, "vp.dodatninaziv", "''") & ",2)<>'JD' and vp.tip<>'F' and vp.tip<>'I' " & par1 & " group by nalog order by nalog"

                    End If
                End If

                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                pozneto = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rpl In mdbknjDT.Rows

                    Call pisi_strm("01", rpl, "01", Nothing)
                    pozneto = pozneto + Fn(rpl.Item("sneto"))
                Next
                If Trim(Fnc(rsttem.Item("oznaka"))) = "N" Then
                    skupdobro = pozneto
                End If
                Call pisi_skupaj("01", "01")

            Else

                fnajden = True

            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='07'", rsttem) Then

                ' Marking 07 as present makes template 02 leave out the tip F, M4='B' items that
                ' this template posts.
                posladm = True

                ' Template 07 has no tipobracuna filter, so it also takes items whose tipobracuna
                ' is 'A'.
                testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and vp.tip='F' and vp.M4='B' " & par1 & " group by nalog order by nalog"
                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                pozneto = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rpl In mdbknjDT.Rows

                    Call pisi_strm("07", rpl, "04", Nothing)
                    pozneto = pozneto + Fn(rpl.Item("sneto"))
                Next
                If Trim(Fnc(rsttem.Item("oznaka"))) = "N" Then
                    skupdobro = pozneto
                End If
                Call pisi_skupaj("07", "04")

            Else

                ' Without template 07, template 02 takes every tip F item, including those with
                ' M4='B'.
                posladm = False

            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='02'", rsttem) Then

                If posladm Then
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra " & _
                             " where status='O' and ((vp.tip='F' and vp.M4<>'B') or vp.tip='I' or left(" & IIfIsNull(ocnod, "vp.dodatninaziv", "''") & ",2)='JD') " & par1 & " group by nalog order by nalog"
                Else
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,sum(neto) as sneto,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra " & _
                                " where status='O' and (vp.tip='F' or vp.tip='I' or left(" & IIfIsNull(ocnod, "vp.dodatninaziv", "''") & ",2)='JD') " & par1 & " group by nalog order by nalog"
                End If

                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                pozneto = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rpl In mdbknjDT.Rows

                    Call pisi_strm("02", rpl, "05", Nothing)
                    pozneto = pozneto + Fn(rpl.Item("sneto"))
                Next
                If Trim(Fnc(rsttem.Item("oznaka"))) = "N" Then
                    skupdobro = pozneto
                End If
                Call pisi_skupaj("02", "05")

            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='09'", rsttem) Then

                ' Template 09's query selects no sneto, so it has no pozneto sum and no oznaka N
                ' step.
                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                fnajden = True
                testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and (vp.tip='F' or vp.tip='I') " & par1 & " group by nalog order by nalog"
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rpl In mdbknjDT.Rows

                    Call pisi_strm("09", rpl, "19", Nothing)

                Next
                Call pisi_skupaj("09", "19")
            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='04'", rsttem) Then

                ' When 01 is missing or 09 exists, 04 excludes tip F and I. Otherwise it sums
                ' every item not of tipobracuna 'A'. For example, with 01 present and 09 absent,
                ' tip F items are summed both in 02 and in 04.
                If fnajden Then
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and tipobracuna<>'A' and vp.tip<>'F' and vp.tip<>'I' " & par1 & " group by nalog order by nalog"

                Else

                    testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"

                End If

                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rpl In mdbknjDT.Rows

                    Call pisi_strm("04", rpl, "20", Nothing)

                Next
                Call pisi_skupaj("04", "20")
            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='06'", rsttem) Then

                ' Template 06 reads prometo directly, so none of the three checkboxes change its
                ' source. It also has no vp join and no tip filter.
                testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from prometo where status='O' " & par1 & " group by nalog order by nalog"

                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rr1 In mdbknjDT.Rows

                    Call pisi_strm("06", rr1, "29", Nothing)
                    skcrpi = skcrpi + Fn(rr1.Item("svrednost"))

                Next
                ' Only the debit total is cleared before employee rows are written; the credit
                ' total from the nalog rows stays.
                If Podelavcih.Checked Then
                    skupbreme = 0
                    ' The inner join on sifzaposleni leaves out prometo rows whose delavec has no
                    ' match there. Such rows count in the nalog sums above but get no employee
                    ' row.
                    testsk_priztekaPP = "select * from prometo inner join sifzaposleni on prometo.delavec=sifzaposleni.oznaka  where status='O' " & par1 & " order by delavec"
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr10 In mdbknjDT.Rows

                        ' There is one call per prometo row, not per employee: an employee with
                        ' three prometo rows gets three calls, in delavec order.
                        Call pisi_delavec_vbreme(Fn(rr10.Item("vrednost")), rr10, "29", Nothing)

                    Next
                End If
                ' The 06 total is written after any employee rows. With Podelavcih checked, the
                ' debit total it reads starts from the zero set above rather than from the nalog
                ' rows.
                Call pisi_skupaj("06", "29")
            End If

            ' This clears the total gathered under template 06, so the deduction at template 05
            ' counts only contribution templates 20–29. The 20–29 loop must therefore stay after
            ' 06 and before 05.
            skcrpi = 0
            ' Every code from 20 to 29 is looked up. Each one found is written with second code
            ' "22" and adds to skcrpi.
            For lvrsta = 20 To 29
                ' Str gives non-negative numbers a leading space; Trim removes it so the code
                ' reads as, for example, "20" in the query.
                ddlelav = Trim(Str(lvrsta))
                ' Codes without a deftem row are skipped. rsttem is passed to this lookup, and its
                ' oznaka is read below.
                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then
                    ' The oznaka of a contribution template selects the rows. A value that is
                    ' empty or no higher than a space takes all rows of the listed tips. A value
                    ' starting with "<>" excludes the code in its last two characters. Any other
                    ' value matches that sifra exactly. For example, "<>05" posts every
                    ' contribution except sifra 05.
                    If Fnc(rsttem.Item("oznaka")) <= " " Then
                        ' A NULL neplacano counts as 0 inside the addition; otherwise
                        ' vrednost+NULL would be NULL and that row's value would drop out of the
                        ' sum.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano,max(nalog) as snalog from " & testsk_prisp & " where (tip='1' or tip='3') and status='O' and tipobracuna<>'A'  " & par1 & " group by nalog order by nalog"
                    ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                        ' The excluded code is the last two characters of the trimmed oznaka, so
                        ' "<>05" gives "05" and "<>PIZ" would give "IZ", which the next test
                        ' replaces. The "<>" test above checks the untrimmed oznaka, so an oznaka
                        ' with leading spaces falls to the exact-match branch, where it is
                        ' trimmed.
                        testsk_prisp1 = Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2)
                        ' An oznaka ending in PIZ is mapped to code 02 in the tip 1/3 loops and to
                        ' 06 in the tip 2/4 loops.
                        If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) = "PIZ" Then
                            testsk_prisp1 = "02"
                        End If

                        ' The code is spliced into the SQL with single quotes doubled, so it stays
                        ' inside the literal.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='1' or tip='3') and status='O' and tipobracuna<>'A'  and sifra<>'" & Replace(testsk_prisp1, "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    Else
                        ' The exact-match form has no tip filter. It takes the named sifra from
                        ' any tip, as long as tipobracuna is not 'A'.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where status='O' and tipobracuna<>'A'  and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    End If

                    ' All four totals are reset per template, so each contribution line's total
                    ' covers only its own query.
                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr5 In mdbknjDT.Rows
                        ' Contribution templates pass True as the last argument, while the VP
                        ' templates above pass Nothing.
                        Call pisi_strm(ddlelav, rr5, "22", True)
                        ' svrednost here already includes neplacano, so unpaid amounts also reduce
                        ' the credit of template 05.
                        skcrpi = skcrpi + Fn(rr5.Item("svrednost"))

                    Next
                    Call pisi_skupaj(ddlelav, "22")

                End If
            Next

            If NajdivDR(ocnod, "select * from deftem where sifra='05'", rsttem) Then
                ' With Podelavcih checked, 05 writes per-employee rows instead of a single total,
                ' and neither skcrpi nor skpl18 is used.
                If Podelavcih.Checked Then

                    ' Each employee's two amounts come from correlated subqueries, and par1 is
                    ' spliced into both of them. par1 must therefore name only columns present in
                    ' the VP table and in prometp. The outer query has no par1 filter; only
                    ' aktiven limits the list.
                    testsk_priztekaPP = "select oznaka, oznakaaop,priimek,ime,(SELECT sum(vrednost) from " & testsk_priztekaVP & " where status ='O' and delavec=sifzaposleni.oznaka " & par1 & ") as svrednost, (SELECT sum(vrednost+IIF(isnull(neplacano),0,neplacano)) from prometp where (tip='1' or tip='3' or tip='5')  and status='O' and delavec=sifzaposleni.oznaka " & par1 & ")  as pizvrednost  from sifzaposleni where aktiven<>0  "
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rrnp In mdbknjDT.Rows

                        ' Per employee, the posted amount is the employee's VP total less their
                        ' contributions of tip 1, 3 and 5. The deduction is always read from
                        ' prometp, whichever proportional option is set. Only employees with
                        ' aktiven<>0 are listed, and this branch writes no template total.
                        Call pisi_delavec(Fn(rrnp.Item("svrednost")) - Fn(rrnp.Item("pizvrednost")), rrnp, "05", "21")

                    Next

                Else

                    testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rtem In mdbknjDT.Rows

                        ' skpl18 is added to only here. Its final value is the grand total of this
                        ' query across all nalog groups.
                        skpl18 = skpl18 + Fn(rtem.Item("svrednost"))

                    Next
                    skupbreme = 0
                    ' The credit for template 05 is the summed VP value less the contributions of
                    ' 20–29. For example, 10,000 summed and 2,200 in contributions gives 7,800.
                    skupdobro = skpl18 - skcrpi
                    ' In this branch, 05 writes no nalog rows, only its total.
                    Call pisi_skupaj("05", "21")

                End If
            End If
            ' fnajden is reused with a new meaning: from here it records whether any template
            ' 40–45 exists. Its earlier value (template 01 missing or template 09 present) was
            ' already consumed by template 04.
            fnajden = False
            For lvrsta = 40 To 45
                ddlelav = Trim(Str(lvrsta))
                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then

                    ' fnajden is set for any template 40–45 found, whatever its oznaka.
                    fnajden = True

                    If Fnc(rsttem.Item("oznaka")) <= " " Then

                        ' Templates 40–45 take only contributions whose sk_prisp ends in 2, and
                        ' unlike 30–39 they do not filter on tipobracuna.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano  from " & testsk_prisp & " where (tip='2' or tip='4') and right(sk_prisp,1) ='2' and status='O' " & par1 & " group by nalog order by nalog"

                    ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                        testsk_prisp1 = Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2)
                        If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) = "PIZ" Then
                            testsk_prisp1 = "06"
                        End If

                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and right(sk_prisp,1)='2' and sifra<>'" & Replace(testsk_prisp1, "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    Else
                        ' Even the exact-match form keeps the tip 2/4 and sk_prisp filters, unlike
                        ' the exact-match form of 20–29.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and right(sk_prisp,1)='2' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    End If

                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr8 In mdbknjDT.Rows
                        ' Templates 30–45 pass Nothing as the second code, where 20–29 pass "22".
                        Call pisi_strm(ddlelav, rr8, Nothing, True)

                    Next
                    Call pisi_skupaj(ddlelav, Nothing)
                End If
            Next
            ' The 30–39 loop runs after 40–45 so that fnajden is settled before 30–39 choose their
            ' sk_prisp filter.
            For lvrsta = 30 To 39
                ddlelav = Trim(Str(lvrsta))

                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then
                    ' When a template 40–45 exists, those lines took the contributions whose
                    ' sk_prisp ends in 2, so 30–39 take only the rest. Without one, 30–39 take all
                    ' tip 2/4 contributions regardless of sk_prisp.
                    If fnajden Then
                        If Fnc(rsttem.Item("oznaka")) <= " " Then

                            testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and right(sk_prisp,1) <>'2' and status='O' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                        ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                            ' A "<>" oznaka that does not end in PIZ excludes its last two
                            ' characters directly, without going through testsk_prisp1.
                            If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) <> "PIZ" Then

                                testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and right(sk_prisp,1)<>'2' and sifra<>'" & Replace(Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2), "'", "''") & "' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                            Else
                                ' For a PIZ exclusion in 30–39, codes 06, 15 and 16 are all
                                ' excluded, not only 06.
                                testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and right(sk_prisp,1)<>'2' and (sifra<>'06' and sifra<>'15' and sifra<>'16') and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                            End If
                        Else
                            testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and right(sk_prisp,1)<>'2' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"

                        End If
                    Else
                        ' With no template 40–45, the same three oznaka forms apply, but the
                        ' sk_prisp test is dropped.
                        If Fnc(rsttem.Item("oznaka")) <= " " Then

                            testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                        ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                            If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) <> "PIZ" Then

                                testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and sifra<>'" & Replace(Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2), "'", "''") & "' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                            Else
                                testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and (sifra<>'06' and sifra<>'15' and sifra<>'16') and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                            End If
                        Else
                            testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog, sum(IIF(isnull(neplacano),0,neplacano)) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' and tipobracuna<>'A' " & par1 & " group by nalog order by nalog"
                        End If
                    End If

                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr6 In mdbknjDT.Rows
                        Call pisi_strm(ddlelav, rr6, Nothing, True)

                    Next
                    Call pisi_skupaj(ddlelav, Nothing)
                End If
            Next

        ElseIf rsobracun.Item("TIP") = "R" Then

            ' In an R run, template 81 sums the VP items and 82 repeats that sum as a debit. 84–90
            ' take tip 1/3 contributions, 83 posts the difference, and 91–99 take tip 2/4
            ' contributions.
            znesu = 0
            If NajdivDR(ocnod, "select * from deftem where sifra='81'", rsttem) Then

                ' Template 81 has no tip or tipobracuna filter: every status 'O' VP item joined to
                ' vp is summed.
                testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' " & par1 & " group by nalog order by nalog"
                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rr3 In mdbknjDT.Rows
                    Call pisi_strm("81", rr3, Nothing, Nothing)
                    ' For example, nalog sums of 3,000 and 2,000 give znesu 5,000, which 82
                    ' repeats and 83 subtracts from.
                    znesu = znesu + Fn(rr3.Item("svrednost"))
                Next
                Call pisi_skupaj("81", Nothing)
            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='82'", rsttem) Then
                ' Template 82 repeats template 81's total on the debit side. It relies on 81
                ' having run just above and posts 0 if 81 is missing.
                skupbreme = znesu : skupdobro = 0
                Call pisi_skupaj("82", Nothing)
            End If

            ' skcrpi is reset so that the 83 deduction counts only templates 84–90.
            skcrpi = 0
            For lvrsta = 84 To 90
                ddlelav = Trim(Str(lvrsta))
                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then
                    If Fnc(rsttem.Item("oznaka")) <= " " Then
                        ' The R-run contribution queries have no tipobracuna filter. sneplacano
                        ' here is a plain sum(neplacano); SQL SUM skips NULLs, so it differs from
                        ' the IIF form only when every neplacano in a nalog is NULL, and then it
                        ' gives NULL instead of 0.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='1' or tip='3') and status='O' " & par1 & " group by nalog order by nalog"
                    ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                        testsk_prisp1 = Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2)
                        If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) = "PIZ" Then
                            testsk_prisp1 = "02"
                        End If
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='1' or tip='3') and status='O' and sifra<>'" & Replace(testsk_prisp1, "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    Else
                        ' As in 20–29, the exact-match form has no tip filter, and here it has no
                        ' tipobracuna filter either.
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    End If

                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr5 In mdbknjDT.Rows
                        Call pisi_strm(ddlelav, rr5, Nothing, True)
                        ' Every code found in 84–90 adds its nalog sums to skcrpi for template 83.
                        skcrpi = skcrpi + Fn(rr5.Item("svrednost"))

                    Next
                    Call pisi_skupaj(ddlelav, Nothing)

                End If
            Next
            If NajdivDR(ocnod, "select * from deftem where sifra='83'", rsttem) Then
                ' With Podelavcih checked, 83 uses the same per-employee query as 05, passing "83"
                ' and Nothing, and writes no 83 total.
                If Podelavcih.Checked Then

                    testsk_priztekaPP = "select oznaka, oznakaaop,priimek,ime,(SELECT sum(vrednost) from " & testsk_priztekaVP & " where status ='O' and delavec=sifzaposleni.oznaka " & par1 & ") as svrednost, (SELECT sum(vrednost+IIF(isnull(neplacano),0,neplacano)) from prometp where (tip='1' or tip='3' or tip='5')  and status='O' and delavec=sifzaposleni.oznaka " & par1 & ") as pizvrednost from sifzaposleni where aktiven<>0 "
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)

                    For Each rr4 In mdbknjDT.Rows

                        Call pisi_delavec(Fn(rr4.Item("svrednost")) - Fn(rr4.Item("pizvrednost")), rr4, "83", Nothing)

                    Next

                Else
                    skupbreme = 0
                    ' The credit for 83 is the 81 total less the contributions of 84–90, so 81 and
                    ' the 84–90 loop must run first. For example, 5,000 less 1,100 gives 3,900. If
                    ' 81 is missing, znesu stays 0 and the result is the negated contribution sum.
                    skupdobro = znesu - skcrpi

                    Call pisi_skupaj("83", Nothing)

                End If

            End If

            ' Templates 91–99 do not add to skcrpi, and 83 is already written, so they leave the
            ' 83 credit unchanged.
            For lvrsta = 91 To 99
                ddlelav = Trim(Str(lvrsta))
                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then

                    If Fnc(rsttem.Item("oznaka")) <= " " Then
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' " & par1 & " group by nalog order by nalog"
                    ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                        testsk_prisp1 = Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2)
                        If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) = "PIZ" Then
                            testsk_prisp1 = "06"
                        End If

                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and sifra<>'" & Replace(testsk_prisp1, "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    Else

                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    End If

                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr9 In mdbknjDT.Rows
                        Call pisi_strm(ddlelav, rr9, Nothing, True)
                    Next
                    Call pisi_skupaj(ddlelav, Nothing)
                End If
            Next
        Else
            ' Any run type other than P and R follows the R layout with shifted codes: 11 for 81,
            ' 12 for 82, 13 for 83, and 14–29 for 84–90, followed by the same 91–99 loop.
            znesu = 0
            If NajdivDR(ocnod, "select * from deftem where sifra='11'", rsttem) Then

                testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaVP & " inner join vp on " & testsk_priztekaVP & ".vp=vp.sifra  where status='O' " & par1 & " group by nalog order by nalog"
                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)

                For Each rr3 In mdbknjDT.Rows
                    Call pisi_strm("11", rr3, Nothing, Nothing)
                    ' znesu sums the nalog totals of template 11 for use by 12 and 13.
                    znesu = znesu + Fn(rr3.Item("svrednost"))

                Next
                Call pisi_skupaj("11", Nothing)
            End If
            If NajdivDR(ocnod, "select * from deftem where sifra='12'", rsttem) Then
                ' Template 12 repeats template 11's total on the debit side and posts 0 if 11 is
                ' missing.
                skupbreme = znesu : skupdobro = 0
                Call pisi_skupaj("12", Nothing)
            End If

            ' This is a Do loop rather than a For loop because the upper bound zadnjavrsta can
            ' shrink while the loop runs.
            lvrsta = 14
            skcrpi = 0
            zadnjavrsta = 30
            Do While lvrsta < zadnjavrsta
                ddlelav = Trim(Str(lvrsta))
                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then
                    ' ddlelav is a string compared with an Integer, so VB converts it to a number.
                    ' The first template found among 14–19 lowers the bound to 20, so codes 20–29
                    ' are read only when none of 14–19 exist. For example, with template 15
                    ' defined the loop covers 14–19 and stops.
                    If ddlelav < 20 Then zadnjavrsta = 20
                    If Fnc(rsttem.Item("oznaka")) <= " " Then
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='1' or tip='3') and status='O' " & par1 & " group by nalog order by nalog"
                    ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                        testsk_prisp1 = Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2)
                        If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) = "PIZ" Then
                            testsk_prisp1 = "02"
                        End If

                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='1' or tip='3') and status='O' and sifra<>'" & Replace(testsk_prisp1, "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    Else
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"
                    End If

                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr7 In mdbknjDT.Rows
                        Call pisi_strm(ddlelav, rr7, Nothing, True)
                        ' Every code found in the 14–29 loop adds to skcrpi, which template 13
                        ' subtracts.
                        skcrpi = skcrpi + Fn(rr7.Item("svrednost"))

                    Next
                    Call pisi_skupaj(ddlelav, Nothing)
                End If
                ' lvrsta advances whether or not a template was found for the current code.
                lvrsta = lvrsta + 1
            Loop
            If NajdivDR(ocnod, "select * from deftem where sifra='13'", rsttem) Then
                ' With Podelavcih checked, 13 writes per-employee rows with codes "13" and
                ' Nothing, and no 13 total.
                If Podelavcih.Checked Then

                    testsk_priztekaPP = "select oznaka, oznakaaop,priimek,ime,(SELECT sum(vrednost) from " & testsk_priztekaVP & " where status ='O' and delavec=sifzaposleni.oznaka " & par1 & ") as svrednost, (SELECT sum(vrednost+IIF(isnull(neplacano),0,neplacano)) from prometp where (tip='1' or tip='3' or tip='5')  and status='O' and delavec=sifzaposleni.oznaka " & par1 & ") as pizvrednost from sifzaposleni where aktiven<>0 "
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rpp In mdbknjDT.Rows

                        Call pisi_delavec(Fn(rpp.Item("svrednost")) - Fn(rpp.Item("pizvrednost")), rpp, "13", Nothing)

                    Next

                Else
                    skupbreme = 0
                    ' This uses the same rule as 83: the total of 11 less the contributions summed
                    ' in the 14–29 loop.
                    skupdobro = znesu - skcrpi

                    Call pisi_skupaj("13", Nothing)

                End If

            End If

            ' This loop matches the R run's 91–99 loop, and its sums are not added to skcrpi.
            For lvrsta = 91 To 99
                ddlelav = Trim(Str(lvrsta))
                If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then

                    If Fnc(rsttem.Item("oznaka")) <= " " Then
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' " & par1 & " group by nalog order by nalog"
                    ElseIf Strings.Left(Fnc(rsttem.Item("oznaka")), 2) = "<>" Then
                        testsk_prisp1 = Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 2)
                        If Strings.Right(Trim(Fnc(rsttem.Item("oznaka"))), 3) = "PIZ" Then
                            testsk_prisp1 = "06"
                        End If

                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where (tip='2' or tip='4') and status='O' and sifra<>'" & Replace(testsk_prisp1, "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    Else
                        testsk_priztekaPP = "select sum(vrednost+IIF(isnull(neplacano),0,neplacano)) as svrednost,max(nalog) as snalog,  sum(neplacano) as sneplacano from " & testsk_prisp & " where status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"

                    End If

                    skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                    For Each rr9 In mdbknjDT.Rows

                        Call pisi_strm(ddlelav, rr9, Nothing, True)

                    Next
                    Call pisi_skupaj(ddlelav, Nothing)
                End If
            Next
        End If

        ' Allowance templates 50–59 are built for every run type, after the type-specific
        ' templates.
        For lvrsta = 50 To 59
            ddlelav = Trim(Str(lvrsta))
            If NajdivDR(ocnod, "select * from deftem where sifra='" & ddlelav & "'", rsttem) Then

                ' Allowance templates have only two oznaka forms: blank takes every allowance, and
                ' anything else is an exact sifra. There is no "<>" form here, so "<>05" would be
                ' matched literally as sifra "<>05".
                If Fnc(rsttem.Item("oznaka")) <= " " Then
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaP & " where status='O' " & par1 & " group by nalog order by nalog"

                Else
                    testsk_priztekaPP = "select sum(vrednost) as svrednost,max(nalog) as snalog from " & testsk_priztekaP & " where status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " group by nalog order by nalog"

                End If
                skupbreme = 0 : skupdobro = 0 : skupbremenepl = 0 : skupdobronepl = 0
                mdbknjDT = Getdt(ocnod, testsk_priztekaPP)
                For Each rr2 In mdbknjDT.Rows

                    ' Allowance lines pass Nothing for both extra arguments.
                    Call pisi_strm(ddlelav, rr2, Nothing, Nothing)

                Next
                ' Only the credit total is cleared here. The employee rows use the same status and
                ' sifra filter as the summed query above.
                If Podelavcih.Checked Then
                    skupdobro = 0
                    If Fnc(rsttem.Item("oznaka")) <= " " Then
                        ' The per-employee query repeats the summed query's filters but adds an
                        ' inner join to sifzaposleni. Allowance rows whose delavec is missing
                        ' there are summed above but get no employee row.
                        testsk_priztekaPP = "select * from " & testsk_priztekaP & " inner join sifzaposleni on " & testsk_priztekaP & ".delavec=sifzaposleni.oznaka  where status='O' " & par1 & " order by delavec"

                    Else
                        testsk_priztekaPP = "select * from " & testsk_priztekaP & " inner join sifzaposleni on " & testsk_priztekaP & ".delavec=sifzaposleni.oznaka  where status='O' and sifra='" & Replace(Trim(Fnc(rsttem.Item("oznaka"))), "'", "''") & "' " & par1 & " order by delavec"

                    End If
                    mdbknjDT = Getdt(ocnod, testsk_priztekaPP)

                    For Each rr6 In mdbknjDT.Rows
                        ' There is one call per allowance row, with that row's own vrednost and
                        ' the template code.
                        Call pisi_delavec(Fn(rr6.Item("vrednost")), rr6, ddlelav, Nothing)

                    Next
                End If
                Call pisi_skupaj(ddlelav, Nothing)

            End If
        Next

        ' When no deftem row matches, no pisi_ call runs and dt is returned with only the columns
        ' defined above.
        sestaviRStem = dt

    End Function

End Class
