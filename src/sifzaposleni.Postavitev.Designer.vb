Partial Class sifzaposleni
    Inherits System.Windows.Forms.Form

    ' The list's layout: toolbar, filters (status, code range), buttons to an employee's related
    ' lists, the grid of employees and, below it, the panel for the card (Chkpostavke).
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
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
        Me.gumbfilter = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonizpis = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonizpis2 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonkuverta = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.Pisigumb = New System.Windows.Forms.ToolStripButton()
        Me.Citajgumb = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolUvoz = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPovezani = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSprmeniSifro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonOznaciNeaktivne = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBoxD = New System.Windows.Forms.CheckBox()
        Me.CheckBoxP = New System.Windows.Forms.CheckBox()
        Me.CheckBoxZ = New System.Windows.Forms.CheckBox()
        Me.CheckBoxN = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Zap0 = New CYTELIO.DGcombo()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Zap1 = New CYTELIO.DGcombo()
        Me.Chkpostavke = New System.Windows.Forms.CheckBox()
        Me.Panelr = New System.Windows.Forms.Panel()
        Me.ButtonStimulacije = New System.Windows.Forms.Button()
        Me.Gumbodtegdel = New System.Windows.Forms.Button()
        Me.Buttonvzdrzevani = New System.Windows.Forms.Button()
        Me.ButtonPrijave = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DGtabela = New System.Windows.Forms.DataGridView()
        Me.PanelPostavke = New System.Windows.Forms.Panel()
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.dgcoloznaka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolpriimek = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolulica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolkraj = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoEMSO = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoldavcna = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolnerezident = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcolstrm = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolrazred = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolbrutoura = New CYTELIO.DGNumericColumn()
        Me.dgcolsolajsava = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoloolajsava = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolpolajsava = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolskupina_prisotnost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolprihod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolodhod = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolOznakaAOP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoldelovnorazmerje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolChk_5krat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgcolChk_0krat = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Filtermenu.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Panelr.SuspendLayout()
        Me.Panel1.SuspendLayout()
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
        Me.TabelabindingNavigator.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TabelabindingNavigator.Name = "TabelabindingNavigator"
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.gumbfilter, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonizpis, Me.ToolStripButtonizpis2, Me.ToolStripButtonkuverta, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.ToolStripSeparator1, Me.ToolUvoz, Me.ToolStripButtonPovezani, Me.ToolStripSeparator3, Me.ToolStripButtonSprmeniSifro, Me.ToolStripButtonOznaciNeaktivne, Me.ToolStripSeparator4, Me.ToolStripButtonZgodovina})
        Dim gumbi() As System.Windows.Forms.ToolStripItem = {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripButton18, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.ToolStripButtonIsci, Me.gumbfilter, Me.ToolStripButtonExcel, Me.ToolStripButtonizpis, Me.ToolStripButtonizpis2, Me.ToolStripButtonkuverta, Me.Pisigumb, Me.Citajgumb, Me.ToolUvoz, Me.ToolStripButtonPovezani, Me.ToolStripButtonSprmeniSifro, Me.ToolStripButtonOznaciNeaktivne, Me.ToolStripButtonZgodovina}
        Dim imena() As String = {"Tiskaj", "Predogled", "Nov", "Vnos", "Prvi", "Prejšnji", "Naslednji", "Zadnji", "Dodaj", "Briši", "Kopiraj", "Prilepi", "Išči", "Filter", "Excel", "Izpis", "Evidenca", "Dopisi", "Piši", "Čitaj", "Uvoz", "Povezani", "Spremeni šifro", "Označi neaktivne", "Zgodovina"}
        Dim gumbimena() As String = {"ToolStripButtonTiskaj", "ToolStripButtonPredogled", "ToolNovvnos", "ToolStripVnos", "ToolStripButton15", "ToolStripButton18", "ToolStripButton19", "ToolStripButton20", "AddNewItem", "DeleteItem", "ToolStripButtonCopy", "ToolStripButtonPaste", "ToolStripButtonIsci", "gumbfilter", "ToolStripButtonExcel", "ToolStripButtonizpis", "ToolStripButtonizpis2", "ToolStripButtonkuverta", "Pisigumb", "Citajgumb", "ToolUvoz", "ToolStripButtonPovezani", "ToolStripButtonSprmeniSifro", "ToolStripButtonOznaciNeaktivne", "ToolStripButtonZgodovina"}
        For i As Integer = 0 To gumbi.Length - 1
            gumbi(i).Name = gumbimena(i)
            gumbi(i).Text = imena(i)
        Next
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.iscitext.Name = "iscitext"
        Me.iscitext.Size = New System.Drawing.Size(100, 25)
        Me.Citajgumb.Visible = False
        '
        'Panel13: the toolbar and the filters
        '
        Me.Panel13.Controls.Add(Me.Panel2)
        Me.Panel13.Controls.Add(Me.TabelabindingNavigator)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(1000, 105)
        Me.Panel2.Controls.Add(Me.Panelr)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Name = "Panel2"
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.CheckBoxD, Me.CheckBoxP, Me.CheckBoxZ, Me.CheckBoxN, Me.Label1, Me.Zap0, Me.Label2, Me.Zap1, Me.Chkpostavke})
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Left
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(640, 55)
        Me.GroupBox1.Text = "Izbor"
        Dim statusi() As System.Windows.Forms.CheckBox = {Me.CheckBoxD, Me.CheckBoxP, Me.CheckBoxZ, Me.CheckBoxN}
        Dim statusimena() As String = {"Delavci", "Pogodbeni", "Zasebniki", "Neaktivni"}
        For i As Integer = 0 To 3
            statusi(i).Name = "CheckBox" & "DPZN".Substring(i, 1)
            statusi(i).Text = statusimena(i)
            statusi(i).Checked = (i < 3)
            statusi(i).Location = New System.Drawing.Point(6 + i * 80, 20)
            statusi(i).Size = New System.Drawing.Size(78, 20)
        Next
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Od"
        Me.Label1.Location = New System.Drawing.Point(330, 22)
        Me.Label1.Size = New System.Drawing.Size(25, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "do"
        Me.Label2.Location = New System.Drawing.Point(425, 22)
        Me.Label2.Size = New System.Drawing.Size(25, 16)
        For Each z As CYTELIO.DGcombo In New CYTELIO.DGcombo() {Me.Zap0, Me.Zap1}
            z.SQLcn = "OD"
            z.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni"
            z.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
            z.SQLwherenum = "oznaka >= '#Text#'  order by oznaka "
            z.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
            z.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
            z.DGcolsizes = "80,fill"
            z.DovoliBrezValidacije = True
            z.Size = New System.Drawing.Size(65, 22)
        Next
        Me.Zap0.Name = "Zap0"
        Me.Zap0.Location = New System.Drawing.Point(355, 19)
        Me.Zap1.Name = "Zap1"
        Me.Zap1.Location = New System.Drawing.Point(450, 19)
        Me.Chkpostavke.Name = "Chkpostavke"
        Me.Chkpostavke.Text = "Kartica"
        Me.Chkpostavke.Location = New System.Drawing.Point(540, 20)
        Me.Chkpostavke.Size = New System.Drawing.Size(90, 20)
        Me.Panelr.Controls.AddRange(New System.Windows.Forms.Control() {Me.ButtonStimulacije, Me.Gumbodtegdel, Me.Buttonvzdrzevani, Me.ButtonPrijave})
        Me.Panelr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panelr.Name = "Panelr"
        Dim povezani() As System.Windows.Forms.Button = {Me.ButtonStimulacije, Me.Gumbodtegdel, Me.Buttonvzdrzevani, Me.ButtonPrijave}
        Dim povezaniImena() As String = {"ButtonStimulacije", "Gumbodtegdel", "Buttonvzdrzevani", "ButtonPrijave"}
        Dim povezaniBesedila() As String = {"Dodatki", "Odtegljaji", "Vzdrževani", "Prijave"}
        For i As Integer = 0 To 3
            povezani(i).Name = povezaniImena(i)
            povezani(i).Text = povezaniBesedila(i)
            povezani(i).Location = New System.Drawing.Point(6 + i * 85, 20)
            povezani(i).Size = New System.Drawing.Size(80, 26)
        Next
        '
        'Filtermenu
        '
        Me.Filtermenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filtertext, Me.FilterToolStripMenuItem, Me.FilterZIzločitvijoVsebineToolStripMenuItem, Me.OdstraniFilterToolStripMenuItem, Me.ToolStripSeparator2, Me.ToolStripComboBox1})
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
        'DGtabela: the employees
        '
        Me.DGtabela.AllowUserToAddRows = False
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.DGtabela.AllowUserToOrderColumns = True
        Me.DGtabela.AutoGenerateColumns = False
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.ContextMenuStrip = Me.Filtermenu
        Me.DGtabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcoloznaka, Me.dgcolpriimek, Me.dgcolime, Me.dgcolulica, Me.dgcolkraj, Me.dgcoEMSO, Me.dgcoldavcna, Me.dgcolnerezident, Me.dgcolstrm, Me.dgcolrazred, Me.dgcolbrutoura, Me.dgcolsolajsava, Me.dgcoloolajsava, Me.dgcolpolajsava, Me.dgcolskupina_prisotnost, Me.dgcolprihod, Me.dgcolodhod, Me.dgcolOznakaAOP, Me.dgcoldelovnorazmerje, Me.dgcolChk_5krat, Me.dgcolChk_0krat})
        Dim polja() As String = {"oznaka", "priimek", "ime", "ulica", "kraj", "emso", "davcna", "nerezident", "strm", "razred", "brutoura", "solajsava", "oolajsava", "polajsava", "skupina_prisotnost", "prihod", "odhod", "OznakaAOP", "delovnorazmerje", "Chk_5krat", "Chk_0krat"}
        Dim glave() As String = {"Šifra", "Priimek", "Ime", "Ulica", "Kraj", "EMŠO", "Davčna", "Nerezident", "Str.mesto", "Razred", "Bruto ura", "Spl.olajšava", "Ost.olajšava", "Pos.olajšava", "Skupina prisotnosti", "Prihod", "Odhod", "Oznaka AOP", "Del.razmerje", "5-krat", "0-krat"}
        For i As Integer = 0 To polja.Length - 1
            Me.DGtabela.Columns(i).DataPropertyName = polja(i)
            Me.DGtabela.Columns(i).HeaderText = glave(i)
            Me.DGtabela.Columns(i).Name = "dgcol" & polja(i)
        Next
        Me.dgcoEMSO.Name = "dgcoEMSO"
        Me.Panel1.Controls.Add(Me.DGtabela)
        Me.Panel1.Controls.Add(Me.PanelPostavke)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Name = "Panel1"
        Me.PanelPostavke.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelPostavke.Name = "PanelPostavke"
        Me.PanelPostavke.Size = New System.Drawing.Size(1000, 500)
        Me.PanelPostavke.Visible = False
        '
        'sifzaposleni
        '
        Me.ClientSize = New System.Drawing.Size(1000, 560)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "sifzaposleni"
        Me.Text = "Zaposleni"
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.Panelr.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
    End Sub
End Class
