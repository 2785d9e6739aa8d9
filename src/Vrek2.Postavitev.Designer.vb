<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Vrek2
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    ' The layout: toolbar, the grid of payments and, below it, the fields of the current payment
    ' (recipient, income type, amounts, dates), its calculation, other amounts, the reports and
    ' the posting to the ledger.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panelbottom = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.DGtabela = New System.Windows.Forms.DataGridView()
        Me.Frp = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.delavec = New CYTELIO.DGcombo()
        Me.sd = New CYTELIO.DGcombo()
        Me.opis = New System.Windows.Forms.TextBox()
        Me.sifrabonitete = New System.Windows.Forms.TextBox()
        Me.vrstaposla = New System.Windows.Forms.TextBox()
        Me.Temelj = New System.Windows.Forms.TextBox()
        Me.datumo = New CYTELIO.UCdate()
        Me.Datumi = New CYTELIO.UCdate()
        Me.Iscizap = New System.Windows.Forms.Button()
        Me.Iscidoh = New System.Windows.Forms.Button()
        Me.GumbNepremicnine = New System.Windows.Forms.Button()
        Me.Shrani = New System.Windows.Forms.Button()
        Me.preklici = New System.Windows.Forms.Button()
        Me.Izpisiobraun = New System.Windows.Forms.Button()
        Me.IzpisiREK = New System.Windows.Forms.Button()
        Me.IzpisiIrek = New System.Windows.Forms.Button()
        Me.PripraviXML = New System.Windows.Forms.Button()
        Me.pripravinaloge = New System.Windows.Forms.Button()
        Me.Knjizi = New System.Windows.Forms.Button()
        Me.znesek = New CYTELIO.NumericTextbox() : Me.olajsava = New CYTELIO.NumericTextbox()
        Me.osnova = New CYTELIO.NumericTextbox() : Me.dodatnaolajsava = New CYTELIO.NumericTextbox()
        Me.prejemek2 = New CYTELIO.NumericTextbox() : Me.neto = New CYTELIO.NumericTextbox()
        Me.neizplacano = New CYTELIO.NumericTextbox() : Me.Boniteta = New CYTELIO.NumericTextbox()
        Me.Stroskinad = New CYTELIO.NumericTextbox() : Me.povracila = New CYTELIO.NumericTextbox()
        Me.Povracila2 = New CYTELIO.NumericTextbox() : Me.Povracila3 = New CYTELIO.NumericTextbox()
        Me.Label1 = New System.Windows.Forms.Label() : Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label() : Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label() : Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label() : Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label() : Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label() : Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label() : Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label() : Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label() : Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label() : Me.Label20 = New System.Windows.Forms.Label()
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPredogled = New System.Windows.Forms.ToolStripButton()
        Me.ToolNovvnos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripVnos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.AddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.DeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonCopy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPaste = New System.Windows.Forms.ToolStripButton()
        Me.iscitext = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonIsci = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonWord = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.Pisigumb = New System.Windows.Forms.ToolStripButton()
        Me.Citajgumb = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton()
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.dgcoldelavec = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolpriimek = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolsd = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolvrstaizplacila = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoldatumo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoldatumi = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolznesek = New CYTELIO.DGNumericColumn()
        Me.dgcolneto = New CYTELIO.DGNumericColumn()
        Me.dgcoltemeljnica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Filtermenu.SuspendLayout()
        Me.Panelbottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabelabindingNavigator: the move items are the navigator's own; AddNew/Delete go through the form.
        '
        Me.TabelabindingNavigator.AddNewItem = Nothing
        Me.TabelabindingNavigator.DeleteItem = Nothing
        Me.TabelabindingNavigator.BindingSource = Me.TABELABindingSource
        Me.TabelabindingNavigator.CountItem = Me.ToolStripLabel2
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.MoveFirstItem = Me.ToolStripButton15
        Me.TabelabindingNavigator.MovePreviousItem = Me.ToolStripButton18
        Me.TabelabindingNavigator.MoveNextItem = Me.ToolStripButton19
        Me.TabelabindingNavigator.MoveLastItem = Me.ToolStripButton20
        Me.TabelabindingNavigator.PositionItem = Me.ToolStripTextBox2
        Me.TabelabindingNavigator.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabelabindingNavigator.Name = "TabelabindingNavigator"
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.ToolStripButtonZgodovina})
        Dim gumbi() As System.Windows.Forms.ToolStripItem = {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.ToolStripButtonIsci, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.Pisigumb, Me.Citajgumb, Me.ToolStripButtonZgodovina}
        Dim imena() As String = {"Tiskaj", "Predogled", "Nov", "Vnos", "Prvi", "Prejšnji", "Naslednji", "Zadnji", "Dodaj", "Briši", "Kopiraj", "Prilepi", "Išči", "Excel", "Word", "Piši", "Čitaj", "Zgodovina"}
        Dim gumbimena() As String = {"ToolStripButtonTiskaj", "ToolStripButtonPredogled", "ToolNovvnos", "ToolStripVnos", "ToolStripButton15", "ToolStripButton18", "ToolStripButton19", "ToolStripButton20", "AddNewItem", "DeleteItem", "ToolStripButtonCopy", "ToolStripButtonPaste", "ToolStripButtonIsci", "ToolStripButtonExcel", "ToolStripButtonWord", "Pisigumb", "Citajgumb", "ToolStripButtonZgodovina"}
        For i As Integer = 0 To gumbi.Length - 1
            gumbi(i).Name = gumbimena(i)
            gumbi(i).Text = imena(i)
        Next
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.iscitext.Name = "iscitext"
        Me.iscitext.Size = New System.Drawing.Size(100, 25)
        Me.Pisigumb.Visible = False
        Me.Panel13.Controls.Add(Me.TabelabindingNavigator)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1000, 27)
        '
        'Filtermenu
        '
        Me.Filtermenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filtertext, Me.FilterToolStripMenuItem, Me.FilterZIzločitvijoVsebineToolStripMenuItem, Me.OdstraniFilterToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripComboBox1})
        Me.Filtermenu.Name = "Filtermenu"
        Me.filtertext.Name = "filtertext"
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Me.FilterToolStripMenuItem.Text = "Filter"
        Me.FilterZIzločitvijoVsebineToolStripMenuItem.Name = "FilterZIzločitvijoVsebineToolStripMenuItem"
        Me.FilterZIzločitvijoVsebineToolStripMenuItem.Text = "Filter z izločitvijo vsebine"
        Me.OdstraniFilterToolStripMenuItem.Name = "OdstraniFilterToolStripMenuItem"
        Me.OdstraniFilterToolStripMenuItem.Text = "Odstrani filter"
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        '
        'DGtabela: the payments (read-only; the fields below edit the current one)
        '
        Me.DGtabela.AllowUserToAddRows = False
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.DGtabela.AllowUserToOrderColumns = True
        Me.DGtabela.AutoGenerateColumns = False
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.ContextMenuStrip = Me.Filtermenu
        Me.DGtabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcoldelavec, Me.dgcolpriimek, Me.dgcolime, Me.dgcolsd, Me.dgcolvrstaizplacila, Me.dgcoldatumo, Me.dgcoldatumi, Me.dgcolznesek, Me.dgcolneto, Me.dgcoltemeljnica})
        Dim polja() As String = {"delavec", "priimek", "ime", "sd", "vrstaizplacila", "datumo", "datumi", "znesek", "neto", "temeljnica"}
        Dim glave() As String = {"Prejemnik", "Priimek", "Ime", "Vrsta dohodka", "Vrsta izplačila", "Datum obračuna", "Datum izplačila", "Bruto", "Neto", "Temeljnica"}
        For i As Integer = 0 To polja.Length - 1
            Me.DGtabela.Columns(i).DataPropertyName = polja(i)
            Me.DGtabela.Columns(i).HeaderText = glave(i)
            Me.DGtabela.Columns(i).Name = "dgcol" & polja(i)
        Next
        Me.Panel1.Controls.Add(Me.DGtabela)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        '
        'Frp: the payment
        '
        Me.Frp.Text = "Izplačilo"
        Me.Frp.SetBounds(5, 0, 470, 235)
        Polje(Me.Frp, Me.Label7, "Prejemnik", Me.delavec, 20, 330)
        Polje(Me.Frp, Me.Label1, "Vrsta dohodka", Me.sd, 46, 330)
        Polje(Me.Frp, Me.Label2, "Opis", Me.opis, 72, 330)
        Polje(Me.Frp, Me.Label3, "Bruto znesek", Me.znesek, 98, 110)
        Polje(Me.Frp, Me.Label18, "Datum obračuna", Me.datumo, 124, 110)
        Polje(Me.Frp, Me.Label19, "Datum izplačila", Me.Datumi, 150, 110)
        For Each c As CYTELIO.DGcombo In New CYTELIO.DGcombo() {Me.delavec, Me.sd}
            c.SQLcn = "OD"
            c.DGcolsizes = "80,fill"
            c.textsize = 80
            c.DovoliPrazno = True
        Next
        Me.delavec.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.delavec.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime,priimek,ime from sifzaposleni where oznaka = '#Text#'"
        Me.delavec.SQLwherenum = "oznaka >= '#Text#'  order by oznaka "
        Me.delavec.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.delavec.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.sd.SQLdropdown = "Select sifra,naziv from  doh"
        Me.sd.SQLvalid = "Select sifra,naziv,normirani from  doh where sifra = '#Text#'"
        Me.sd.SQLwherenum = "sifra >= '#Text#' order by sifra"
        Me.sd.sqlwherestring = "naziv like '%#Text#%' ORDER BY naziv"
        Me.sd.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY naziv"
        Me.Iscizap.Text = "..." : Me.Iscizap.SetBounds(440, 19, 25, 22)
        Me.Iscidoh.Text = "..." : Me.Iscidoh.SetBounds(440, 45, 25, 22)
        Me.GumbNepremicnine.Text = "Nepremičnine" : Me.GumbNepremicnine.SetBounds(340, 71, 100, 22)
        Me.GumbNepremicnine.Visible = False
        Me.Shrani.Text = "Shrani" : Me.Shrani.SetBounds(110, 185, 100, 28)
        Me.preklici.Text = "Prekliči" : Me.preklici.SetBounds(220, 185, 100, 28)
        Me.Shrani.Enabled = False
        Me.preklici.Enabled = False
        Me.Frp.Controls.AddRange(New System.Windows.Forms.Control() {Me.Iscizap, Me.Iscidoh, Me.GumbNepremicnine, Me.Shrani, Me.preklici})
        '
        'GroupBox1: the calculation
        '
        Me.GroupBox1.Text = "Obračun"
        Me.GroupBox1.SetBounds(480, 0, 250, 235)
        Polje(Me.GroupBox1, Me.Label6, "Normirani stroški %", Me.olajsava, 20, 100)
        Polje(Me.GroupBox1, Me.Label8, "Osnova prisp. %", Me.osnova, 46, 100)
        Polje(Me.GroupBox1, Me.Label10, "Dodatna olajšava", Me.dodatnaolajsava, 72, 100)
        Polje(Me.GroupBox1, Me.Label9, "Prejemek 2", Me.prejemek2, 98, 100)
        Polje(Me.GroupBox1, Me.Label5, "Neizplačano", Me.neizplacano, 124, 100)
        Polje(Me.GroupBox1, Me.Label4, "Neto", Me.neto, 150, 100)
        '
        'GroupBox4: other amounts
        '
        Me.GroupBox4.Text = "Drugo"
        Me.GroupBox4.SetBounds(735, 0, 250, 235)
        Polje(Me.GroupBox4, Me.Label13, "Boniteta", Me.Boniteta, 20, 100)
        Polje(Me.GroupBox4, Me.Label20, "Šifra bonitete", Me.sifrabonitete, 46, 100)
        Polje(Me.GroupBox4, Me.Label12, "Stroški nad", Me.Stroskinad, 72, 100)
        Polje(Me.GroupBox4, Me.Label17, "Povračila", Me.povracila, 98, 100)
        Polje(Me.GroupBox4, Me.Label15, "Povračila 2", Me.Povracila2, 124, 100)
        Polje(Me.GroupBox4, Me.Label16, "Povračila 3", Me.Povracila3, 150, 100)
        '
        'GroupBox2: reports; GroupBox5: posting to the ledger
        '
        Me.GroupBox2.Text = "Izpisi"
        Me.GroupBox2.SetBounds(5, 238, 630, 50)
        Me.Label11.Text = "Vrsta posla" : Me.Label11.SetBounds(8, 22, 70, 18)
        Me.vrstaposla.SetBounds(80, 19, 60, 21)
        Me.GroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label11, Me.vrstaposla})
        Dim izpisi() As System.Windows.Forms.Button = {Me.Izpisiobraun, Me.IzpisiREK, Me.IzpisiIrek, Me.PripraviXML, Me.pripravinaloge}
        Dim izpisiimena() As String = {"Izpisiobraun", "IzpisiREK", "IzpisiIrek", "PripraviXML", "pripravinaloge"}
        Dim izpisibesedila() As String = {"Obračun", "REK-2", "I-REK", "XML", "Nalogi"}
        For i As Integer = 0 To izpisi.Length - 1
            izpisi(i).Name = izpisiimena(i)
            izpisi(i).Text = izpisibesedila(i)
            izpisi(i).SetBounds(150 + i * 95, 17, 90, 26)
            Me.GroupBox2.Controls.Add(izpisi(i))
        Next
        Me.GroupBox5.Text = "Glavna knjiga"
        Me.GroupBox5.SetBounds(640, 238, 345, 50)
        Me.Label14.Text = "Temeljnica" : Me.Label14.SetBounds(8, 22, 70, 18)
        Me.Temelj.SetBounds(80, 19, 100, 21)
        Me.Knjizi.Name = "Knjizi" : Me.Knjizi.Text = "Knjiži"
        Me.Knjizi.SetBounds(190, 17, 90, 26)
        Me.GroupBox5.Controls.AddRange(New System.Windows.Forms.Control() {Me.Label14, Me.Temelj, Me.Knjizi})
        Me.Panel2.Controls.AddRange(New System.Windows.Forms.Control() {Me.Frp, Me.GroupBox1, Me.GroupBox4, Me.GroupBox2, Me.GroupBox5})
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.Panelbottom.Controls.Add(Me.Panel2)
        Me.Panelbottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panelbottom.Name = "Panelbottom"
        Me.Panelbottom.Size = New System.Drawing.Size(1000, 295)
        '
        'Vrek2
        '
        Me.ClientSize = New System.Drawing.Size(1000, 640)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panelbottom)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "Vrek2"
        Me.Text = "Pogodbe in drugi dohodki - REK-2"
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
        Me.Panelbottom.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>A label and its field on one line of a group box (field at x 105 or 130).</summary>
    Private Shared Sub Polje(ByVal skupina As System.Windows.Forms.GroupBox, ByVal napis As System.Windows.Forms.Label, ByVal besedilo As String, ByVal polje As System.Windows.Forms.Control, ByVal y As Integer, ByVal sirina As Integer)
        Dim x As Integer = If(skupina.Text = "Izplačilo", 105, 130)
        napis.Text = besedilo
        napis.SetBounds(8, y + 3, x - 10, 18)
        polje.SetBounds(x, y, sirina, 22)
        skupina.Controls.Add(napis)
        skupina.Controls.Add(polje)
    End Sub
End Class
