Imports System.Xml.Linq
''' <summary>
''' Contracts and other income (Vrek2) through the form's own handlers, on temp copies of the
''' databases: a payment of 1000 with income type 1101 (normirani stroški 10 %, contributions
''' from it 15.5 % + 6.36 %, on it 25 %, tax 25 %). Message boxes are answered OK.
''' </summary>
Public Class Vrek2Tests
    Inherits Baze
    Private WithEvents ura As New Timer With {.Interval = 50}
    Private ReadOnly frm As Vrek2
    Private podrobnosti As Integer = -1
    Private izpisi As New List(Of Frmotisk)

    Public Sub New()
        MyBase.New(True, "OD.MDB", "OD_log.mdb", "WISSIF.MDB", "gk.MDB")
        INIAccess.iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        WNDATA.CNexecute(WNDATA.ocnod, "insert into sifzaposleni (oznaka, priimek, ime, ulica, posta, kraj, tek_racun, davcna, aktiven) values ('P1', 'Novak', 'Ana', 'Cesta 2', '2000', 'Maribor', 'SI56020100012345641', '11111111', 1)")
        WNDATA.CNexecute(WNDATA.ocnod, "insert into doh (sifra, naziv, rek, normirani, kodanamena, kontostr, kontoneto, kontodavek, kontoprispiz, kontoprispna) values ('1101', 'Podjemna pogodba', '1101', 10, 'SALA', '4170', '2750', '2610', '2600', '2620')")
        For Each p In {"'01','PIZ iz','1',15.5,'44008'", "'02','ZZ iz','1',6.36,'45004'", "'03','PIZ na','2',25,'44008'", "'05','Akontacija','5',25,'40002'"}
            WNDATA.CNexecute(WNDATA.ocnod, "insert into prisprek (sd, sifra, naziv, tip, procent, sklic, ziro, model) values ('1101'," & p & ", 'SI56011008881000030', '19')")
        Next
        frm = New Vrek2
        frm.Show()
        Application.DoEvents()
        ura.Start()
    End Sub

    Public Overrides Sub Dispose()
        ura.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Assembly Is GetType(INIAccess).Assembly Then f.Dispose()
        Next
        MyBase.Dispose()
    End Sub

    ''' <summary>Answers OK on message boxes (reports are taken first); the rental details dialog is counted and closed.</summary>
    Private Sub ura_Tick(sender As Object, e As EventArgs) Handles ura.Tick
        For Each f As Form In Application.OpenForms
            If TypeOf f Is Frmotisk AndAlso Not izpisi.Contains(f) Then izpisi.Add(f)
        Next
        For Each f As Form In Application.OpenForms
            If TypeOf f Is sifrekdetajli AndAlso f.Visible Then
                podrobnosti = CType(Pomoc.Clan(f, "TABELABindingSource"), BindingSource).Count
                f.Close()
                Exit Sub
            End If
            Dim b As Button = Gumb(f, "OK")
            If b IsNot Nothing Then b.PerformClick() : Exit Sub
        Next
    End Sub

    Private Function Clan(ime As String) As Object
        Return Pomoc.Clan(frm, ime)
    End Function
    ''' <summary>Clicks a button; a message box it showed keeps the form disabled a moment after it is answered.</summary>
    Private Sub Klikni(ime As String)
        CType(Clan(ime), Button).PerformClick()
        Dim konec = Now.AddSeconds(5)
        Do
            Application.DoEvents()
        Loop Until frm.Enabled OrElse Now > konec
        ura_Tick(Nothing, Nothing)
    End Sub

    Private Shared Function Vrednost(cn As Object, sql As String) As Decimal
        Return vbmir.Fn(Pomoc.Vrednost(cn, sql))
    End Function

    ''' <summary>
    ''' A new payment entered in the fields (the income type through its own Validated) and saved;
    ''' with prazen, first saved empty: refused, the form stays in edit mode.
    ''' </summary>
    Private Sub Nov_zapis(Optional prazen As Boolean = False, Optional vrsta As String = "1101", Optional bruto As Decimal = 1000D)
        CType(Clan("ToolNovvnos"), ToolStripButton).PerformClick()
        Application.DoEvents()
        If prazen Then
            Klikni("Shrani")
            Assert.True(CType(Clan("Shrani"), Button).Enabled)
            Assert.Equal(0D, Vrednost(WNDATA.ocnod, "select count(*) from rek2"))
        End If
        CType(Clan("delavec"), DGcombo).SetText = "P1"
        Dim sd As DGcombo = Clan("sd")
        sd.Focus()
        sd.SetText = vrsta
        CType(Clan("znesek"), NumericTextbox).Focus()
        Application.DoEvents()
        CType(Clan("datumo"), UCdate).SetValue = New Date(2024, 3, 31)
        CType(Clan("Datumi"), UCdate).SetValue = New Date(2024, 4, 5)
        If bruto = 0 Then Exit Sub
        CType(Clan("znesek"), NumericTextbox).SetValue = bruto
        Klikni("Shrani")
    End Sub

    <Fact>
    Sub Prispevki_in_davek_po_stopnjah_vrste_dohodka_REK2_in_XML()
        Nov_zapis(True)
        Assert.False(CType(Clan("Shrani"), Button).Enabled)
        Assert.Equal(10D, Vrednost(WNDATA.ocnod, "select olajsava from rek2"))
        ' 155 + 63.60 from it, 250 on it; tax 25 % of 1000 - 100 - 218.60 = 681.40.
        For Each p In {"'01', 155", "'02', 63.6", "'03', 250", "'05', 170.35"}
            Dim d = p.Split(","c)
            Assert.Equal(CDec(Val(d(1))), Vrednost(WNDATA.ocnod, "select vrednost from rek2promet where sifra=" & d(0)))
        Next
        Assert.Equal(611.05D, Vrednost(WNDATA.ocnod, "select neto from rek2"))
        Assert.Equal("P1", CType(Clan("DGtabela"), DataGridView).Rows(0).Cells("dgcoldelavec").Value)
        ' REK-2 by income type, and the XML per recipient.
        Klikni("IzpisiREK")
        Dim rek = izpisi.Single.Rs0
        Assert.Equal(1, rek.Count)
        Assert.Equal(1000D, vbmir.Fn(rek(0)("bruto")))
        Assert.Equal(250D, vbmir.Fn(rek(0)("prispevkidelodajalca")))
        CType(Clan("PripraviXML"), Button).PerformClick()
        Dim x = Application.OpenForms.OfType(Of frmOXML).Single
        x.Zapisi(Path.Combine(dir, "irek2.xml"))
        Dim dohodek = XDocument.Load(Path.Combine(dir, "irek2.xml")).Root.Element("Dohodek")
        Assert.Equal("11111111", dohodek.Element("davcna").Value)
        Assert.Equal("218.60", dohodek.Element("prispevki").Value)
        Assert.Equal("681.40", dohodek.Element("osnova").Value)
        Assert.Equal("170.35", dohodek.Element("akontacija").Value)
    End Sub

    <Fact>
    Sub Neto_takoj_po_shrani()
        Nov_zapis(bruto:=1500D)
        ' The saved payment of 1500 (net 916,57) clicked, its Bruto changed to 1200 and saved.
        Klik(Clan("DGtabela"), 0, 0)
        CType(Clan("znesek"), NumericTextbox).Focus()
        CType(Clan("znesek"), NumericTextbox).SetValue = 1200D
        Klikni("Shrani")
        Assert.Equal(733.26D, Vrednost(WNDATA.ocnod, "select neto from rek2"))
        Assert.Equal(733.26D, CType(Clan("neto"), NumericTextbox).Value)
    End Sub

    ''' <summary>Two payments saved (1000 and 2000), then a new window of the list opened on them.</summary>
    Private Shared Function Dve_placili() As Vrek2
        For Each p In {"'P1', 1000", "'P1', 2000"}
            WNDATA.CNexecute(WNDATA.ocnod, "insert into rek2 (delavec, znesek, sd) values (" & p & ", '1101')")
        Next
        Dim drugo As New Vrek2
        drugo.Show()
        Application.DoEvents()
        Return drugo
    End Function

    <Fact>
    Sub Shranjena_placila_ob_odprtju()
        Dim drugo As Vrek2 = Dve_placili()
        Assert.Equal(2, CType(Pomoc.Clan(drugo, "DGtabela"), DataGridView).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not IsNothing(r.DataBoundItem)))
        Assert.Equal("P1", CType(Pomoc.Clan(drugo, "delavec"), DGcombo).Text)
    End Sub

    <Fact>
    Sub Filter_na_drugem_placilu_pokaze_samo_njega()
        Dim drugo As Vrek2 = Dve_placili()
        Dim g As DataGridView = Pomoc.Clan(drugo, "DGtabela"), st = g.Columns("dgcolznesek").Index
        ' The filter menu on the second payment's Bruto.
        g.CurrentCell = g(st, 1)
        Klik(g, st, 1, True)
        CType(Pomoc.Clan(drugo, "FilterToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        CType(Pomoc.Clan(drugo, "Filtermenu"), ContextMenuStrip).Dispose()
        Assert.Equal({2000D}, g.Rows.Cast(Of DataGridViewRow).Select(Function(r) vbmir.Fn(r.Cells(st).Value)))
        CType(Pomoc.Clan(drugo, "OdstraniFilterToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        Assert.Equal(2, CType(Pomoc.Clan(drugo, "TABELABindingSource"), BindingSource).Count)
    End Sub

    <Fact>
    Sub Drugo_placilo_ob_prvem()
        Nov_zapis()
        Nov_zapis(bruto:=2000D)
        Assert.Equal(3000D, Vrednost(WNDATA.ocnod, "select sum(znesek) from rek2"))
        ' A change cancelled (Mono writes it into the row at once) leaves the saved payment on screen and in the next save.
        Dim opis As Control = Clan("opis")
        opis.Focus()
        opis.Text = "Preklicano"
        opis.DataBindings(0).WriteValue()
        Klikni("preklici")
        Assert.Equal("", opis.Text)
        Nov_zapis(bruto:=500D)
        Assert.Equal(0D, Vrednost(WNDATA.ocnod, "select count(*) from rek2 where opis='Preklicano'"))
    End Sub

    <Fact>
    Sub Nalogi_in_knjizba_v_glavno_knjigo()
        Nov_zapis()
        Klikni("pripravinaloge")
        ' The net to the recipient; contributions and tax by account and reference (PIZ together).
        Assert.Equal(611.05D, Vrednost(WNDATA.ocngk, "select saldo from virmani where stevdok='P1'"))
        Assert.Equal(405D, Vrednost(WNDATA.ocngk, "select saldo from virmani where modcifra2='12345679-44008'"))
        Assert.Equal(4D, Vrednost(WNDATA.ocngk, "select count(*) from virmani"))
        Assert.Equal(1250D, Vrednost(WNDATA.ocngk, "select sum(saldo) from virmani"))
        CType(Clan("Temelj"), TextBox).Text = "T1"
        Klikni("Knjizi")
        Assert.Equal(1250D, Vrednost(WNDATA.ocngk, "select sum(debet) from promet where temeljnica='T1'"))
        Assert.Equal(1250D, Vrednost(WNDATA.ocngk, "select sum(kredit) from promet where temeljnica='T1'"))
        Assert.Equal(1250D, Vrednost(WNDATA.ocngk, "select debet from temelj where temeljnica='T1' and kredit=1250"))
        Assert.Equal(170.35D, Vrednost(WNDATA.ocngk, "select kredit from promet where konto='2610'"))
        ' Posted once: the payment keeps the journal.
        Klikni("Knjizi")
        Assert.Equal(5D, Vrednost(WNDATA.ocngk, "select count(*) from promet"))
        Assert.Equal(1D, Vrednost(WNDATA.ocnod, "select count(*) from rek2 where temeljnica='T1'"))
    End Sub

    <Fact>
    Sub Najemnina_iz_podrobnosti_nepremicnin()
        WNDATA.CNexecute(WNDATA.ocnod, "insert into doh (sifra, naziv, rek, normirani) values ('1701', 'Najemnina', '1701', 10)")
        For Each v In {"1, 300", "1, 200", "9, 1000"}
            WNDATA.CNexecute(WNDATA.ocnod, "insert into rekdetajli (rek2id, vrednost) values (" & v & ")")
        Next
        Nov_zapis(vrsta:="1701", bruto:=0D)
        Assert.True(CType(Clan("GumbNepremicnine"), Button).Visible)
        ' The details of this payment only; their sum becomes the amount (0 until then).
        Klikni("GumbNepremicnine")
        Assert.Equal(2, podrobnosti)
        Assert.Equal(500D, CType(Clan("znesek"), NumericTextbox).Value)
        ' The changed amount is saved.
        Assert.True(CType(Clan("Shrani"), Button).Enabled)
        Klikni("Shrani")
        Assert.Equal(500D, Vrednost(WNDATA.ocnod, "select znesek from rek2"))
    End Sub

    <Fact>
    Sub Zgodovina_sprememb_in_tisk_tabele()
        vbmir.M_nivo = "01"
        Nov_zapis()
        CType(Clan("Temelj"), TextBox).Text = "T2"
        Klikni("Knjizi")
        ' The posting changed the payment: the history shows the row as it was before.
        CType(Clan("ToolStripButtonZgodovina"), ToolStripButton).PerformClick()
        Dim zg = Application.OpenForms.OfType(Of sifzgodovinaTAB).Single.Napolni()
        Assert.Equal("Update", zg.Rows.Cast(Of DataRow).Single()("dogodek"))
        Assert.Equal("P1", zg.Rows(0)("delavec"))
        CType(Clan("ToolStripButtonTiskaj"), ToolStripButton).PerformClick()
        Assert.Same(Clan("DGtabela"), Application.OpenForms.OfType(Of Frmtisk).Single.PRINTGRID)
    End Sub

    <Fact>
    Sub Nov_ob_vklopljenem_urejanju_na_prazni_tabeli_in_ob_placilu()
        CType(Clan("Citajgumb"), ToolStripButton).PerformClick()
        Nov_zapis()
        Nov_zapis(bruto:=2000D)
        Assert.Equal("1000 2000", String.Join(" ", CType(Clan("DGtabela"), DataGridView).Rows.Cast(Of DataGridViewRow).Select(Function(r) vbmir.Fn(r.Cells("dgcolznesek").Value))))
        Assert.Equal(2D, Vrednost(WNDATA.ocnod, "select count(*) from rek2"))
    End Sub
End Class
