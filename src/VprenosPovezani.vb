Public Class VprenosPovezani
    ''' <summary>
    ''' Connection string of the linked company, read from the ini file when the form loads.
    ''' </summary>
    Dim cnodp As String
    ''' <summary>
    ''' Built from cnodp as either a SqlConnection or an OleDbConnection. It is left untyped so that
    ''' it can hold either kind.
    ''' </summary>
    Dim ocnodp
    ''' <summary>
    ''' Employees selected in the linked company. odprids rebuilds it each time it runs, and the
    ''' import loop in Button1_Click walks its rows.
    ''' </summary>
    Dim dtzap As DataTable
    Private Sub VprenosPovezani_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        cnodp = Getfromini(M_Se, "odp", INIF)
        ' A blank or empty setting fails this test. The form then shows a message and disposes
        ' itself instead of loading data.
        If cnodp > " " Then
            ' A connection string that contains "provider" in any letter case goes to OLE DB. For
            ' example, "Provider=...;Data Source=..." gets an OleDbConnection, and any other
            ' string gets a SqlConnection.
            If InStr(cnodp, "provider", CompareMethod.Text) = 0 Then
                ocnodp = New SqlClient.SqlConnection(cnodp)
            Else
                ocnodp = New OleDb.OleDbConnection(cnodp)
            End If
            ' Both range controls receive the same linked-company connection that odprids queries.
            Zap0.ocn = ocnodp
            Zap1.ocn = ocnodp
            odprids()
        Else
            MsgBox("Povezana firma  ni definirana!")
            Me.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Builds the WHERE clause from the current filters and reloads dtzap and the grid. It runs on
    ''' load, after every filter change and again right before the import.
    ''' </summary>
    Sub odprids()
        Dim sqlS As String = "select * from sifzaposleni "
        Dim sqlW As String = ""
        ' Both bounds are inclusive text comparisons on oznaka, and an empty box leaves that side
        ' open. For example, "100" and "200" give oznaka>='100' and oznaka<='200'.
        If Zap0.Text > "" Then sqlW = SqlWHEREand(sqlW, "oznaka>=" & SqlStr(Zap0.Text))
        If Zap1.Text > "" Then sqlW = SqlWHEREand(sqlW, "oznaka<=" & SqlStr(Zap1.Text))
        If Chkaktivni.Checked Then sqlW = SqlWHEREand(sqlW, "  razmerje<>'N' ")
        ' The null test on odhod comes from sqlISNULL, which is given the connection so the clause
        ' suits its kind.
        If Chkizpis.Checked Then sqlW = SqlWHEREand(sqlW, sqlISNULL(ocnodp, "odhod"))
        dtzap = getdt(ocnodp, sqlS & sqlW)
        ' The caption shows how many rows were selected, e.g. "Izbrani za prenos (12) ".
        GroupBox2.Text = "Izbrani za prenos (" & dtzap.Rows.Count & ") "
        ' Only the columns defined on the grid are shown, not every column returned by select *.
        DGtabela.AutoGenerateColumns = False
        DGtabela.DataSource = dtzap

    End Sub


    Private Sub Zap0_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Zap0.Validated, Zap1.Validated
        odprids()
    End Sub

    Private Sub Chkaktivni_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chkaktivni.Click, Chkizpis.Click
        odprids()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The entry date is needed below to compute prior service and as the new arrival date.
        If IsNothing(Vstop.Value) Then
            MsgBox("Datum vstopa ni definiran!")
            Vstop.Focus()
            Exit Sub
        End If
        ' The button stays disabled while the import runs, so a second click cannot start it
        ' again.
        Button1.Enabled = False
        SetHourglass()
        ' Reloading here makes the import copy exactly what the current filters select.
        odprids()
        ' The rows passed to INSERTDR below no longer carry ident.
        dtzap.Columns.Remove("ident")
        Dim dtodteg As DataTable, dtvzdrzevani As DataTable
        Dim ddrodteg As DataRow, ddrvzdrzevani As DataRow
        Dim zap, partner As String
        For Each ddr As DataRow In dtzap.Rows 'zanka gre cez vse zaposlene v tabeli
            zap = ""
            partner = ""
            ' oznaka is checked against the local database ocnod. On a match, the names of the
            ' existing person fill zap and partner for the message, and the employee is skipped.
            If Najdiv(ocnod, Sqlpar("select oznaka, priimek,ime from sifzaposleni where oznaka=@oznaka", New Object() {ddr!oznaka}), zap, partner) Then
                MsgBox("Zaposlenega " & ddr!oznaka & " " & ddr!priimek & " " & ddr!ime & " ni mogoče uvoziti, ker na isti oznaki že obstaja zaposleni: " & ddr!oznaka & " " & zap & " " & partner, vbInformation, "Opozorilo")
                Continue For
            End If

            ddr!razmerje = "D"
            ddr!aktiven = True
            ' l, m and d start from the stored outside-service values. They are written back after
            ' YMD_Diff, which receives the old arrival date and the new entry date.
            Dim l As Integer = Fn(ddr!ddizven_podjetja_let)
            Dim m As Integer = Fn(ddr!ddizven_podjetja_mes)
            Dim d As Integer = Fn(ddr!ddizven_podjetja_dni)
            YMD_Diff(ddr!prihod, Vstop.Value, l, m, d)
            ddr!ddizven_podjetja_let = l
            ddr!ddizven_podjetja_mes = m
            ddr!ddizven_podjetja_dni = d
            ' prihod is replaced only after YMD_Diff has used the old arrival date.
            ddr!prihod = Vstop.Value
            ddr!vneseluporabnik = m_userlog
            ddr!datum_vnosa = Now
            ' Bank codes are passed through PreveriPart so that they name a partner id valid in
            ' the local partner table.
            If Fnc(ddr!Banka) > " " Then ddr!banka = PreveriPart(ddr!banka)
            If Fnc(ddr!bankanak) > " " Then ddr!bankanak = PreveriPart(ddr!bankanak)
            'relacija
            If Fnc(ddr!relacija) > " " Then
                ' A relacija missing locally is copied from the linked company first, so the
                ' employee's reference can be found.
                If Not Najdiv(ocnod, Sqlpar("select relacija from relacije where relacija=@relacija", New Object() {ddr!relacija})) Then
                    Dim ddrR As DataRow = Nothing
                    If NajdivDR(ocnodp, Sqlpar("select * from relacije where relacija=@relacija", New Object() {ddr!relacija}), ddrR) Then
                        INSERTDR(ocnod, "relacije", ddrR)
                    End If

                End If


            End If
            'razred
            If Fnc(ddr!razred) > " " Then
                ' Same step as for relacija, applied to the class code in razredi.
                If Not Najdiv(ocnod, Sqlpar("select razred from razredi where razred=@razred", New Object() {ddr!razred})) Then
                    Dim ddrR As DataRow = Nothing
                    If NajdivDR(ocnodp, Sqlpar("select * from razredi where razred=@razred", New Object() {ddr!razred}), ddrR) Then
                        INSERTDR(ocnod, "razredi", ddrR)
                    End If

                End If


            End If

            ' The employee is inserted only after the relacija and razred it refers to have been
            ' handled.
            INSERTDR(ocnod, "sifzaposleni", ddr)

            dtodteg = getdt(ocnodp, "Select * FROM odtegdel where delavec=" & SqlStr(Fnc(ddr!oznaka), True))
            ' The linked company's keys are dropped: the rows get keys of this database.
            dtodteg.Columns.Remove("kljuc")
            For Each ddrodteg In dtodteg.Rows
                ' Only deductions marked aktiven = "D" are copied. The others are skipped.
                If Fnc(ddrodteg!aktiven) = "D" Then
                    ddrodteg!vneseluporabnik = m_userlog
                    ddrodteg!datum_vnosa = Now
                    'prejemnik
                    If Fnc(ddrodteg!prejemnik) > " " Then ddrodteg!prejemnik = PreveriPart(ddrodteg!prejemnik)

                    'sifra
                    If Fnc(ddrodteg!sifra) > " " Then
                        ' A missing deduction code is copied from the linked company before the
                        ' deduction row that uses it.
                        If Not Najdiv(ocnod, Sqlpar("select sifra from odteg where sifra=@sifra", New Object() {ddrodteg!sifra})) Then
                            Dim ddrOT As DataRow = Nothing
                            If NajdivDR(ocnodp, Sqlpar("select * from odteg where sifra=@sifra", New Object() {ddrodteg!sifra}), ddrOT) Then
                                INSERTDR(ocnod, "odteg", ddrOT)
                            End If
                        End If
                    End If

                    INSERTDR(ocnod, "odtegdel", ddrodteg)
                End If
            Next
            dtvzdrzevani = getdt(ocnodp, "Select * FROM vzdrzevani where delavec=" & SqlStr(Fnc(ddr!oznaka), True))
            ' All dependants are copied, with their kljuc column dropped like the deductions.
            dtvzdrzevani.Columns.Remove("kljuc")
            For Each ddrvzdrzevani In dtvzdrzevani.Rows
                INSERTDR(ocnod, "vzdrzevani", ddrvzdrzevani)
            Next
        Next
        Setnormal()
        Button1.Enabled = True
        Me.Close() ' closed, not disposed inside its ShowDialog: Mono then leaves the list disabled
    End Sub
    ''' <summary>
    ''' Returns the local partner id to use for Pidepa. An id not found in the linked company comes
    ''' back unchanged. An id that matches locally on naziv and ziro keeps that id. Otherwise an
    ''' existing local partner with the same naziv and ziro is reused, or the linked row is
    ''' inserted, with a new id if Pidepa is already taken locally.
    ''' </summary>
    Function PreveriPart(ByVal Pidepa As String) As String
        PreveriPart = Pidepa
        'partner delavca
        Dim ddrpart As DataRow = getDR(ocnodp, Sqlpar("select * from partner where idepa=@idepa", New Object() {Pidepa}))
        If Not IsNothing(ddrpart) Then
            Dim ddrpartlok As DataRow = Nothing
            If NajdivDR(ocnPART, Sqlpar("select * from partner where idepa=@idepa", New Object() {Pidepa}), ddrpartlok) Then

                If Fnc(ddrpartlok!naziv) = Fnc(ddrpart!naziv) AndAlso Fnc(ddrpartlok!ziro) = Fnc(ddrpart!ziro) Then
                    PreveriPart = Pidepa
                Else
                    Dim partner As String
                    If Najdiv(ocnPART, Sqlpar("select idepa from partner where naziv=@naziv and ziro=@ziro", New Object() {Fnc(ddrpart!naziv), Fnc(ddrpart!ziro)}), PreveriPart) Then
                        Exit Function
                    End If
                    Dim strSkup = "B"
                    ' New ids come from group "B" in PARTSKUP. If that group is missing, a message
                    ' is shown and End stops the whole application.
                    Dim ddrpartskup As DataRow = getDR(ocnPART, Sqlpar("SELECT * FROM PARTSKUP  where skup=@skup", New Object() {strSkup}))
                    If IsNothing(ddrpartskup) Then
                        MsgBox("DEFINIRANA SKUPINA PARTNERJEV (" & strSkup & ")  NE OBSTAJA!", , "NAPAKA PRI DODAJANJU ZAPISA")
                        End
                    End If
                    ' A non-blank stevilci sends numbering to another group, which must also
                    ' exist.
                    If Fnc(ddrpartskup!stevilci) > " " Then
                        strSkup = ddrpartskup!stevilci
                        If Not Najdiv(ocnPART, Sqlpar("SELECT skup FROM PARTSKUP where skup=@skup", New Object() {strSkup})) Then
                            MsgBox("DEFINIRANA SKUPINA ZA ŠTEVILČENJE NE OBSTAJA!", , "NAPAKA PRI DODAJANJU ZAPISA")
                            End
                            Exit Function
                        End If
                    End If
                    ' The counter keeps advancing until it yields an idepa that is not yet used in
                    ' the local partner table.
                    Do
                        partner = WNDATA.updatestevecString(ocnPART, "partskup", "Zadnji", " where  skup=" & SqlStr(strSkup, True) & " ")
                    Loop While Najdiv(ocnPART, Sqlpar("select idepa from partner where idepa=@idepa", New Object() {partner}))
                    PreveriPart = partner
                    ' The copied partner row takes the new id before it is inserted.
                    ddrpart!idepa = PreveriPart

                    INSERTDR(ocnPART, "PARTNER", ddrpart)
                End If


            Else 'partneerja še ni
                If Najdiv(ocnPART, Sqlpar("select idepa from partner where naziv=@naziv and ziro=@ziro", New Object() {Fnc(ddrpart!naziv), Fnc(ddrpart!ziro)}), PreveriPart) Then
                    Exit Function
                End If
                INSERTDR(ocnPART, "PARTNER", ddrpart)
            End If
        End If
    End Function

End Class
