Partial Class sifdelstrm
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sifdelstrm))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGtabela = New System.Windows.Forms.DataGridView
        Me.dgcoldelavec = New CYTELIO.DGcomboColumn
        Me.dgcolnazivdelavca = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolstrm = New CYTELIO.DGcomboColumn
        Me.dgcolnazivstrm = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolprocent = New CYTELIO.DGNumericColumn
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.GroupBoxObdobjeStroski = New System.Windows.Forms.GroupBox
        Me.Buttonpripravi = New System.Windows.Forms.Button
        Me.UCDatumDo = New CYTELIO.UCdate
        Me.UCDatumOd = New CYTELIO.UCdate
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckDelitevPlacil = New System.Windows.Forms.CheckBox
        Me.CheckGledenaplacila = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DGstrm = New CYTELIO.DGcombo
        Me.Buttonstrm = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Buttonzap = New System.Windows.Forms.Button
        Me.DGzap = New CYTELIO.DGcombo
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonPredogled = New System.Windows.Forms.ToolStripButton
        Me.ToolNovvnos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripVnos = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DGcomboColumn1 = New CYTELIO.DGcomboColumn
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Filtermenu.SuspendLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.GroupBoxObdobjeStroski.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGtabela
        '
        Me.DGtabela.AllowUserToAddRows = False
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.DGtabela.AllowUserToOrderColumns = True
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.AliceBlue
        Me.DGtabela.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGtabela.AutoGenerateColumns = False
        Resources.ApplyResources(Me.DGtabela, "DGtabela")
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcoldelavec, Me.dgcolnazivdelavca, Me.dgcolstrm, Me.dgcolnazivstrm, Me.dgcolprocent})
        Me.DGtabela.ContextMenuStrip = Me.Filtermenu
        Me.DGtabela.DataSource = Me.TABELABindingSource
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.RowTemplate.Height = 25
        '
        'dgcoldelavec
        '
        Me.dgcoldelavec.DataPropertyName = "delavec"
        Me.dgcoldelavec.DGwidth = 0!
        Me.dgcoldelavec.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcoldelavec.DisplayStyleForCurrentCellOnly = True
        Resources.ApplyResources(Me.dgcoldelavec, "dgcoldelavec")
        Me.dgcoldelavec.Name = "dgcoldelavec"
        Me.dgcoldelavec.ReadOnly = True
        Me.dgcoldelavec.TDgcol = Nothing
        Me.dgcoldelavec.TDgcol1 = Nothing
        Me.dgcoldelavec.TDgcol2 = Nothing
        Me.dgcoldelavec.TDgcol3 = Nothing
        '
        'dgcolnazivdelavca
        '
        Me.dgcolnazivdelavca.DataPropertyName = "nazivdelavca"
        Resources.ApplyResources(Me.dgcolnazivdelavca, "dgcolnazivdelavca")
        Me.dgcolnazivdelavca.Name = "dgcolnazivdelavca"
        Me.dgcolnazivdelavca.ReadOnly = True
        '
        'dgcolstrm
        '
        Me.dgcolstrm.DataPropertyName = "strm"
        Me.dgcolstrm.DGwidth = 0!
        Me.dgcolstrm.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcolstrm.DisplayStyleForCurrentCellOnly = True
        Me.dgcolstrm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Resources.ApplyResources(Me.dgcolstrm, "dgcolstrm")
        Me.dgcolstrm.Name = "dgcolstrm"
        Me.dgcolstrm.ReadOnly = True
        Me.dgcolstrm.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcolstrm.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcolstrm.TDgcol = Nothing
        Me.dgcolstrm.TDgcol1 = Nothing
        Me.dgcolstrm.TDgcol2 = Nothing
        Me.dgcolstrm.TDgcol3 = Nothing
        '
        'dgcolnazivstrm
        '
        Me.dgcolnazivstrm.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolnazivstrm.DataPropertyName = "nazivstrm"
        Resources.ApplyResources(Me.dgcolnazivstrm, "dgcolnazivstrm")
        Me.dgcolnazivstrm.MaxInputLength = 50
        Me.dgcolnazivstrm.Name = "dgcolnazivstrm"
        Me.dgcolnazivstrm.ReadOnly = True
        '
        'dgcolprocent
        '
        Me.dgcolprocent.DataPropertyName = "procent"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle7.Format = "N2"
        Me.dgcolprocent.DefaultCellStyle = DataGridViewCellStyle7
        Resources.ApplyResources(Me.dgcolprocent, "dgcolprocent")
        Me.dgcolprocent.Name = "dgcolprocent"
        Me.dgcolprocent.ReadOnly = True
        '
        'Filtermenu
        '
        Me.Filtermenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filtertext, Me.FilterToolStripMenuItem, Me.FilterZIzločitvijoVsebineToolStripMenuItem, Me.OdstraniFilterToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripComboBox1})
        Me.Filtermenu.Name = "ContextMenuStrip1"
        Resources.ApplyResources(Me.Filtermenu, "Filtermenu")
        '
        'filtertext
        '
        Resources.ApplyResources(Me.filtertext, "filtertext")
        Me.filtertext.ForeColor = System.Drawing.Color.Blue
        Me.filtertext.Name = "filtertext"
        '
        'FilterToolStripMenuItem
        '
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Resources.ApplyResources(Me.FilterToolStripMenuItem, "FilterToolStripMenuItem")
        '
        'FilterZIzločitvijoVsebineToolStripMenuItem
        '
        Me.FilterZIzločitvijoVsebineToolStripMenuItem.Name = "FilterZIzločitvijoVsebineToolStripMenuItem"
        Resources.ApplyResources(Me.FilterZIzločitvijoVsebineToolStripMenuItem, "FilterZIzločitvijoVsebineToolStripMenuItem")
        '
        'OdstraniFilterToolStripMenuItem
        '
        Me.OdstraniFilterToolStripMenuItem.Name = "OdstraniFilterToolStripMenuItem"
        Resources.ApplyResources(Me.OdstraniFilterToolStripMenuItem, "OdstraniFilterToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        Resources.ApplyResources(Me.ToolStripComboBox1, "ToolStripComboBox1")
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel13.Controls.Add(Me.GroupBoxObdobjeStroski)
        Me.Panel13.Controls.Add(Me.GroupBox3)
        Me.Panel13.Controls.Add(Me.GroupBox1)
        Me.Panel13.Controls.Add(Me.GroupBox2)
        Me.Panel13.Controls.Add(Me.TabelabindingNavigator)
        Resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'GroupBoxObdobjeStroski
        '
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Buttonpripravi)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.UCDatumDo)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.UCDatumOd)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Label19)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Label20)
        Resources.ApplyResources(Me.GroupBoxObdobjeStroski, "GroupBoxObdobjeStroski")
        Me.GroupBoxObdobjeStroski.Name = "GroupBoxObdobjeStroski"
        Me.GroupBoxObdobjeStroski.TabStop = False
        '
        'Buttonpripravi
        '
        Resources.ApplyResources(Me.Buttonpripravi, "Buttonpripravi")
        Me.Buttonpripravi.Name = "Buttonpripravi"
        Me.Buttonpripravi.UseVisualStyleBackColor = True
        '
        'UCDatumDo
        '
        Resources.ApplyResources(Me.UCDatumDo, "UCDatumDo")
        Me.UCDatumDo.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumDo.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumDo.Name = "UCDatumDo"
        Me.UCDatumDo.Tag = ""
        Me.UCDatumDo.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumDo.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumDo.Value = Nothing
        '
        'UCDatumOd
        '
        Resources.ApplyResources(Me.UCDatumOd, "UCDatumOd")
        Me.UCDatumOd.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumOd.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumOd.Name = "UCDatumOd"
        Me.UCDatumOd.Tag = ""
        Me.UCDatumOd.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumOd.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumOd.Value = Nothing
        '
        'Label19
        '
        Resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        Resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckDelitevPlacil)
        Me.GroupBox3.Controls.Add(Me.CheckGledenaplacila)
        Resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'CheckDelitevPlacil
        '
        Resources.ApplyResources(Me.CheckDelitevPlacil, "CheckDelitevPlacil")
        Me.CheckDelitevPlacil.Name = "CheckDelitevPlacil"
        Me.CheckDelitevPlacil.TabStop = False
        Me.CheckDelitevPlacil.UseVisualStyleBackColor = True
        '
        'CheckGledenaplacila
        '
        Resources.ApplyResources(Me.CheckGledenaplacila, "CheckGledenaplacila")
        Me.CheckGledenaplacila.Name = "CheckGledenaplacila"
        Me.CheckGledenaplacila.TabStop = False
        Me.CheckGledenaplacila.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DGstrm)
        Me.GroupBox1.Controls.Add(Me.Buttonstrm)
        Resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'DGstrm
        '
        Resources.ApplyResources(Me.DGstrm, "DGstrm")
        Me.DGstrm.Bindtext = ""
        Me.DGstrm.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGstrm.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGstrm.DGwidth = 0!
        Me.DGstrm.DovoliBrezValidacije = True
        Me.DGstrm.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGstrm.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGstrm.lblforecolor = System.Drawing.Color.Blue
        Me.DGstrm.lbltext = ""
        Me.DGstrm.Name = "DGstrm"
        Me.DGstrm.SQLcn = "WIS"
        Me.DGstrm.SQLdropdown = "Select Nalog,Opis  from nalogi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.DGstrm.SQLvalid = "Select nalog,opis  from nalogi where nalog='#Text#'"
        Me.DGstrm.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.DGstrm.sqlwherestring = "opis like '%#Text#%' ORDER BY OPIS"
        Me.DGstrm.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY OPIS"
        Me.DGstrm.textsize = 100.0!
        '
        'Buttonstrm
        '
        Resources.ApplyResources(Me.Buttonstrm, "Buttonstrm")
        Me.Buttonstrm.Name = "Buttonstrm"
        Me.Buttonstrm.TabStop = False
        Me.Buttonstrm.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Buttonzap)
        Me.GroupBox2.Controls.Add(Me.DGzap)
        Resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Buttonzap
        '
        Resources.ApplyResources(Me.Buttonzap, "Buttonzap")
        Me.Buttonzap.Name = "Buttonzap"
        Me.Buttonzap.TabStop = False
        Me.Buttonzap.UseVisualStyleBackColor = True
        '
        'DGzap
        '
        Resources.ApplyResources(Me.DGzap, "DGzap")
        Me.DGzap.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGzap.Bindtext = ""
        Me.DGzap.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGzap.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGzap.DGcolsizes = "80,fill"
        Me.DGzap.DGwidth = 0!
        Me.DGzap.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGzap.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGzap.lblforecolor = System.Drawing.Color.Navy
        Me.DGzap.lbltext = ""
        Me.DGzap.Name = "DGzap"
        Me.DGzap.SQLcn = "OD"
        Me.DGzap.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.DGzap.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.DGzap.SQLwherenum = "oznaka >= '#Text#'  order by oznaka "
        Me.DGzap.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.DGzap.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.DGzap.Tag = "Strm"
        Me.DGzap.textsize = 100.0!
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.AddNewItem = Nothing
        Me.TabelabindingNavigator.BackColor = System.Drawing.SystemColors.Control
        Me.TabelabindingNavigator.CountItem = Me.ToolStripLabel2
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.DeleteItem = Nothing
        Resources.ApplyResources(Me.TabelabindingNavigator, "TabelabindingNavigator")
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb})
        Me.TabelabindingNavigator.MoveFirstItem = Me.ToolStripButton15
        Me.TabelabindingNavigator.MoveLastItem = Me.ToolStripButton20
        Me.TabelabindingNavigator.MoveNextItem = Me.ToolStripButton19
        Me.TabelabindingNavigator.MovePreviousItem = Me.ToolStripButton18
        Me.TabelabindingNavigator.Name = "TabelabindingNavigator"
        Me.TabelabindingNavigator.PositionItem = Me.ToolStripTextBox2
        Me.TabelabindingNavigator.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        '
        'ToolStripButtonTiskaj
        '
        Resources.ApplyResources(Me.ToolStripButtonTiskaj, "ToolStripButtonTiskaj")
        Me.ToolStripButtonTiskaj.Name = "ToolStripButtonTiskaj"
        '
        'ToolStripButtonPredogled
        '
        Me.ToolStripButtonPredogled.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButtonPredogled, "ToolStripButtonPredogled")
        Me.ToolStripButtonPredogled.Name = "ToolStripButtonPredogled"
        '
        'ToolNovvnos
        '
        Resources.ApplyResources(Me.ToolNovvnos, "ToolNovvnos")
        Me.ToolNovvnos.Name = "ToolNovvnos"
        '
        'ToolStripVnos
        '
        Resources.ApplyResources(Me.ToolStripVnos, "ToolStripVnos")
        Me.ToolStripVnos.Name = "ToolStripVnos"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButton15, "ToolStripButton15")
        Me.ToolStripButton15.Name = "ToolStripButton15"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButton18, "ToolStripButton18")
        Me.ToolStripButton18.Name = "ToolStripButton18"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'ToolStripTextBox2
        '
        Resources.ApplyResources(Me.ToolStripTextBox2, "ToolStripTextBox2")
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        Resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButton19, "ToolStripButton19")
        Me.ToolStripButton19.Name = "ToolStripButton19"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButton20, "ToolStripButton20")
        Me.ToolStripButton20.Name = "ToolStripButton20"
        '
        'AddNewItem
        '
        Resources.ApplyResources(Me.AddNewItem, "AddNewItem")
        Me.AddNewItem.Name = "AddNewItem"
        '
        'DeleteItem
        '
        Resources.ApplyResources(Me.DeleteItem, "DeleteItem")
        Me.DeleteItem.Name = "DeleteItem"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'ToolStripButtonCopy
        '
        Me.ToolStripButtonCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButtonCopy, "ToolStripButtonCopy")
        Me.ToolStripButtonCopy.Name = "ToolStripButtonCopy"
        '
        'ToolStripButtonPaste
        '
        Me.ToolStripButtonPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButtonPaste, "ToolStripButtonPaste")
        Me.ToolStripButtonPaste.Name = "ToolStripButtonPaste"
        '
        'iscitext
        '
        Me.iscitext.Name = "iscitext"
        Resources.ApplyResources(Me.iscitext, "iscitext")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        Resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'ToolStripButtonIsci
        '
        Me.ToolStripButtonIsci.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButtonIsci, "ToolStripButtonIsci")
        Me.ToolStripButtonIsci.Name = "ToolStripButtonIsci"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        Resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'ToolStripButtonExcel
        '
        Me.ToolStripButtonExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButtonExcel, "ToolStripButtonExcel")
        Me.ToolStripButtonExcel.Name = "ToolStripButtonExcel"
        '
        'ToolStripButtonWord
        '
        Me.ToolStripButtonWord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.ToolStripButtonWord, "ToolStripButtonWord")
        Me.ToolStripButtonWord.Name = "ToolStripButtonWord"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        Resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'Pisigumb
        '
        Me.Pisigumb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Pisigumb.Checked = True
        Me.Pisigumb.CheckOnClick = True
        Me.Pisigumb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pisigumb.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.Pisigumb, "Pisigumb")
        Me.Pisigumb.Name = "Pisigumb"
        '
        'Citajgumb
        '
        Me.Citajgumb.CheckOnClick = True
        Me.Citajgumb.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Resources.ApplyResources(Me.Citajgumb, "Citajgumb")
        Me.Citajgumb.Name = "Citajgumb"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DGtabela)
        Resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "idepa"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Naziv"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "nivo"
        Me.DataGridViewComboBoxColumn1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Resources.ApplyResources(Me.DataGridViewComboBoxColumn1, "DataGridViewComboBoxColumn1")
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"0", "1", "2"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "konos1"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.DataPropertyName = "dk"
        Me.DataGridViewComboBoxColumn2.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Resources.ApplyResources(Me.DataGridViewComboBoxColumn2, "DataGridViewComboBoxColumn2")
        Me.DataGridViewComboBoxColumn2.Items.AddRange(New Object() {"B", "D", "S", ""})
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.DataPropertyName = "plusminus"
        Me.DataGridViewComboBoxColumn3.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Resources.ApplyResources(Me.DataGridViewComboBoxColumn3, "DataGridViewComboBoxColumn3")
        Me.DataGridViewComboBoxColumn3.Items.AddRange(New Object() {"+", "-"})
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ulica"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "posta"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "kraj"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ziro"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "davst"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "zavezanec"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "telefon1"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "telefon2"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "fax"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "email"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "valuta"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "skupina"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "oznaka"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "drz"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "skrbnik"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "tippart"
        Resources.ApplyResources(Me.DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DGcomboColumn1
        '
        Me.DGcomboColumn1.DGwidth = 0!
        Me.DGcomboColumn1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn1.DisplayStyleForCurrentCellOnly = True
        Resources.ApplyResources(Me.DGcomboColumn1, "DGcomboColumn1")
        Me.DGcomboColumn1.Name = "DGcomboColumn1"
        Me.DGcomboColumn1.TDgcol = Nothing
        Me.DGcomboColumn1.TDgcol1 = Nothing
        Me.DGcomboColumn1.TDgcol2 = Nothing
        Me.DGcomboColumn1.TDgcol3 = Nothing
        '
        'sifdelstrm
        '
        Resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "sifdelstrm"
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GroupBoxObdobjeStroski.ResumeLayout(False)
        Me.GroupBoxObdobjeStroski.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
