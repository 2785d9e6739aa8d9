Partial Public Class izpis_virmanov
    Inherits System.Windows.Forms.Form

    ''' <summary>Option1 lists all orders, Option2 those of the dates; the list is read again for the one chosen.</summary>
    Private Sub Option1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged
        ' CheckedChanged fires for both buttons when the choice moves. Testing Checked lets only
        ' the one turned on reload, so a switch reads the list once. Nothing is read while
        ' dsTABELA is still empty.
        If Option1.Checked AndAlso dsTABELA IsNot Nothing Then odpriDS()
    End Sub

    Private Sub Option2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged
        If Option2.Checked AndAlso dsTABELA IsNot Nothing Then odpriDS()
    End Sub

    ''' <summary>Shows the orders of the dates (and filters) entered, the newest current.</summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        ' Setting Checked on a button that is already checked raises no CheckedChanged, so in that
        ' case the list is reloaded here. Otherwise the change itself reloads it through
        ' Option2_CheckedChanged.
        If Option2.Checked Then odpriDS() Else Option2.Checked = True
        If TABELABindingSource.Count > 0 Then TABELABindingSource.MoveLast()
    End Sub

    ''' <summary>Copies the selected orders into new ones dated today, not yet in a packet, and saves them.</summary>
    Private Sub ToolStripButtonKopiraj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonKopiraj.Click
        Dim tabela As DataTable = dsTABELA.Tables(0)
        For Each drv As DataRowView In IzbraneVrstice()
            Dim nova As DataRow = tabela.NewRow
            For Each c As DataColumn In tabela.Columns
                ' Read-only columns are left unset, and so are kljuc, sdk, virman and valutacija,
                ' matched in lower case. A copy thus takes neither the original's key, packet
                ' number nor value date; every other column is taken from the original by name.
                If Not c.ReadOnly AndAlso Array.IndexOf({"kljuc", "sdk", "virman", "valutacija"}, c.ColumnName.ToLower) < 0 Then nova(c) = drv(c.ColumnName)
            Next
            nova("datum") = Today
            tabela.Rows.Add(nova)
        Next
        sqlupdate()
    End Sub

    ''' <summary>Rows of the selected grid cells, else the current row.</summary>
    Private Function IzbraneVrstice() As List(Of DataRowView)
        Dim vrstice As New List(Of DataRowView)
        For Each c As DataGridViewCell In DGTabela.SelectedCells
            Dim drv As DataRowView = TryCast(c.OwningRow.DataBoundItem, DataRowView)
            ' Several selected cells of one row add that row once. A cell whose row has no
            ' DataRowView behind it is skipped.
            If drv IsNot Nothing AndAlso Not vrstice.Contains(drv) Then vrstice.Add(drv)
        Next
        If vrstice.Count = 0 AndAlso TABELABindingSource.Current IsNot Nothing Then vrstice.Add(TABELABindingSource.Current)
        Return vrstice
    End Function

    ''' <summary>Prints the selected orders (saved ones) on the payment-order report, like Command1.</summary>
    Sub Tiskaj_virman()
        Dim kljuci As New List(Of String)
        For Each drv As DataRowView In IzbraneVrstice()
            ' Orders not yet saved have no kljuc and are left out. CLng makes the filter hold
            ' whole numbers, e.g. keys 5 and 9 give "& kljuc in (5,9)".
            If Not IsnullE(drv("kljuc")) Then kljuci.Add(CLng(drv("kljuc")).ToString)
        Next
        If kljuci.Count = 0 Then Exit Sub
        Dim Fr As New Frmotisk
        Fr.Imeizpisa = "DOK_VIRMAN"
        Fr.Par = New Object(2) {}
        Fr.Par(1) = "& kljuc in (" & String.Join(",", kljuci) & ")"
        Fr.Par(2) = Datpla2.Value
        Fr.Show()
    End Sub

    Private xmlns As XNamespace

    ''' <summary>
    ''' XElement ignores Nothing content and adds each item of a sequence as its own child, so
    ''' callers pass optional parts as Nothing and lists of orders directly.
    ''' </summary>
    Private Function El(ByVal ime As String, ByVal ParamArray vsebina() As Object) As XElement
        Return New XElement(xmlns + ime, vsebina)
    End Function

    ''' <summary>The listed orders as the domestic payment XML.</summary>
    Sub zapisiXML()
        ZapisiXMLdatoteko(False)
    End Sub

    ''' <summary>The listed orders as SEPA credit transfers, ISO 20022 pain.001.001.03.</summary>
    Sub zapisiXMLISO()
        ZapisiXMLdatoteko(True)
    End Sub

    ''' <summary>
    ''' Writes the listed orders to the file Tkdis. chkmnozicno: one bulk payment (one debit for all
    ''' orders), else each order is a payment of its own with its own value date. As for the TKDIS
    ''' file, the orders are then stamped with the company account, the packet number and the value
    ''' date, saved, and the medium number counts up. Nothing is written when an account is wrong.
    ''' </summary>
    Private Sub ZapisiXMLdatoteko(ByVal iso As Boolean)
        Dim ltrk As String = Trkfun(combozr.Text)
        If Len(ltrk) <> 15 Then MsgBox("Napaka v TRK PODJETJA!", MsgBoxStyle.OkOnly, "NEPRAVILNI PODATEK V NALOGU") : Exit Sub
        Dim nalogi As New List(Of DataRowView)
        Dim sesto As Decimal = 0
        ' Goes through every order listed in the binding source, not the selected ones. The first
        ' bad account stops the method before a file is written or an order stamped.
        For Each rss As DataRowView In TABELABindingSource
            If Len(Trkfun(rss("zrdob"))) <> 15 Then MsgBox("Napaka v TR računu: " & Fnc(rss("dob1")) & "! DATOTEKA NI PRIPRAVLJENA!", MsgBoxStyle.Critical, "NEPRAVILNI PODATEK V NALOGU") : Exit Sub
            nalogi.Add(rss)
            ' Each amount is rounded to cents before it is added, so the total matches the written
            ' amounts: 1.004 and 1.004 give 2.00, not 2.01.
            sesto += Math.Round(Fn(rss("saldo")), 2)
        Next
        If Val(medij.Text) = 0 Then medij.Text = updatestevec(ocnwis, "maticni", "stmedija", "") ' a counter at 0 gives this packet 1, the next 2
        ' The medium number is padded to six digits, e.g. 42 gives 000042. A value that is not
        ' positive gives 000001.
        Dim medijdva As String = If(Val(medij.Text) > 0, PADL(medij.Text.Trim, 6, "0"), "000001")
        Dim datum As Date = If(IsNothing(Datpla2.Value), Today, CDate(Datpla2.Value))
        Dim mnozicno As Boolean = chkmnozicno.Checked
        xmlns = If(iso, "urn:iso:std:iso:20022:tech:xsd:pain.001.001.03", "")
        Dim Znesek = Function(z As Decimal) z.ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        Dim Dan = Function(d As Date) d.ToString("yyyy-MM-dd")
        ' The order's own value date counts only when it is set and later than today. An empty or
        ' past one gives the file date.
        Dim Valuta = Function(r As DataRowView) If(Not IsnullE(r("valutacija")) AndAlso r("valutacija") > Today, CDate(r("valutacija")), datum)
        ' Builds the prefix, the model (99 when empty), a space and the reference, trimmed and cut
        ' to 35 characters: SI, 12 and 345 give SI12 345.
        Dim Ref = Function(model As Object, sklic As Object) Strings.Left(Trim(RefPredpona.Text & If(Fnc(model).Trim = "", "99", Fnc(model).Trim) & " " & Fnc(sklic).Trim), 35)
        Dim Namen = Function(r As DataRowView)
                        ' An empty middle line leaves two spaces, e.g. A, empty, B give "A  B".
                        Dim t As String = Trim(Trim(Fnc(r("namen1"))) & " " & Trim(Fnc(r("namen2"))) & " " & Trim(Fnc(r("namen3"))))
                        Return Strings.Left(If(t = "", "Plačilo", t), 140)
                    End Function
        ' An empty BIC is written as Othr/Id NOTPROVIDED instead of a BIC element.
        Dim Bic = Function(b As String) El("FinInstnId", If(b > "", El("BIC", b), El("Othr", El("Id", "NOTPROVIDED"))))
        Dim Naslov = Function(a As Object, b As Object) El("PstlAdr", El("Ctry", "SI"), From v In {Fnc(a).Trim, Fnc(b).Trim} Where v > "" Select El("AdrLine", Strings.Left(v, 70)))
        Dim prvi As DataRowView = nalogi(0)
        ' The first order's ime1 to ime3, when ime1 is filled, otherwise the company data, name
        ' the payer for the whole file.
        Dim ime() As Object = If(Fnc(prvi("ime1")) > " ", {prvi("ime1"), prvi("ime2"), prvi("ime3")}, {RSM("Naziv"), RSM("Naslov"), RSM("Posta") & " " & RSM("Kraj")})
        Dim doc As XElement
        If iso Then
            ' One PmtInf holds the given orders, debited from the company account on the date.
            Dim Placilo = Function(skupaj As IEnumerable(Of DataRowView), dne As Date) El("PmtInf",
                El("PmtInfId", medijdva & "-" & nalogi.IndexOf(skupaj.First) + 1), El("PmtMtd", "TRF"), El("BtchBookg", If(mnozicno, "true", "false")),
                El("NbOfTxs", skupaj.Count), El("CtrlSum", Znesek(skupaj.Sum(Function(r) Math.Round(Fn(r("saldo")), 2)))),
                El("PmtTpInf", El("SvcLvl", El("Cd", "SEPA"))), El("ReqdExctnDt", Dan(dne)),
                El("Dbtr", El("Nm", Strings.Left(Fnc(ime(0)), 70)), Naslov(ime(1), ime(2))), El("DbtrAcct", El("Id", El("IBAN", "SI56" & ltrk))),
                El("DbtrAgt", Bic(Trkbic(ltrk))), El("ChrgBr", "SLEV"),
                skupaj.Select(Function(r) El("CdtTrfTxInf",
                    El("PmtId", El("EndToEndId", Ref(r("model1"), r("modcifra1")))),
                    El("Amt", New XElement(xmlns + "InstdAmt", New XAttribute("Ccy", "EUR"), Znesek(Math.Round(Fn(r("saldo")), 2)))),
                    El("CdtrAgt", Bic(If(Fnc(r("kraj")).Trim > "", Fnc(r("kraj")).Trim, Trkbic(r("zrdob"))))),
                    El("Cdtr", El("Nm", Strings.Left(Fnc(r("dob1")), 70)), Naslov(r("dob2"), r("dob3"))),
                    El("CdtrAcct", El("Id", El("IBAN", "SI56" & Trkfun(r("zrdob"))))),
                    El("Purp", El("Cd", If(Jefield(r, "kodanamena") AndAlso Fnc(r("kodanamena")).Trim > "", Fnc(r("kodanamena")).Trim, "OTHR"))),
                    El("RmtInf", El("Strd", El("CdtrRefInf", El("Tp", El("CdOrPrtry", El("Cd", "SCOR"))), El("Ref", Ref(r("model2"), r("modcifra2")))),
                        El("AddtlRmtInf", Namen(r)))))))
            ' NbOfTxs and CtrlSum of the header cover all orders. In bulk there is one PmtInf with
            ' every order on the payment date; otherwise there is one PmtInf per order, on its
            ' value date. PmtInfId is the medium, then the place of the group's first order plus
            ' one (+ binds tighter than &): medium 000042 and the third order give 000042-3. Each
            ' IBAN is SI56 followed by the 15-character account.
            doc = El("Document", El("CstmrCdtTrfInitn",
                El("GrpHdr", El("MsgId", Format(Now, "yyyyMMddHHmmss") & "-" & medijdva), El("CreDtTm", Now.ToString("yyyy-MM-dd\THH:mm:ss")),
                    El("NbOfTxs", nalogi.Count), El("CtrlSum", Znesek(sesto)), El("InitgPty", El("Nm", Strings.Left(Fnc(ime(0)), 70)))),
                If(mnozicno, {Placilo(nalogi, datum)}, nalogi.Select(Function(r) Placilo({r}, Valuta(r))))))
        Else
            ' The element is built once and used in several places. LINQ to XML copies an element
            ' that already has a parent when it is added again, so each Nalog gets its own
            ' Placnik.
            Dim Placnik = El("Placnik", El("Racun", ltrk), El("Naziv", ime(0)), El("Naslov", ime(1)), El("Kraj", ime(2)))
            ' Bulk puts the payer once in Glava, and the other form puts it in each Nalog; Nothing
            ' parts are dropped. KodaNamena is written only when Jefield holds for the column.
            ' DatumValute comes from Valuta even in bulk.
            doc = El(If(mnozicno, "MnozicniNalogiDomaci", "NalogiDomaci"),
                El("Glava", El("Medij", medijdva), El("Datum", Dan(datum)), If(mnozicno, Placnik, Nothing), El("SteviloNalogov", nalogi.Count), El("Znesek", Znesek(sesto))),
                nalogi.Select(Function(r) El("Nalog", If(mnozicno, Nothing, Placnik),
                    El("Prejemnik", El("Racun", Trkfun(r("zrdob"))), El("Naziv", r("dob1")), El("Naslov", r("dob2")), El("Kraj", r("dob3"))),
                    El("ReferencaPlacnika", Ref(r("model1"), r("modcifra1"))), El("ReferencaPrejemnika", Ref(r("model2"), r("modcifra2"))),
                    El("KodaNamena", If(Jefield(r, "kodanamena"), r("kodanamena"), Nothing)), El("Namen", Namen(r)),
                    El("Znesek", Znesek(Math.Round(Fn(r("saldo")), 2))), El("DatumValute", Dan(Valuta(r))))))
        End If
        Try
            ' Overwrites the file in UTF-8 without a byte order mark. The XML declaration is added
            ' by hand because XElement.ToString leaves it out.
            Using w As New IO.StreamWriter(Tkdis.Text, False, New Text.UTF8Encoding(False))
                w.Write("<?xml version=""1.0"" encoding=""UTF-8""?>" & vbCrLf & doc.ToString)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
            Exit Sub
        End Try
        ' Orders are stamped only after the file is written: the company account, the medium in
        ' sdk (which copying leaves out), and the payment date as value date only where there was
        ' none.
        For Each rss In nalogi
            rss("ZR") = ltrk
            If IsnullE(rss("valutacija")) Then rss("valutacija") = datum
            rss("sdk") = medijdva
            rss.EndEdit()
        Next
        sqlupdate()
        MsgBox("Datoteka:  " & Trim(Tkdis.Text) & " je pripravljena." & vbNewLine & nalogi.Count & " NALOGOV,   Skupaj: " & Format(sesto, "###,##0.00") & " EUR", MsgBoxStyle.OkOnly, "PRENOS JE KONČAN")
        ' The number is counted up first, so it still moves on when reading the counter fails; the
        ' empty Catch keeps this value.
        medij.Text = Val(medij.Text) + 1
        Try
            medij.Text = updatestevec(ocnwis, "maticni", "stmedija", "")
        Catch ex As Exception
        End Try
    End Sub
End Class
