''' <summary>
''' The proprietor's contribution form for a date: the contributions saved for that date (zasprometsp
''' z01..z06) by the rates of ZASprisp, printed (POR_ZAS) or written as XML (XML_ZAS).
''' </summary>
Public Class izpisZAS
    Inherits System.Windows.Forms.Form

    Friend WithEvents DGtabela As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False}
    Friend WithEvents Izpisi As New Button With {.Text = "Izpiši obrazec", .Dock = DockStyle.Bottom}
    Friend WithEvents PripraviXML As New Button With {.Text = "Pripravi XML", .Dock = DockStyle.Bottom}
    Public Rs0 As DataView
    ''' <summary>
    ''' Par is handed by reference to the print and XML forms; slots 2, 4 and 5 are left Nothing
    ''' here.
    ''' </summary>
    Public Par(6) As Object

    Public Sub New(ByVal row As DataRowView, ByVal datum As Date)
        Text = "Obračun prispevkov: " & Fnc(row("oznaka"))
        ' The first slot joins osebnoime and priimek, trims the pair, then adds ", " and ime.
        Par(0) = Trim(Fnc(row("osebnoime")) & " " & Fnc(row("priimek"))) & ", " & Fnc(row("ime"))
        Par(1) = Fnc(row("davcna"))
        Par(3) = datum
        Par(6) = Format(datum, "MM.yyyy")
        Dim obracun As DataRow = Nothing
        ' obracun starts as Nothing; while it stays so, every amount below is 0.
        NajdivDR(ocnod, Sqlpar("select * from zasprometsp where zasebnik=@zasebnik and datumo=@datumo", row("oznaka"), datum), obracun)
        Dim dt As DataTable = getdt(ocnod, "select sifra, naziv, procent from zasprisp where sifra in ('01','02','03','04','05','06') order by sifra")
        dt.TableName = "TABELA0"
        dt.Columns.Add("znesek", GetType(Decimal))
        For Each r As DataRow In dt.Rows
            ' Each rate row reads the contribution column named after its code, so sifra "03"
            ' takes obracun("z03").
            r("znesek") = If(obracun Is Nothing, 0D, Fn(obracun("z" & r("sifra"))))
        Next
        ' The grid, the printout and the XML export all use this one view of the six rate rows
        ' with their amounts.
        Rs0 = New DataView(dt)
        DGtabela.DataSource = Rs0
        Size = New Size(560, 340)
        Controls.AddRange(New Control() {DGtabela, Izpisi, PripraviXML})
    End Sub

    Private Sub Izpisi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Izpisi.Click
        Dim sif As New Frmotisk
        sif.Par = Par
        sif.Rs0 = Rs0
        sif.Imeizpisa = "POR_ZAS"
        ShowForm(sif, True, FormWindowState.Normal)
    End Sub

    Private Sub PripraviXML_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PripraviXML.Click
        Dim sifxml As New frmOXML
        sifxml.Par = Par
        sifxml.Rs0 = Rs0
        sifxml.Imeizpisa = "XML_ZAS"
        sifxml.Show()
    End Sub

End Class
