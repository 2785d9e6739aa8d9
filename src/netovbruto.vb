''' <summary>
''' Net-to-gross calculator: finds the gross pay whose net, after the employee's contributions of
''' the chosen group (prisp tip 1), the monthly reliefs (olajsave) and the income tax by the scale
''' of table davek (OBRACUNI.po_lestvici), is the net entered.
''' </summary>
Public Class netovbruto
    ''' <summary>
    ''' These hold the results of the last Izracun call. The search overwrites them at each step, so
    ''' they describe the chosen gross only after IzBruto ends.
    ''' </summary>
    Public Bruto, Prispevki, Olajsave, Davek, Izracunanneto, PrispevkiDelodajalca As Decimal

    Private Sub netovbruto_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Napolni(Skupina, "select sifra, naziv from skupineprisp order by sifra", False)
        Napolni(Solajsava, "select sifra, opis from olajsave where tip='S' order by sifra", True)
        Napolni(Polajsava, "select sifra, opis from olajsave where tip='P' order by sifra", True)
    End Sub
    Private Sub Napolni(ByVal cb As ComboBox, ByVal sql As String, ByVal prazno As Boolean)
        cb.Items.Clear()
        ' Reliefs get an empty first item, selected by default, so none need be chosen; groups get
        ' no empty item.
        If prazno Then cb.Items.Add("")
        For Each r As DataRow In WNDATA.getdt(WNDATA.ocnod, sql).Rows
            cb.Items.Add(Fnc(r(0)) & " " & Fnc(r(1)))
        Next
        If cb.Items.Count > 0 Then cb.SelectedIndex = 0
    End Sub
    Private Function Sifra(ByVal cb As ComboBox) As String
        ' The code is the text before the first space. The added space makes an empty box give an
        ' empty code.
        Return Split(Fnc(cb.Text) & " ", " ")(0)
    End Function

    Private Sub GumbIzracunaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbIzracunaj.Click
        IzBruto(Neto.Value, Sifra(Skupina), Sifra(Solajsava), Sifra(Polajsava))
        Rezultat.Text = "Bruto:                " & Format(Bruto, "#,##0.00") & vbCrLf & _
                        "Prispevki delavca:    " & Format(Prispevki, "#,##0.00") & vbCrLf & _
                        "Olajšave:             " & Format(Olajsave, "#,##0.00") & vbCrLf & _
                        "Dohodnina:            " & Format(Davek, "#,##0.00") & vbCrLf & _
                        "Neto:                 " & Format(Izracunanneto, "#,##0.00") & vbCrLf & _
                        "Prispevki delodajalca:" & Format(PrispevkiDelodajalca, "#,##0.00")
    End Sub

    ''' <summary>The gross for the net: bisection on the gross, then the cent that gives the net.</summary>
    Public Sub IzBruto(ByVal pneto As Decimal, ByVal skupina As String, ByVal solajsava As String, ByVal polajsava As String)
        Dim izbruto As New List(Of Decimal), nabruto As New List(Of Decimal)
        For Each r As DataRow In WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar("select prisp.procent, prisp.tip from sk_prisp inner join prisp on sk_prisp.sifra_p=prisp.sifra where sk_prisp.sifra=@sifra", skupina)).Rows
            ' Tip 1 percentages are taken off the gross for the net. Tips 2 and 4 give only the
            ' employer's contributions, and other tips are ignored.
            If Fnc(r("tip")) = "1" Then izbruto.Add(Fn(r("procent")))
            If Fnc(r("tip")) = "2" Or Fnc(r("tip")) = "4" Then nabruto.Add(Fn(r("procent")))
        Next
        Olajsave = 0
        For Each s As String In New String() {solajsava, polajsava}
            Dim znesek As Object = Nothing
            ' Each chosen relief adds its amount divided by 12, rounded to cents, so 3500 gives
            ' 291.67. A blank choice or an unknown code adds nothing.
            If s > " " AndAlso WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar("select znesek from olajsave where sifra=@sifra", s), znesek) Then Olajsave += vbmir.Round(Fn(znesek) / 12, 2)
        Next
        Using obr As New OBRACUNI
            ' The search assumes the gross lies between the net and four times the net plus one,
            ' e.g. 1000 to 4001.
            Dim spodaj As Decimal = pneto, zgoraj As Decimal = pneto * 4 + 1
            While zgoraj - spodaj > 0.01D
                Dim sredina As Decimal = vbmir.Round((spodaj + zgoraj) / 2, 2)
                ' A midpoint netting below the target becomes the lower bound and any other the
                ' upper, so zgoraj only moves to a gross netting at least the target.
                If Izracun(obr, sredina, izbruto) < pneto Then spodaj = sredina Else zgoraj = sredina
            End While
            Izracun(obr, zgoraj, izbruto)
            ' The fields may still hold the last midpoint, so zgoraj is computed again. When its
            ' net misses, spodaj is tried, and if that misses too the fields go back to zgoraj.
            ' For example, 1500.01 netting 1000.01 and 1500.00 netting 1000.00 keep 1500.00.
            If Izracunanneto <> pneto AndAlso Izracun(obr, spodaj, izbruto) <> pneto Then Izracun(obr, zgoraj, izbruto)
        End Using
        PrispevkiDelodajalca = Prispevek(Bruto, nabruto)
    End Sub
    ''' <summary>The contributions of the percentages on the gross, each rounded as the calculation does.</summary>
    Private Function Prispevek(ByVal pbruto As Decimal, ByVal procenti As List(Of Decimal)) As Decimal
        ' Each percentage is rounded on its own: 1500 with 15.5 and 6.36 gives 232.50 + 95.40.
        Return procenti.Sum(Function(p) vbmir.Round(pbruto * p / 100, 2))
    End Function
    Private Function Izracun(ByVal obr As OBRACUNI, ByVal pbruto As Decimal, ByVal procenti As List(Of Decimal)) As Decimal
        Bruto = pbruto
        Prispevki = Prispevek(pbruto, procenti)
        Dim osnova As Decimal = pbruto - Prispevki - Olajsave
        Davek = If(osnova > 0, obr.po_lestvici(osnova), 0)
        ' The reliefs lower only the tax basis; they are not added to the net.
        Izracunanneto = pbruto - Prispevki - Davek
        Return Izracunanneto
    End Function
End Class
