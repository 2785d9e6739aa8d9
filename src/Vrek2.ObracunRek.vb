Partial Public Class Vrek2
    Inherits System.Windows.Forms.Form

    ''' <summary>Set by the opener before Show: the first load reads only the columns, for entering new payments.</summary>
    Public SamoNovi As Boolean

    ''' <summary>An edit of the current payment is in progress until it is saved or cancelled.</summary>
    Private ReadOnly Property Vedit As Boolean
        Get
            Return Shrani.Enabled
        End Get
    End Property

    ''' <summary>
    ''' Checks the current payment, calculates it (Obracun, neto = bruto less the contributions from
    ''' it and the tax) and saves it with its calculation lines (rek2promet). False when a field is
    ''' missing or the save fails: the form stays in edit mode.
    ''' </summary>
    Function Shrani_zapis() As Boolean
        Dim r As DataRowView = TABELABindingSource.Current
        If IsNothing(r) Then Return True
        Me.Validate()
        Dim napaka As String = ""
        Dim polje As Control = Nothing
        If delavec.Text <= " " Then
            napaka = "Prejemnik ni vnešen!" : polje = delavec
        ElseIf sd.Text <= " " Then
            napaka = "Vrsta dohodka ni vnešena!" : polje = sd
        ElseIf Not IsDate(datumo.Value) Then
            napaka = "Datum obračuna mora biti vnešen!" : polje = datumo
        ElseIf Not IsDate(Datumi.Value) Then
            napaka = "Datum izplačila mora biti vnešen!" : polje = Datumi
        End If
        If napaka > "" Then
            MsgBox(napaka, MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
            polje.Focus()
            Return False
        End If
        Dim vrstice As DataTable = Obracun(r)
        r("neto") = Fn(r("znesek")) - Fn(vrstice.Compute("sum(vrednost)", "tip<>'2'"))
        TABELABindingSourceEndEdit()
        neto.DataBindings(0).ReadValue() ' the net just computed shown at once: Mono does not read the bound field again
        sqlupdate()
        If dsTABELA.HasChanges Then Return False
        CNexecute(ocnod, Sqlpar("delete from rek2promet where idrek2=@id", r.Row("id")))
        For Each v As DataRow In vrstice.Rows
            INSERTDR(ocnod, "rek2promet", New String() {"idrek2", "delavec", "sifra", "tip", "osnova", "procent", "vrednost"},
                     New Object() {r.Row("id"), r.Row("delavec"), v("sifra"), v("tip"), v("osnova"), v("procent"), v("vrednost")})
        Next
        Shrani.Enabled = False
        preklici.Enabled = False
        TabelaEnabled(True)
        novi = False
        Return True
    End Function

    ''' <summary>
    ''' Contributions and tax of a payment by the rates of its income type (prisprek of sd): tip 1
    ''' (from the payment) and tip 2 (on it) of the contribution base, which is bruto or, when osnova
    ''' (%) is set, that share of it; tip 5 (tax) of bruto less normirani stroški (olajsava % of
    ''' bruto), the contributions from it and dodatnaolajsava. One line per rate, to the cent.
    ''' </summary>
    Function Obracun(ByVal r As DataRowView) As DataTable
        Dim bruto As Decimal = Fn(r("znesek"))
        Dim osnovaprisp As Decimal = vbmir.Round(If(Fn(r("osnova")) > 0, bruto * Fn(r("osnova")) / 100, bruto), 2)
        Dim dt As DataTable = getdt(ocnod, Sqlpar("select sifra, naziv, tip, procent from prisprek where sd=@sd and tip in ('1','2','5')", Fnc(r("sd"))))
        dt.Columns.Add("osnova", GetType(Decimal))
        dt.Columns.Add("vrednost", GetType(Decimal))
        Dim izprejemka As Decimal = 0
        For Each tip As String In {"1", "2", "5"}
            For Each v As DataRow In dt.Select("tip='" & tip & "'", "sifra")
                If tip = "5" Then
                    v("osnova") = Math.Max(0D, bruto - vbmir.Round(bruto * Fn(r("olajsava")) / 100, 2) - izprejemka - Fn(r("dodatnaolajsava")))
                Else
                    v("osnova") = osnovaprisp
                End If
                v("vrednost") = vbmir.Round(v("osnova") * Fn(v("procent")) / 100, 2)
                If tip = "1" Then izprejemka += v("vrednost")
            Next
        Next
        Return dt
    End Function

    ''' <summary>True when a payment is current and saved (an edit in progress is saved first).</summary>
    Private Function Shranjen() As Boolean
        If IsNothing(TABELABindingSource.Current) Then Return False
        If Shrani.Enabled Then Return Shrani_zapis()
        Return Not IsDBNull(TABELABindingSource.Current("id"))
    End Function

    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        NoviZapis()
    End Sub
    Private Sub ToolStripVnos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripVnos.Click
        delavec.Focus()
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        If M_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim imedelavca As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then imedelavca = Fnc(TABELABindingSource.Current("delavec"))
            Dim gz As New sifzgodovinaTAB("OD", ocnODlog, "REK2", "delavec", "", "Pogodbe in drugi dohodki ", imedelavca, "")
            gz.Show()
        End If
    End Sub

    ''' <summary>Prints the calculation of the current payment: bruto, its contribution and tax lines, neto.</summary>
    Private Sub Izpisiobraun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Izpisiobraun.Click
        If Not Shranjen() Then Exit Sub
        Dim r As DataRowView = TABELABindingSource.Current
        Dim dt As DataTable = getdt(ocnod, Sqlpar("select prisprek.naziv, rek2promet.osnova, rek2promet.procent, rek2promet.vrednost from (rek2promet inner join rek2 on rek2promet.idrek2=rek2.id)" &
            " left join prisprek on prisprek.sd=rek2.sd and prisprek.sifra=rek2promet.sifra where idrek2=@id order by rek2promet.tip, rek2promet.sifra", r("id")))
        Dim bruto As DataRow = dt.NewRow
        bruto("naziv") = "Bruto " & Fnc(r("vrstaizplacila"))
        bruto("vrednost") = Fn(r("znesek"))
        dt.Rows.InsertAt(bruto, 0)
        dt.Rows.Add("Neto", DBNull.Value, DBNull.Value, Fn(r("neto")))
        Dim sif As New Frmotisk
        sif.Imeizpisa = "POR_zbir"
        sif.Par = New Object(6) {}
        sif.Par(0) = "OBRAČUN IZPLAČILA " & Fnc(r("delavec")) & " " & Fnc(r("priimek")) & " " & Fnc(r("ime"))
        sif.Par(6) = Fnc(r("opis")) & "  Datum izplačila: " & Format(r("datumi"), "dd.MM.yyyy")
        sif.Rs0 = New DataView(dt)
        ShowForm(sif, True, FormWindowState.Normal)
    End Sub

    Private Sub IzpisiREK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IzpisiREK.Click
        Izpis_rek(1)
    End Sub
    Private Sub IzpisiIrek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IzpisiIrek.Click
        Izpis_rek(2)
    End Sub
    Private Sub PripraviXML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PripraviXML.Click
        Izpis_rek(3)
    End Sub

    ''' <summary>
    ''' REK-2 of the current payment's payment date: 1 = the form (by income type), 2 = per
    ''' recipient (I-REK), 3 = XML per recipient.
    ''' </summary>
    Public Sub Izpis_rek(ByVal Tipizpisa As Integer)
        If Not Shranjen() Then Exit Sub
        Dim datumi As Date = TABELABindingSource.Current("datumi")
        Dim tmpar(12) As Object
        tmpar(0) = " "
        tmpar(3) = datumi
        tmpar(6) = Format(datumi, "dd.MM.yyyy")
        tmpar(8) = vrstaposla.Text
        If Tipizpisa = 3 Then tmpar(6) = Format(datumi, "yyyy-MM-dd")
        SetHourglass()
        Dim rek As New DataView(Rek2_po_prejemnikih(datumi, Tipizpisa = 1))
        Setnormal()
        If Tipizpisa = 1 Or Tipizpisa = 2 Then
            Dim sif As New Frmotisk
            sif.Par = tmpar
            sif.Rs0 = rek
            sif.Vsaknasvojostran = True
            sif.sqlpar.Clear()
            sif.Imeizpisa = If(Tipizpisa = 1, "POR_REK2", "POR_rek2ana")
            ShowForm(sif, True, FormWindowState.Normal)
        Else
            Dim imadf As String = " "
            Najdiv(ocnwis, "select davcna from maticni", imadf)
            If imadf <= " " Then
                MsgBox("Davčna številka podjetja ni vnešena.Vnesi jo v podatke o podjetju!", MsgBoxStyle.Information, "Napaka!")
                Exit Sub
            End If
            Dim sifxml As New frmOXML
            sifxml.Par = tmpar
            sifxml.Rs0 = rek
            sifxml.Imeizpisa = "XML_iREK2"
            sifxml.Show()
        End If
    End Sub

    ''' <summary>
    ''' The payments of a payment date per recipient and income type, or (zbirno) per income type:
    ''' bruto, normirani stroški, contributions from (tip 1) and on (tip 2) them, tax base and tax
    ''' (tip 5), neto.
    ''' </summary>
    Function Rek2_po_prejemnikih(ByVal datumi As Date, ByVal zbirno As Boolean) As DataTable
        Dim d As String = sqlDatevalue(ocnod, datumi)
        Dim skupine As String = If(zbirno, "r.sd", "r.delavec, r.sd")
        Return getdt(ocnod, "select " & If(zbirno, "", "r.delavec, max(davcna) as davcna, max(priimek) as priimek, max(ime) as ime, ") &
            "r.sd, max(doh.rek) as rek, sum(r.bruto) as bruto, sum(r.normirani) as normirani, sum(r.prispevki) as prispevki, sum(r.osnova) as osnova, sum(r.akontacija) as akontacija," &
            " sum(r.prispevkidelodajalca) as prispevkidelodajalca, sum(r.neto) as neto from ((" &
            "select delavec, sd, znesek as bruto, znesek*olajsava/100 as normirani, 0 as prispevki, 0 as osnova, 0 as akontacija, 0 as prispevkidelodajalca, neto from rek2 where datumi=" & d &
            " union all select rek2.delavec, rek2.sd, 0, 0, " & SQLIIF("tip='1'", "vrednost", "0") & ", " & SQLIIF("tip='5'", "rek2promet.osnova", "0") & ", " & SQLIIF("tip='5'", "vrednost", "0") &
            ", " & SQLIIF("tip='2'", "vrednost", "0") & ", 0 from rek2promet inner join rek2 on rek2promet.idrek2=rek2.id where datumi=" & d &
            ") as r left join sifzaposleni on r.delavec=sifzaposleni.oznaka) left join doh on r.sd=doh.sifra group by " & skupine & " order by " & skupine)
    End Function

    ''' <summary>A new payment order (virmani in the ledger database) with the company as payer (IzpisiOD.NovVirman) and its tax number.</summary>
    Private Function Nov_virman(ByVal r As DataRowView) As DataRow
        Dim vr As DataRow = IzpisiOD.NovVirman(r("datumi"), r("datumo"), "")
        Dim davcna As Object = Nothing
        If Najdiv(ocnwis, "select davcna from maticni", davcna) Then vr("davcna") = davcna
        vr("nacin") = "PL"
        vr("SIF1") = "A "
        Return vr
    End Function

    ''' <summary>
    ''' Payment orders for the payments of the current payment date: each recipient's neto to his
    ''' account, and the contributions and tax summed by the account and reference of their rates
    ''' (prisprek; reference = the company's tax number and the rate's sklic).
    ''' </summary>
    Private Sub pripravinaloge_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pripravinaloge.Click
        If Not Shranjen() Then Exit Sub
        Dim r As DataRowView = TABELABindingSource.Current
        Dim d As String = sqlDatevalue(ocnod, r("datumi"))
        Dim vr As DataRow
        For Each p As DataRow In getdt(ocnod, "select delavec, max(priimek) as priimek, max(ime) as ime, max(ulica) as ulica, max(posta) as posta, max(kraj) as kraj, max(tek_racun) as tek_racun," &
                " max(kodanamena) as kodanamena, sum(neto) as neto from (rek2 left join sifzaposleni on rek2.delavec=sifzaposleni.oznaka) left join doh on rek2.sd=doh.sifra where datumi=" & d & " group by delavec").Rows
            If vbmir.Round(Fn(p("neto")), 2) > 0 Then
                vr = Nov_virman(r)
                vr("dob1") = Strings.Left(Fnc(p("priimek")) & " " & Fnc(p("ime")), 25)
                vr("dob2") = Strings.Left(Fnc(p("ulica")), 30)
                vr("dob3") = Strings.Left(Fnc(p("posta")) & " " & Fnc(p("kraj")), 30)
                vr("zrdob") = vbmir.TrkfunOLD(p("tek_racun"))
                vr("model2") = "99"
                vr("namen1") = "Izplačilo " & Format(r("datumi"), "dd.MM.yyyy")
                vr("kodanamena") = p("kodanamena")
                vr("stevdok") = p("delavec")
                vr("saldo") = vbmir.Round(Fn(p("neto")), 2)
                INSERTDR(ocngk, "VIRMANI", vr)
            End If
        Next
        Dim davcna As String = ""
        Najdiv(ocnwis, "select davcna from maticni", davcna)
        If UCase(Strings.Left(davcna, 2)) = "SI" Then davcna = Mid(davcna, 3, 8)
        For Each p As DataRow In getdt(ocnod, "select ziro, model, sklic, max(naziv) as naziv, sum(vrednost) as vrednost from (rek2promet inner join rek2 on rek2promet.idrek2=rek2.id)" &
                " inner join prisprek on prisprek.sd=rek2.sd and prisprek.sifra=rek2promet.sifra where datumi=" & d & " group by ziro, model, sklic").Rows
            If vbmir.Round(Fn(p("vrednost")), 2) > 0 Then
                vr = Nov_virman(r)
                vr("dob1") = Strings.Left(Fnc(p("naziv")), 25)
                vr("dob2") = "prehodni davčni"
                vr("dob3") = "podračun"
                vr("zrdob") = Fnc(p("ziro"))
                vr("model2") = Fnc(p("model"))
                vr("modcifra2") = Strings.Left(davcna & If(Fnc(p("sklic")) > " ", "-" & Fnc(p("sklic")), ""), 30)
                vr("namen1") = Strings.Left(Fnc(p("naziv")), 50)
                vr("saldo") = vbmir.Round(Fn(p("vrednost")), 2)
                INSERTDR(ocngk, "VIRMANI", vr)
            End If
        Next
        MsgBox("Nalogi so pripravljeni.", MsgBoxStyle.Information, "Plačilni nalogi")
    End Sub

    ''' <summary>
    ''' Posts the current payment to the ledger (gk) on the journal in Temelj: in debit the cost
    ''' (doh.kontostr) of bruto and the contributions on it; in credit neto (kontoneto), the
    ''' contributions from it (kontoprispiz), on it (kontoprispna) and the tax (kontodavek). The
    ''' payment keeps the journal number, and is not posted twice.
    ''' </summary>
    Private Sub Knjizi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Knjizi.Click
        If Not Shranjen() Then Exit Sub
        Dim r As DataRowView = TABELABindingSource.Current
        If Temelj.Text <= " " Then
            MsgBox("Temeljnica ni vnešena!", MsgBoxStyle.OkOnly, "Nepopolni podatki za prenos")
            Temelj.Focus()
            Exit Sub
        End If
        If Fnc(r("temeljnica")) > " " Then
            MsgBox("Izplačilo je že knjiženo na temeljnico " & Fnc(r("temeljnica")) & ".", MsgBoxStyle.Information, "Opozorilo")
            Exit Sub
        End If
        Dim k As DataRow = getDR(ocnod, Sqlpar("select * from doh where sifra=@sifra", r("sd")))
        Dim s As DataRow = getDR(ocnod, Sqlpar("select sum(" & SQLIIF("tip='1'", "vrednost", "0") & ") as p1, sum(" & SQLIIF("tip='2'", "vrednost", "0") & ") as p2, sum(" &
            SQLIIF("tip='5'", "vrednost", "0") & ") as p5 from rek2promet where idrek2=@id", r("id")))
        Dim konti() As String = {"kontostr", "kontoneto", "kontoprispiz", "kontoprispna", "kontodavek"}
        Dim debet() As Decimal = {Fn(r("znesek")) + Fn(s("p2")), 0, 0, 0, 0}
        Dim kredit() As Decimal = {0, Fn(r("neto")), Fn(s("p1")), Fn(s("p2")), Fn(s("p5"))}
        Dim opis As String = Strings.Left(Fnc(r("delavec")) & " " & Fnc(r("priimek")) & " " & Fnc(r("ime")) & " " & Fnc(r("opis")), 100)
        Dim pogoj As String = "where temeljnica='" & Replace(Temelj.Text, "'", "''") & "' "
        Dim tr As Object = BeginTrans(ocngk)
        If Not Najdiv(ocngk, "select temeljnica from temelj " & pogoj) Then
            INSERTDR(ocngk, "temelj", New String() {"temeljnica", "datum", "opis", "status"}, New Object() {Temelj.Text, r("datumi"), "Pogodbe REK-2", "P"}, tr)
        End If
        For i As Integer = 0 To konti.Length - 1
            If debet(i) <> 0 Or kredit(i) <> 0 Then
                INSERTDR(ocngk, "promet", New String() {"konto", "dur", "datumknj", "opis", "status", "temeljnica", "stevdok", "tujavaluta", "tecaj", "kredit", "sitkredit", "debet", "sitdebet", "izvor"},
                    New Object() {Trim(Fnc(If(k Is Nothing, "", k(konti(i))))), r("datumi"), Today, opis, "P", Temelj.Text, Fnc(r("id")), "EUR", 1, kredit(i), kredit(i), debet(i), debet(i), "O"}, tr)
                updatevsota(ocngk, "temelj", "debet", debet(i), pogoj, tr)
                updatevsota(ocngk, "temelj", "kredit", kredit(i), pogoj, tr)
            End If
        Next
        CommitTrans(tr)
        r("temeljnica") = Temelj.Text
        TABELABindingSourceEndEdit()
        sqlupdate()
        MsgBox("PRENOS JE KONČAN", MsgBoxStyle.Information, "PRENOS V GLAVNO KNJIGO")
    End Sub
End Class

''' <summary>Details of a payment for renting property: the values (rekdetajli) of one rek2 payment.</summary>
Public Class sifrekdetajli
    Inherits sifTabela
    Public Sub New(ByVal rek As DataRowView)
        MyBase.New("OD", "rekdetajli", "id", "vrednost", "Nepremičnine - izplačilo", "rek2id", rek("id"))
    End Sub
End Class
