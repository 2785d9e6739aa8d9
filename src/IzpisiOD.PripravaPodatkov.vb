Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>A date as text for a file ("" when none).</summary>
    Private Shared Function Dan(ByVal datum As Object) As String
        Return If(IsDate(datum), Format(datum, "yyyy-MM-dd"), "")
    End Function

    ''' <summary>Company tax number (maticni.davcna) for the headers of the files.</summary>
    Private Shared Function Davcna_podjetja() As String
        Dim davcna As Object = ""
        Najdiv(ocnwis, "select davcna from maticni", davcna)
        Return vbmir.Fnc(davcna)
    End Function

    ''' <summary>Asks for the file to write (SaveFileDialog); "" when cancelled.</summary>
    Private Function Izberi_datoteko(ByVal ime As String, ByVal filter As String) As String
        Using d As New SaveFileDialog With {.FileName = ime, .Filter = filter}
            If d.ShowDialog(Me) = DialogResult.OK Then Return d.FileName
        End Using
        Return ""
    End Function

    ''' <summary>Writes the rows of a year anew into tabela (dohodnina, dpz): its rows of the year are deleted first.</summary>
    Private Sub Zapisi_leto(ByVal tabela As String, ByVal mleto As Integer, ByVal dt As DataTable, ByVal stolpci() As String)
        CNexecute(ocnod, Sqlpar("delete from " & tabela & " where leto=@leto", mleto))
        For Each r As DataRow In dt.Rows
            INSERTDR(ocnod, tabela, {"leto"}.Concat(stolpci).ToArray, {CObj(mleto)}.Concat(stolpci.Select(Function(c) r(c))).ToArray)
        Next
        MsgBox("Podatki za leto " & mleto & " so pripravljeni: " & dt.Rows.Count & " prejemnikov.", MsgBoxStyle.Information, "Priprava podatkov")
    End Sub

    ''' <summary>Voluntary pension (DPZ) premiums per employee and payer (P company, D employee) of the odpp rows that meet pogoj (@v = vrednost).</summary>
    Private Function Premije_DPZ(ByVal pogoj As String, ByVal vrednost As Object) As DataTable
        Return getdt(ocnod, Sqlpar("select delavec, max(priimek) as priimek, max(ime) as ime, max(davcna) as davcna, placnik, sum(znesek) as znesek from odpp inner join sifzaposleni on odpp.delavec=sifzaposleni.oznaka where " & pogoj & " group by delavec, placnik order by delavec, placnik", vrednost))
    End Function

    ''' <summary>Annual income data (Dohodnina tab, year Leto): per recipient the year's gross, contributions, tax base, reliefs and tax withheld into dohodnina.</summary>
    Private Sub ButtonPripravaDOH_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPripravaDOH.Click
        Dim mleto As Integer = CInt(Leto.Value)
        SetHourglass()
        Dim dt As DataTable = Rek_po_prejemnikih("year(datumo)=" & mleto & " and tipobracuna<>'A'", "")
        Setnormal()
        Zapisi_leto("dohodnina", mleto, dt, {"delavec", "davcna", "priimek", "ime", "bruto", "prispevki", "osnova", "olajsave", "akontacija"})
    End Sub

    ''' <summary>Annual DPZ premiums (Dohodnina tab, year Leto) per employee and payer into dpz.</summary>
    Private Sub ButtonPripravaDPZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPripravaDPZ.Click
        Dim mleto As Integer = CInt(Leto.Value)
        Zapisi_leto("dpz", mleto, Premije_DPZ("year(datum)=@v", mleto), {"delavec", "davcna", "priimek", "ime", "placnik", "znesek"})
    End Sub

    ''' <summary>Dependants (vzdrzevani) of the employees paid in the year Leto (report POR_vzdrzevani).</summary>
    Private Sub ButtonVzdrzevani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVzdrzevani.Click
        Dim y As New Frmotisk
        y.Imeizpisa = "POR_vzdrzevani"
        y.Par = New Object() {"ZA LETO " & CInt(Leto.Value), CInt(Leto.Value)}
        vbmir.ShowForm(y, True, FormWindowState.Normal)
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not Preveri_obracun(UCdateBankeO, UCdateBankeI) Then Exit Sub
        Dim pot As String = Izberi_datoteko(If(RBISO.Checked, "PlaceISO.xml", "Place.xml"), "XML (*.xml)|*.xml")
        If pot > "" Then Pripravi_XML_banke(pot)
    End Sub

    ''' <summary>
    ''' Mass payment of the period (Banke tab) as SEPA ISO XML (RBISO) or domestic XML (RBxml) to pot:
    ''' the payment orders the Priprava tab wrote for the period's nets (CheckBoxbankeneto) and
    ''' material costs (CheckBoxBankematerialni) to the employees' accounts, one bulk payment from
    ''' the company account, written by the payment orders' own XML writer (izpis_virmanov).
    ''' </summary>
    Friend Sub Pripravi_XML_banke(ByVal pot As String)
        If Not Preveri_obracun(UCdateBankeO, UCdateBankeI) Then Exit Sub
        Dim nameni As New List(Of String)
        If CheckBoxbankeneto.Checked Then nameni.Add("namen1 like 'Plača*'")
        If CheckBoxBankematerialni.Checked Then nameni.Add("namen1 like 'Povračila stroškov*'")
        If nameni.Count = 0 Then Exit Sub
        Dim ziro As String = ""
        Najdiv(ocnwis, "select ziro from maticni", ziro)
        Dim f As New izpis_virmanov(ocngk, "", vbmir.BESEDA(vbmir.Fnc(ziro)), pot)
        Try
            f.Show()
            f.Option1.Checked = True
            f.TABELABindingSource.Filter = "datumobracuna=#" & CDate(UCdateBankeO.Value).ToString("MM/dd/yyyy", Globalization.CultureInfo.InvariantCulture) & "# and (" & String.Join(" or ", nameni) & ")"
            If f.TABELABindingSource.Count = 0 Then
                MsgBox("Za ta obračun ni pripravljenih plačilnih nalogov (Priprava nalogov)!", MsgBoxStyle.Information, "Opozorilo!")
                Exit Sub
            End If
            f.Datpla2.Value = UCdateBankeI.Value
            f.chkmnozicno.Checked = True
            f.Tkdis.Text = pot ' after the box, which names the file anew
            If RBISO.Checked Then f.zapisiXMLISO() Else f.zapisiXML()
        Finally
            f.Close()
        End Try
    End Sub

    Private Sub ButtonpripraviBankart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonpripraviBankart.Click
        Dim pot As String = Izberi_datoteko("BANKART" & PADL(Val(Stevilkapaketa.Text).ToString.Trim, 3, "0") & ".txt", "Besedilo (*.txt)|*.txt|Vse datoteke (*.*)|*.*")
        If pot > "" Then Zapisi_Bankart(pot)
    End Sub

    ''' <summary>
    ''' Writes the BANKART package of the payment date and number (made by Kreiraj_Bankart through
    ''' "Izpis seznama") to pot: one line per payment with the fields of bankart, separated by ";":
    ''' package, payment date, employee, amount.
    ''' </summary>
    Friend Sub Zapisi_Bankart(ByVal pot As String)
        If IsNothing(UCdateBankeI.Value) Then
            MsgBox("Datum izplačila  ni definiran!", MsgBoxStyle.Information, "Opozorilo!")
            UCdateBankeI.Focus()
            Exit Sub
        End If
        Stevilkapaketa.Text = PADL(Val(Stevilkapaketa.Text).ToString.Trim, 3, "0")
        Dim dt As DataTable = getdt(ocnod, Sqlpar("select paket, datum, delavec, znesek from bankart where datum=@datum and paket=@paket order by kljuc", UCdateBankeI.Value, Stevilkapaketa.Text))
        If dt.Rows.Count = 0 Then
            MsgBox("Paket: " & Stevilkapaketa.Text & " za datum: " & Format(UCdateBankeI.Value, "dd.MM.yyyy") & " ni kreiran (Izpis seznama)!", MsgBoxStyle.Information, "Opozorilo!")
            Exit Sub
        End If
        Dim skupaj As Decimal = 0
        Using w As New IO.StreamWriter(pot, False, New Text.UTF8Encoding(False))
            For Each r As DataRow In dt.Rows
                w.WriteLine(String.Join(";", r("paket"), Format(r("datum"), "dd.MM.yyyy"), r("delavec"), vbmir.Fn(r("znesek")).ToString("0.00", Globalization.CultureInfo.InvariantCulture)))
                skupaj += vbmir.Fn(r("znesek"))
            Next
        End Using
        MsgBox("Datoteka:  " & pot & " je pripravljena." & vbNewLine & dt.Rows.Count & " PLAČIL,   Skupaj: " & Format(skupaj, "###,##0.00") & " EUR", MsgBoxStyle.Information, "BANKART")
    End Sub

    ''' <summary>DPZ file for the pension company (DPZ tab): the period's premiums per employee and payer (XML_DPZ), to the file imeDPZ when given.</summary>
    Private Sub gumbpripraviDPZ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gumbpripraviDPZ.Click
        If Not Preveri_obracun(UCdatumoDPZ, UCdatumiDPZ) Then Exit Sub
        StevilkapaketaDPZ.Text = PADL(Val(StevilkapaketaDPZ.Text).ToString.Trim, 3, "0")
        Dim f As New frmOXML
        f.Imeizpisa = "XML_DPZ"
        f.Par = New Object() {StevilkapaketaDPZ.Text, Format(UCdatumoDPZ.Value, "yyyy-MM"), Dan(UCdatumiDPZ.Value), Davcna_podjetja()}
        f.Rs0 = New DataView(Premije_DPZ("datum=@v", UCdatumoDPZ.Value))
        f.Show()
        If imeDPZ.Text > " " Then f.Datoteka.Text = imeDPZ.Text.Trim
    End Sub

    ''' <summary>M-4 data (M4 tab): per insured employee the hours and pay of the periods between the dates, with the employer's registration number, annual hours fund and weekly hours (XML_M4).</summary>
    Private Sub GumbPripravipodatkeM4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPripravipodatkeM4.Click
        If IsNothing(UCdatumOdM4.Value) Then
            MsgBox("Izberi datum obračuna!", MsgBoxStyle.Information, "Opozorilo!")
            UCdatumOdM4.Focus()
            Exit Sub
        End If
        Dim do_ As Object = If(IsNothing(UCdatumDoM4.Value), UCdatumOdM4.Value, UCdatumDoM4.Value)
        Dim f As New frmOXML
        f.Imeizpisa = "XML_M4"
        f.Par = New Object() {RegstevM4.Text.Trim, Year(do_), LetniskladM4.Value, UrnatedenM4.Value, EnotaM4.Text.Trim}
        f.Rs0 = New DataView(getdt(ocnod, Sqlpar("select delavec, max(emso) as emso, max(davcna) as davcna, max(priimek) as priimek, max(ime) as ime, sum(ur) as ure, sum(vrednost) as osnova from prometvp inner join sifzaposleni on prometvp.delavec=sifzaposleni.oznaka" &
            " where datumo>=@od and datumo<=@do and tipobracuna<>'A'" & Pogoj_od_do("delavec", Zap0M4, Zap1M4) & Pogoj_od_do("nalog", StrmOdM4, StrmDoM4) & " group by delavec order by delavec", UCdatumOdM4.Value, do_)))
        f.Show()
    End Sub

    ''' <summary>ISPAP (public sector) XML of the period (payslips tab): per employee and pay type hours and amount, with the report mark XMLOznaka (0 report, 1 cancel, 3 correction); chkobrazec also lists them.</summary>
    Private Sub ButtonISPAP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonISPAP.Click
        If Not Preveri_obracun(UCDatumOd, UCDatumizpl) Then Exit Sub
        Dim dt As DataTable = getdt(ocnod, Sqlpar("select delavec, max(davcna) as davcna, max(priimek) as priimek, max(ime) as ime, prometvp.vp, max(vp.naziv) as naziv, sum(ur) as ure, sum(vrednost) as znesek from (prometvp inner join sifzaposleni on prometvp.delavec=sifzaposleni.oznaka)" &
            " inner join vp on prometvp.vp=vp.sifra where datumo=@datumo group by delavec, prometvp.vp order by delavec, prometvp.vp", UCDatumOd.Value))
        Dim f As New frmOXML
        f.Imeizpisa = "XML_ISPAP"
        f.Par = New Object() {XMLOznaka.Text.Trim, Format(UCDatumOd.Value, "yyyy-MM"), Dan(UCDatumizpl.Value), Davcna_podjetja()}
        f.Rs0 = New DataView(dt)
        f.Show()
        If chkobrazec.Checked Then Prikazi_seznam("PODATKI ISPAP", Obdobje(UCDatumOd.Value), dt)
    End Sub

End Class
