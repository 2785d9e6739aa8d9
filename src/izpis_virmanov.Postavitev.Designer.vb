Partial Class izpis_virmanov
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton
        Me.TiskajSeznam = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolNovvnos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripVnos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonKopiraj = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.AddNewItem = New System.Windows.Forms.ToolStripButton
        Me.DeleteItem = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonCopy = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonPaste = New System.Windows.Forms.ToolStripButton
        Me.iscitext = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonIsci = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonWord = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator
        Me.Pisigumb = New System.Windows.Forms.ToolStripButton
        Me.Citajgumb = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Option1 = New System.Windows.Forms.RadioButton
        Me.Option2 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.Datpla0 = New CYTELIO.UCdate
        Me.Label2 = New System.Windows.Forms.Label
        Me.Datpla1 = New CYTELIO.UCdate
        Me.Command3 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Chkizbrani = New System.Windows.Forms.CheckBox
        Me.Chkpaketi = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.DGime = New CYTELIO.DGcombobox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.DGprejemnik = New CYTELIO.DGcombobox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Check2 = New System.Windows.Forms.CheckBox
        Me.Command1 = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.combozr = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.LBanka = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Tkdis = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.medij = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Datpla2 = New CYTELIO.UCdate
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.RBtkdis = New System.Windows.Forms.RadioButton
        Me.RBxml = New System.Windows.Forms.RadioButton
        Me.RBISO = New System.Windows.Forms.RadioButton
        Me.chkmnozicno = New System.Windows.Forms.CheckBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.RefPredpona = New System.Windows.Forms.ComboBox
        Me.EP = New System.Windows.Forms.Button
        Me.DGTabela = New System.Windows.Forms.DataGridView
        Me.dgcolVirman = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolstevdok = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcoldatum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolime1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolzr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolidepa = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcoldob1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolzrdob = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolsaldo = New CYTELIO.DGNumericColumn
        Me.dgcolnamen1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolvalutacija = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcoLSDK = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel13.SuspendLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DGTabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Filtermenu.SuspendLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.TabelabindingNavigator)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel13.Location = New System.Drawing.Point(0, 0)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(980, 27)
        Me.Panel13.TabIndex = 0
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.AddNewItem = Me.AddNewItem
        Me.TabelabindingNavigator.BackColor = System.Drawing.SystemColors.Control
        Me.TabelabindingNavigator.CountItem = Me.ToolStripLabel2
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.DeleteItem = Nothing
        Me.TabelabindingNavigator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.TiskajSeznam, Me.ToolStripSeparator1, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButtonKopiraj, Me.ToolStripSeparator2, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.ToolStripButtonZgodovina})
        Me.TabelabindingNavigator.MoveFirstItem = Me.ToolStripButton15
        Me.TabelabindingNavigator.MoveLastItem = Me.ToolStripButton20
        Me.TabelabindingNavigator.MoveNextItem = Me.ToolStripButton19
        Me.TabelabindingNavigator.MovePreviousItem = Me.ToolStripButton18
        Me.TabelabindingNavigator.Name = "TabelabindingNavigator"
        Me.TabelabindingNavigator.PositionItem = Me.ToolStripTextBox2
        Me.TabelabindingNavigator.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.TabelabindingNavigator.TabIndex = 0
        '
        'toolbar buttons: text only
        '
        Me.ToolStripButtonTiskaj.Name = "ToolStripButtonTiskaj"
        Me.ToolStripButtonTiskaj.Text = "Tiskaj"
        Me.ToolStripButtonTiskaj.ToolTipText = "Natisni izbrane naloge"
        Me.TiskajSeznam.Name = "TiskajSeznam"
        Me.TiskajSeznam.Text = "Seznam"
        Me.TiskajSeznam.ToolTipText = "Seznam nalogov za banko"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolNovvnos.Name = "ToolNovvnos"
        Me.ToolNovvnos.Text = "Nov nalog"
        Me.ToolStripVnos.Name = "ToolStripVnos"
        Me.ToolStripVnos.Text = "Popravi"
        Me.ToolStripButtonKopiraj.Name = "ToolStripButtonKopiraj"
        Me.ToolStripButtonKopiraj.Text = "Kopiraj"
        Me.ToolStripButtonKopiraj.ToolTipText = "Kopiraj izbrane naloge v nove z današnjim datumom"
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Text = "|<"
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Text = "<"
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        Me.ToolStripTextBox2.Size = New System.Drawing.Size(40, 25)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Text = "od {0}"
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Text = ">"
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Text = ">|"
        Me.AddNewItem.Name = "AddNewItem"
        Me.AddNewItem.Text = "+"
        Me.AddNewItem.ToolTipText = "Dodaj vrstico"
        Me.DeleteItem.Name = "DeleteItem"
        Me.DeleteItem.Text = "Briši"
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripButtonCopy.Name = "ToolStripButtonCopy"
        Me.ToolStripButtonCopy.Text = "Copy"
        Me.ToolStripButtonCopy.Visible = False
        Me.ToolStripButtonPaste.Name = "ToolStripButtonPaste"
        Me.ToolStripButtonPaste.Text = "Paste"
        Me.ToolStripButtonPaste.Visible = False
        Me.iscitext.Name = "iscitext"
        Me.iscitext.Size = New System.Drawing.Size(100, 25)
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Me.ToolStripButtonIsci.Name = "ToolStripButtonIsci"
        Me.ToolStripButtonIsci.Text = "Išči"
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Me.ToolStripButtonExcel.Name = "ToolStripButtonExcel"
        Me.ToolStripButtonExcel.Text = "Excel"
        Me.ToolStripButtonWord.Name = "ToolStripButtonWord"
        Me.ToolStripButtonWord.Text = "Word"
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Me.Pisigumb.Name = "Pisigumb"
        Me.Pisigumb.Text = "Piši"
        Me.Pisigumb.ToolTipText = "Samo pregled"
        Me.Citajgumb.Name = "Citajgumb"
        Me.Citajgumb.Text = "Čitaj"
        Me.Citajgumb.ToolTipText = "Popravljanje v tabeli"
        Me.Citajgumb.Visible = False
        Me.ToolStripButtonZgodovina.Name = "ToolStripButtonZgodovina"
        Me.ToolStripButtonZgodovina.Text = "Zgodovina"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox8)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 27)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(980, 175)
        Me.Panel1.TabIndex = 1
        '
        'GroupBox1: which orders
        '
        Me.GroupBox1.Controls.Add(Me.Option1)
        Me.GroupBox1.Controls.Add(Me.Option2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Datpla0)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Datpla1)
        Me.GroupBox1.Controls.Add(Me.Command3)
        Me.GroupBox1.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(230, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Nalogi"
        Me.Option1.AutoSize = True
        Me.Option1.Checked = True
        Me.Option1.Location = New System.Drawing.Point(8, 16)
        Me.Option1.Name = "Option1"
        Me.Option1.Size = New System.Drawing.Size(60, 17)
        Me.Option1.TabIndex = 0
        Me.Option1.TabStop = True
        Me.Option1.Text = "Vsi"
        Me.Option2.AutoSize = True
        Me.Option2.Location = New System.Drawing.Point(80, 16)
        Me.Option2.Name = "Option2"
        Me.Option2.Size = New System.Drawing.Size(90, 17)
        Me.Option2.TabIndex = 1
        Me.Option2.Text = "Za obdobje"
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 44)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Od:"
        Me.Datpla0.Location = New System.Drawing.Point(40, 40)
        Me.Datpla0.Name = "Datpla0"
        Me.Datpla0.Size = New System.Drawing.Size(100, 21)
        Me.Datpla0.TabIndex = 2
        Me.Datpla0.Value = Nothing
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Do:"
        Me.Datpla1.Location = New System.Drawing.Point(40, 66)
        Me.Datpla1.Name = "Datpla1"
        Me.Datpla1.Size = New System.Drawing.Size(100, 21)
        Me.Datpla1.TabIndex = 3
        Me.Datpla1.Value = Nothing
        Me.Command3.Location = New System.Drawing.Point(146, 64)
        Me.Command3.Name = "Command3"
        Me.Command3.Size = New System.Drawing.Size(76, 25)
        Me.Command3.TabIndex = 4
        Me.Command3.Text = "Prikaži"
        Me.Command3.UseVisualStyleBackColor = True
        '
        'GroupBox2: selection filters
        '
        Me.GroupBox2.Controls.Add(Me.Chkizbrani)
        Me.GroupBox2.Controls.Add(Me.Chkpaketi)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 116)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(230, 56)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.Chkizbrani.AutoSize = True
        Me.Chkizbrani.Location = New System.Drawing.Point(8, 12)
        Me.Chkizbrani.Name = "Chkizbrani"
        Me.Chkizbrani.TabIndex = 0
        Me.Chkizbrani.Text = "Samo izbrani (->)"
        Me.Chkpaketi.AutoSize = True
        Me.Chkpaketi.Checked = True
        Me.Chkpaketi.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkpaketi.Location = New System.Drawing.Point(8, 32)
        Me.Chkpaketi.Name = "Chkpaketi"
        Me.Chkpaketi.TabIndex = 1
        Me.Chkpaketi.Text = "Skrij že pripravljene pakete"
        '
        'GroupBox3: payer, GroupBox8: payee
        '
        Me.GroupBox3.Controls.Add(Me.DGime)
        Me.GroupBox3.Location = New System.Drawing.Point(238, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(230, 52)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Plačnik"
        Me.DGime.DGcolsizes = "fill,120"
        Me.DGime.DGwidth = 400.0!
        Me.DGime.DovoliBrezValidacije = True
        Me.DGime.Location = New System.Drawing.Point(8, 18)
        Me.DGime.Name = "DGime"
        Me.DGime.Size = New System.Drawing.Size(214, 25)
        Me.DGime.SQLdropdown = "Select distinct ime1 as Plačnik, ime3 as Kraj from virmani"
        Me.DGime.sqlwherestring = "ime1 like '%#Text#%'"
        Me.DGime.sqlwherestringdo2 = "ime1 like '#Text#%'"
        Me.DGime.TabIndex = 0
        Me.GroupBox8.Controls.Add(Me.DGprejemnik)
        Me.GroupBox8.Location = New System.Drawing.Point(238, 56)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(230, 52)
        Me.GroupBox8.TabIndex = 3
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Prejemnik"
        Me.DGprejemnik.DGcolsizes = "fill,120"
        Me.DGprejemnik.DGwidth = 400.0!
        Me.DGprejemnik.DovoliBrezValidacije = True
        Me.DGprejemnik.Location = New System.Drawing.Point(8, 18)
        Me.DGprejemnik.Name = "DGprejemnik"
        Me.DGprejemnik.Size = New System.Drawing.Size(214, 25)
        Me.DGprejemnik.SQLdropdown = "Select distinct dob1 as Prejemnik, dob3 as Kraj from virmani"
        Me.DGprejemnik.sqlwherestring = "dob1 like '%#Text#%'"
        Me.DGprejemnik.sqlwherestringdo2 = "dob1 like '#Text#%'"
        Me.DGprejemnik.TabIndex = 0
        '
        'GroupBox4: printing
        '
        Me.GroupBox4.Controls.Add(Me.Check2)
        Me.GroupBox4.Controls.Add(Me.Command1)
        Me.GroupBox4.Location = New System.Drawing.Point(238, 110)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(230, 62)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tiskanje nalogov"
        Me.Check2.AutoSize = True
        Me.Check2.Location = New System.Drawing.Point(8, 18)
        Me.Check2.Name = "Check2"
        Me.Check2.TabIndex = 0
        Me.Check2.Text = "Pregled pred tiskanjem"
        Me.Command1.Location = New System.Drawing.Point(8, 36)
        Me.Command1.Name = "Command1"
        Me.Command1.Size = New System.Drawing.Size(110, 23)
        Me.Command1.TabIndex = 1
        Me.Command1.Text = "Natisni naloge"
        Me.Command1.UseVisualStyleBackColor = True
        '
        'GroupBox5: electronic file
        '
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.combozr)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.LBanka)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Tkdis)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.medij)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Datpla2)
        Me.GroupBox5.Controls.Add(Me.GroupBox6)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Controls.Add(Me.EP)
        Me.GroupBox5.Location = New System.Drawing.Point(472, 2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(500, 170)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Elektronski prenos"
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Text = "Račun:"
        Me.combozr.Location = New System.Drawing.Point(70, 16)
        Me.combozr.Name = "combozr"
        Me.combozr.Size = New System.Drawing.Size(200, 21)
        Me.combozr.TabIndex = 0
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(276, 20)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Banka:"
        Me.LBanka.Location = New System.Drawing.Point(320, 20)
        Me.LBanka.Name = "LBanka"
        Me.LBanka.Size = New System.Drawing.Size(172, 16)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 46)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Datoteka:"
        Me.Tkdis.Location = New System.Drawing.Point(70, 42)
        Me.Tkdis.Name = "Tkdis"
        Me.Tkdis.Size = New System.Drawing.Size(422, 20)
        Me.Tkdis.TabIndex = 1
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(8, 72)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Medij:"
        Me.medij.Location = New System.Drawing.Point(70, 68)
        Me.medij.Name = "medij"
        Me.medij.Size = New System.Drawing.Size(50, 20)
        Me.medij.TabIndex = 2
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(130, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Datum valute:"
        Me.Datpla2.Location = New System.Drawing.Point(210, 68)
        Me.Datpla2.Name = "Datpla2"
        Me.Datpla2.Size = New System.Drawing.Size(100, 21)
        Me.Datpla2.TabIndex = 3
        Me.Datpla2.Value = Nothing
        Me.GroupBox6.Controls.Add(Me.RBtkdis)
        Me.GroupBox6.Controls.Add(Me.RBxml)
        Me.GroupBox6.Controls.Add(Me.RBISO)
        Me.GroupBox6.Controls.Add(Me.chkmnozicno)
        Me.GroupBox6.Location = New System.Drawing.Point(8, 94)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(300, 68)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Oblika datoteke"
        Me.RBtkdis.AutoSize = True
        Me.RBtkdis.Checked = True
        Me.RBtkdis.Location = New System.Drawing.Point(8, 18)
        Me.RBtkdis.Name = "RBtkdis"
        Me.RBtkdis.Size = New System.Drawing.Size(60, 17)
        Me.RBtkdis.TabIndex = 0
        Me.RBtkdis.TabStop = True
        Me.RBtkdis.Text = "TKDIS"
        Me.RBxml.AutoSize = True
        Me.RBxml.Location = New System.Drawing.Point(80, 18)
        Me.RBxml.Name = "RBxml"
        Me.RBxml.Size = New System.Drawing.Size(60, 17)
        Me.RBxml.TabIndex = 1
        Me.RBxml.Text = "XML"
        Me.RBISO.AutoSize = True
        Me.RBISO.Location = New System.Drawing.Point(150, 18)
        Me.RBISO.Name = "RBISO"
        Me.RBISO.Size = New System.Drawing.Size(110, 17)
        Me.RBISO.TabIndex = 2
        Me.RBISO.Text = "SEPA ISO XML"
        Me.chkmnozicno.AutoSize = True
        Me.chkmnozicno.Location = New System.Drawing.Point(8, 42)
        Me.chkmnozicno.Name = "chkmnozicno"
        Me.chkmnozicno.TabIndex = 3
        Me.chkmnozicno.Text = "Množični nalog"
        Me.chkmnozicno.Visible = False
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.RefPredpona)
        Me.GroupBox7.Location = New System.Drawing.Point(314, 94)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(90, 68)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Text = "Referenca:"
        Me.RefPredpona.Items.AddRange(New Object() {"SI", "RF"})
        Me.RefPredpona.Location = New System.Drawing.Point(6, 34)
        Me.RefPredpona.Name = "RefPredpona"
        Me.RefPredpona.Size = New System.Drawing.Size(60, 21)
        Me.RefPredpona.TabIndex = 0
        Me.EP.Location = New System.Drawing.Point(410, 120)
        Me.EP.Name = "EP"
        Me.EP.Size = New System.Drawing.Size(82, 40)
        Me.EP.TabIndex = 6
        Me.EP.Text = "Pripravi datoteko"
        Me.EP.UseVisualStyleBackColor = True
        '
        'DGTabela
        '
        Me.DGTabela.AllowUserToAddRows = False
        Me.DGTabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcolVirman, Me.dgcolstevdok, Me.dgcoldatum, Me.dgcolime1, Me.dgcolzr, Me.dgcolidepa, Me.dgcoldob1, Me.dgcolzrdob, Me.dgcolsaldo, Me.dgcolnamen1, Me.dgcolvalutacija, Me.dgcoLSDK})
        Me.DGTabela.ContextMenuStrip = Me.Filtermenu
        Me.DGTabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGTabela.Location = New System.Drawing.Point(0, 202)
        Me.DGTabela.Name = "DGTabela"
        Me.DGTabela.Size = New System.Drawing.Size(980, 338)
        Me.DGTabela.TabIndex = 2
        Me.dgcolVirman.DataPropertyName = "virman"
        Me.dgcolVirman.HeaderText = "Izb."
        Me.dgcolVirman.Name = "dgcolVirman"
        Me.dgcolVirman.Width = 35
        Me.dgcolstevdok.DataPropertyName = "stevdok"
        Me.dgcolstevdok.HeaderText = "Dokument"
        Me.dgcolstevdok.Name = "dgcolstevdok"
        Me.dgcolstevdok.Width = 80
        Me.dgcoldatum.DataPropertyName = "datum"
        Me.dgcoldatum.HeaderText = "Datum"
        Me.dgcoldatum.Name = "DGCOLDATUM"
        Me.dgcoldatum.Width = 75
        Me.dgcolime1.DataPropertyName = "ime1"
        Me.dgcolime1.HeaderText = "Plačnik"
        Me.dgcolime1.Name = "dgcolime1"
        Me.dgcolime1.Width = 120
        Me.dgcolzr.DataPropertyName = "zr"
        Me.dgcolzr.HeaderText = "Račun plačnika"
        Me.dgcolzr.Name = "dgcolzr"
        Me.dgcolzr.Width = 120
        Me.dgcolidepa.DataPropertyName = "idepa"
        Me.dgcolidepa.HeaderText = "Šifra"
        Me.dgcolidepa.Name = "dgcolidepa"
        Me.dgcolidepa.Width = 60
        Me.dgcoldob1.DataPropertyName = "dob1"
        Me.dgcoldob1.HeaderText = "Prejemnik"
        Me.dgcoldob1.Name = "dgcoldob1"
        Me.dgcoldob1.Width = 150
        Me.dgcolzrdob.DataPropertyName = "zrdob"
        Me.dgcolzrdob.HeaderText = "Račun prejemnika"
        Me.dgcolzrdob.Name = "dgcolzrdob"
        Me.dgcolzrdob.Width = 130
        Me.dgcolsaldo.DataPropertyName = "saldo"
        Me.dgcolsaldo.HeaderText = "Znesek"
        Me.dgcolsaldo.Name = "dgcolsaldo"
        Me.dgcolsaldo.Width = 90
        Me.dgcolnamen1.DataPropertyName = "SNAMEN"
        Me.dgcolnamen1.HeaderText = "Sklic in namen"
        Me.dgcolnamen1.Name = "dgcolnamen1"
        Me.dgcolnamen1.ReadOnly = True
        Me.dgcolnamen1.Width = 200
        Me.dgcolvalutacija.DataPropertyName = "valutacija"
        Me.dgcolvalutacija.HeaderText = "Valuta"
        Me.dgcolvalutacija.Name = "dgcolvalutacija"
        Me.dgcolvalutacija.Width = 75
        Me.dgcoLSDK.DataPropertyName = "sdk"
        Me.dgcoLSDK.HeaderText = "Paket"
        Me.dgcoLSDK.Name = "dgcoLSDK"
        Me.dgcoLSDK.Width = 60
        '
        'Filtermenu
        '
        Me.Filtermenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filtertext, Me.FilterToolStripMenuItem, Me.FilterZIzločitvijoVsebineToolStripMenuItem, Me.OdstraniFilterToolStripMenuItem})
        Me.Filtermenu.Name = "Filtermenu"
        Me.filtertext.Name = "filtertext"
        Me.filtertext.Size = New System.Drawing.Size(150, 23)
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Me.FilterToolStripMenuItem.Text = "Filter"
        Me.FilterZIzločitvijoVsebineToolStripMenuItem.Name = "FilterZIzločitvijoVsebineToolStripMenuItem"
        Me.FilterZIzločitvijoVsebineToolStripMenuItem.Text = "Filter z izločitvijo vsebine"
        Me.OdstraniFilterToolStripMenuItem.Name = "OdstraniFilterToolStripMenuItem"
        Me.OdstraniFilterToolStripMenuItem.Text = "Odstrani filter"
        '
        'izpis_virmanov
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 540)
        Me.Controls.Add(Me.DGTabela)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "izpis_virmanov"
        Me.Text = "Plačilni nalogi"
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGTabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub
End Class
