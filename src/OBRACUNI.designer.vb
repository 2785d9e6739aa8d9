Partial Class OBRACUNI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(OBRACUNI))
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGtabela = New System.Windows.Forms.DataGridView()
        Me.dgcollock = New System.Windows.Forms.DataGridViewImageColumn()
        Me.dgcoldatumo = New CYTELIO.DGDateColumn()
        Me.dgcoldatumi = New CYTELIO.DGDateColumn()
        Me.dgcoldatump = New CYTELIO.DGDateColumn()
        Me.dgcoltocka = New CYTELIO.DGNumericColumn()
        Me.dgcoltip = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcolopis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolnacindoh = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcolodtegljaji = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcolpredobracun = New CYTELIO.DGDateColumn()
        Me.dgcolpppm = New CYTELIO.DGNumericColumn()
        Me.dgcolmp = New CYTELIO.DGNumericColumn()
        Me.dgcolminpokosn = New CYTELIO.DGNumericColumn()
        Me.dgcolpbod = New CYTELIO.DGNumericColumn()
        Me.dgcopmbod = New CYTELIO.DGNumericColumn()
        Me.dgcolkoeftednov = New CYTELIO.DGNumericColumn()
        Me.dgcolkoeftednovfix = New CYTELIO.DGNumericColumn()
        Me.dgcoldelezrazlike = New CYTELIO.DGNumericColumn()
        Me.dgcolstatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolindref = New CYTELIO.DGNumericColumn()
        Me.dgcolvpmbod = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcolpaket = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcoltemeljnica = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Gumbizpisi = New System.Windows.Forms.Button()
        Me.GumbVnosplacil = New System.Windows.Forms.Button()
        Me.Gumbnovi = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckPreveri = New System.Windows.Forms.CheckBox()
        Me.dodaj_dod = New System.Windows.Forms.CheckBox()
        Me.dodaj_min = New System.Windows.Forms.CheckBox()
        Me.GumbObracunaj = New System.Windows.Forms.Button()
        Me.Zap1 = New CYTELIO.DGcombo()
        Me.Zap0 = New CYTELIO.DGcombo()
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPredogled = New System.Windows.Forms.ToolStripButton()
        Me.ToolNovvnos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripVnos = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripTextBox2 = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator17 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton()
        Me.AddNewItem = New System.Windows.Forms.ToolStripButton()
        Me.DeleteItem = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonBrisi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonCopy = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPaste = New System.Windows.Forms.ToolStripButton()
        Me.iscitext = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator19 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonIsci = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator20 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonDoh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPromet = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonDPZ = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonVzdrzevani = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator21 = New System.Windows.Forms.ToolStripSeparator()
        Me.Pisigumb = New System.Windows.Forms.ToolStripButton()
        Me.Citajgumb = New System.Windows.Forms.ToolStripButton()
        Me.delitevstrm = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgNumericColumn1 = New CYTELIO.DGNumericColumn()
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewComboBoxColumn3 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DgNumericColumn2 = New CYTELIO.DGNumericColumn()
        Me.DataGridViewComboBoxColumn4 = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DgNumericColumn3 = New CYTELIO.DGNumericColumn()
        Me.DgNumericColumn4 = New CYTELIO.DGNumericColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGcomboColumn1 = New CYTELIO.DGcomboColumn()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Filtermenu.SuspendLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        DataGridViewCellStyle22.BackColor = System.Drawing.Color.AliceBlue
        Me.DGtabela.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle22
        Me.DGtabela.AutoGenerateColumns = False
        resources.ApplyResources(Me.DGtabela, "DGtabela")
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcollock, Me.dgcoldatumo, Me.dgcoldatumi, Me.dgcoldatump, Me.dgcoltocka, Me.dgcoltip, Me.dgcolopis, Me.dgcolnacindoh, Me.dgcolodtegljaji, Me.dgcolpredobracun, Me.dgcolpppm, Me.dgcolmp, Me.dgcolminpokosn, Me.dgcolpbod, Me.dgcopmbod, Me.dgcolkoeftednov, Me.dgcolkoeftednovfix, Me.dgcoldelezrazlike, Me.dgcolstatus, Me.dgcolindref, Me.dgcolvpmbod, Me.dgcolpaket, Me.dgcoltemeljnica})
        Me.DGtabela.ContextMenuStrip = Me.Filtermenu
        Me.DGtabela.DataSource = Me.TABELABindingSource
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.RowTemplate.Height = 25
        '
        'dgcollock
        '
        resources.ApplyResources(Me.dgcollock, "dgcollock")
        Me.dgcollock.Name = "dgcollock"
        Me.dgcollock.ReadOnly = True
        '
        'dgcoldatumo
        '
        Me.dgcoldatumo.DataPropertyName = "datumo"
        DataGridViewCellStyle14.Format = "d"
        Me.dgcoldatumo.DefaultCellStyle = DataGridViewCellStyle14
        resources.ApplyResources(Me.dgcoldatumo, "dgcoldatumo")
        Me.dgcoldatumo.Name = "dgcoldatumo"
        Me.dgcoldatumo.ReadOnly = True
        Me.dgcoldatumo.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcoldatumo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcoldatumi
        '
        Me.dgcoldatumi.DataPropertyName = "datumi"
        DataGridViewCellStyle15.Format = "d"
        Me.dgcoldatumi.DefaultCellStyle = DataGridViewCellStyle15
        resources.ApplyResources(Me.dgcoldatumi, "dgcoldatumi")
        Me.dgcoldatumi.Name = "dgcoldatumi"
        Me.dgcoldatumi.ReadOnly = True
        Me.dgcoldatumi.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcoldatumi.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcoldatump
        '
        Me.dgcoldatump.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgcoldatump.DataPropertyName = "datump"
        DataGridViewCellStyle16.Format = "d"
        Me.dgcoldatump.DefaultCellStyle = DataGridViewCellStyle16
        resources.ApplyResources(Me.dgcoldatump, "dgcoldatump")
        Me.dgcoldatump.Name = "dgcoldatump"
        Me.dgcoldatump.ReadOnly = True
        Me.dgcoldatump.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcoldatump.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcoltocka
        '
        Me.dgcoltocka.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgcoltocka.DataPropertyName = "tocka"
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle17.Format = "N2"
        Me.dgcoltocka.DefaultCellStyle = DataGridViewCellStyle17
        resources.ApplyResources(Me.dgcoltocka, "dgcoltocka")
        Me.dgcoltocka.Name = "dgcoltocka"
        Me.dgcoltocka.ReadOnly = True
        Me.dgcoltocka.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcoltocka.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcoltip
        '
        Me.dgcoltip.DataPropertyName = "tip"
        Me.dgcoltip.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcoltip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.dgcoltip, "dgcoltip")
        Me.dgcoltip.Items.AddRange(New Object() {"P", "R", "D", "N"})
        Me.dgcoltip.Name = "dgcoltip"
        Me.dgcoltip.ReadOnly = True
        Me.dgcoltip.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcoltip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcolopis
        '
        Me.dgcolopis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.dgcolopis.DataPropertyName = "opis"
        resources.ApplyResources(Me.dgcolopis, "dgcolopis")
        Me.dgcolopis.Name = "dgcolopis"
        Me.dgcolopis.ReadOnly = True
        '
        'dgcolnacindoh
        '
        Me.dgcolnacindoh.DataPropertyName = "nacindoh"
        Me.dgcolnacindoh.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcolnacindoh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.dgcolnacindoh, "dgcolnacindoh")
        Me.dgcolnacindoh.Items.AddRange(New Object() {"L", "P", "K", "S", "M"})
        Me.dgcolnacindoh.Name = "dgcolnacindoh"
        Me.dgcolnacindoh.ReadOnly = True
        Me.dgcolnacindoh.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcolnacindoh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcolodtegljaji
        '
        Me.dgcolodtegljaji.DataPropertyName = "odtegljaji"
        Me.dgcolodtegljaji.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcolodtegljaji.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.dgcolodtegljaji, "dgcolodtegljaji")
        Me.dgcolodtegljaji.Items.AddRange(New Object() {"D", "N"})
        Me.dgcolodtegljaji.Name = "dgcolodtegljaji"
        Me.dgcolodtegljaji.ReadOnly = True
        Me.dgcolodtegljaji.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcolodtegljaji.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcolpredobracun
        '
        Me.dgcolpredobracun.DataPropertyName = "predobracun"
        DataGridViewCellStyle18.Format = "d"
        DataGridViewCellStyle18.NullValue = Nothing
        Me.dgcolpredobracun.DefaultCellStyle = DataGridViewCellStyle18
        resources.ApplyResources(Me.dgcolpredobracun, "dgcolpredobracun")
        Me.dgcolpredobracun.Name = "dgcolpredobracun"
        Me.dgcolpredobracun.ReadOnly = True
        '
        'dgcolpppm
        '
        Me.dgcolpppm.DataPropertyName = "pppm"
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle19.Format = "N2"
        Me.dgcolpppm.DefaultCellStyle = DataGridViewCellStyle19
        resources.ApplyResources(Me.dgcolpppm, "dgcolpppm")
        Me.dgcolpppm.Name = "dgcolpppm"
        Me.dgcolpppm.ReadOnly = True
        '
        'dgcolmp
        '
        Me.dgcolmp.DataPropertyName = "mp"
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle20.Format = "N2"
        Me.dgcolmp.DefaultCellStyle = DataGridViewCellStyle20
        resources.ApplyResources(Me.dgcolmp, "dgcolmp")
        Me.dgcolmp.Name = "dgcolmp"
        Me.dgcolmp.ReadOnly = True
        '
        'dgcolminpokosn
        '
        Me.dgcolminpokosn.DataPropertyName = "minpokosn"
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle21.Format = "N2"
        Me.dgcolminpokosn.DefaultCellStyle = DataGridViewCellStyle21
        resources.ApplyResources(Me.dgcolminpokosn, "dgcolminpokosn")
        Me.dgcolminpokosn.Name = "dgcolminpokosn"
        Me.dgcolminpokosn.ReadOnly = True
        '
        'dgcolpbod
        '
        Me.dgcolpbod.DataPropertyName = "pbod"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.dgcolpbod.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.dgcolpbod, "dgcolpbod")
        Me.dgcolpbod.Name = "dgcolpbod"
        Me.dgcolpbod.ReadOnly = True
        '
        'dgcopmbod
        '
        Me.dgcopmbod.DataPropertyName = "mbod"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.dgcopmbod.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgcopmbod, "dgcopmbod")
        Me.dgcopmbod.Name = "dgcopmbod"
        Me.dgcopmbod.ReadOnly = True
        '
        'dgcolkoeftednov
        '
        Me.dgcolkoeftednov.DataPropertyName = "koeftednov"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.dgcolkoeftednov.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.dgcolkoeftednov, "dgcolkoeftednov")
        Me.dgcolkoeftednov.Name = "dgcolkoeftednov"
        Me.dgcolkoeftednov.ReadOnly = True
        '
        'dgcolkoeftednovfix
        '
        Me.dgcolkoeftednovfix.DataPropertyName = "koeftednovfix"
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle4.Format = "N2"
        Me.dgcolkoeftednovfix.DefaultCellStyle = DataGridViewCellStyle4
        resources.ApplyResources(Me.dgcolkoeftednovfix, "dgcolkoeftednovfix")
        Me.dgcolkoeftednovfix.Name = "dgcolkoeftednovfix"
        Me.dgcolkoeftednovfix.ReadOnly = True
        '
        'dgcoldelezrazlike
        '
        Me.dgcoldelezrazlike.DataPropertyName = "delezrazlike"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle5.Format = "N2"
        Me.dgcoldelezrazlike.DefaultCellStyle = DataGridViewCellStyle5
        resources.ApplyResources(Me.dgcoldelezrazlike, "dgcoldelezrazlike")
        Me.dgcoldelezrazlike.Name = "dgcoldelezrazlike"
        Me.dgcoldelezrazlike.ReadOnly = True
        '
        'dgcolstatus
        '
        Me.dgcolstatus.DataPropertyName = "status"
        resources.ApplyResources(Me.dgcolstatus, "dgcolstatus")
        Me.dgcolstatus.Name = "dgcolstatus"
        Me.dgcolstatus.ReadOnly = True
        '
        'dgcolindref
        '
        Me.dgcolindref.DataPropertyName = "indref"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgcolindref.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.dgcolindref, "dgcolindref")
        Me.dgcolindref.Name = "dgcolindref"
        Me.dgcolindref.ReadOnly = True
        '
        'dgcolvpmbod
        '
        Me.dgcolvpmbod.DataPropertyName = "vpmbod"
        Me.dgcolvpmbod.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.dgcolvpmbod, "dgcolvpmbod")
        Me.dgcolvpmbod.Items.AddRange(New Object() {"RI", "DI", "ZI", "II"})
        Me.dgcolvpmbod.Name = "dgcolvpmbod"
        Me.dgcolvpmbod.ReadOnly = True
        '
        'dgcolpaket
        '
        Me.dgcolpaket.DataPropertyName = "paket"
        resources.ApplyResources(Me.dgcolpaket, "dgcolpaket")
        Me.dgcolpaket.Name = "dgcolpaket"
        Me.dgcolpaket.ReadOnly = True
        '
        'dgcoltemeljnica
        '
        Me.dgcoltemeljnica.DataPropertyName = "temeljnica"
        resources.ApplyResources(Me.dgcoltemeljnica, "dgcoltemeljnica")
        Me.dgcoltemeljnica.Name = "dgcoltemeljnica"
        Me.dgcoltemeljnica.ReadOnly = True
        '
        'Filtermenu
        '
        Me.Filtermenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.filtertext, Me.FilterToolStripMenuItem, Me.FilterZIzločitvijoVsebineToolStripMenuItem, Me.OdstraniFilterToolStripMenuItem, Me.ToolStripSeparator1, Me.ToolStripComboBox1})
        Me.Filtermenu.Name = "ContextMenuStrip1"
        resources.ApplyResources(Me.Filtermenu, "Filtermenu")
        '
        'filtertext
        '
        resources.ApplyResources(Me.filtertext, "filtertext")
        Me.filtertext.ForeColor = System.Drawing.Color.Blue
        Me.filtertext.Name = "filtertext"
        '
        'FilterToolStripMenuItem
        '
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        resources.ApplyResources(Me.FilterToolStripMenuItem, "FilterToolStripMenuItem")
        '
        'FilterZIzločitvijoVsebineToolStripMenuItem
        '
        Me.FilterZIzločitvijoVsebineToolStripMenuItem.Name = "FilterZIzločitvijoVsebineToolStripMenuItem"
        resources.ApplyResources(Me.FilterZIzločitvijoVsebineToolStripMenuItem, "FilterZIzločitvijoVsebineToolStripMenuItem")
        '
        'OdstraniFilterToolStripMenuItem
        '
        Me.OdstraniFilterToolStripMenuItem.Name = "OdstraniFilterToolStripMenuItem"
        resources.ApplyResources(Me.OdstraniFilterToolStripMenuItem, "OdstraniFilterToolStripMenuItem")
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        resources.ApplyResources(Me.ToolStripSeparator1, "ToolStripSeparator1")
        '
        'ToolStripComboBox1
        '
        Me.ToolStripComboBox1.Name = "ToolStripComboBox1"
        resources.ApplyResources(Me.ToolStripComboBox1, "ToolStripComboBox1")
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel13.Controls.Add(Me.Gumbizpisi)
        Me.Panel13.Controls.Add(Me.GumbVnosplacil)
        Me.Panel13.Controls.Add(Me.Gumbnovi)
        Me.Panel13.Controls.Add(Me.GroupBox1)
        Me.Panel13.Controls.Add(Me.TabelabindingNavigator)
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'Gumbizpisi
        '
        resources.ApplyResources(Me.Gumbizpisi, "Gumbizpisi")
        Me.Gumbizpisi.Name = "Gumbizpisi"
        Me.Gumbizpisi.UseVisualStyleBackColor = True
        '
        'GumbVnosplacil
        '
        resources.ApplyResources(Me.GumbVnosplacil, "GumbVnosplacil")
        Me.GumbVnosplacil.Name = "GumbVnosplacil"
        Me.GumbVnosplacil.UseVisualStyleBackColor = True
        '
        'Gumbnovi
        '
        resources.ApplyResources(Me.Gumbnovi, "Gumbnovi")
        Me.Gumbnovi.Name = "Gumbnovi"
        Me.Gumbnovi.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckPreveri)
        Me.GroupBox1.Controls.Add(Me.dodaj_dod)
        Me.GroupBox1.Controls.Add(Me.dodaj_min)
        Me.GroupBox1.Controls.Add(Me.GumbObracunaj)
        Me.GroupBox1.Controls.Add(Me.Zap1)
        Me.GroupBox1.Controls.Add(Me.Zap0)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'CheckPreveri
        '
        Me.CheckPreveri.Checked = True
        Me.CheckPreveri.CheckState = System.Windows.Forms.CheckState.Checked
        resources.ApplyResources(Me.CheckPreveri, "CheckPreveri")
        Me.CheckPreveri.Name = "CheckPreveri"
        Me.CheckPreveri.UseVisualStyleBackColor = True
        '
        'dodaj_dod
        '
        resources.ApplyResources(Me.dodaj_dod, "dodaj_dod")
        Me.dodaj_dod.Name = "dodaj_dod"
        Me.dodaj_dod.UseVisualStyleBackColor = True
        '
        'dodaj_min
        '
        resources.ApplyResources(Me.dodaj_min, "dodaj_min")
        Me.dodaj_min.Name = "dodaj_min"
        Me.dodaj_min.UseVisualStyleBackColor = True
        '
        'GumbObracunaj
        '
        resources.ApplyResources(Me.GumbObracunaj, "GumbObracunaj")
        Me.GumbObracunaj.Name = "GumbObracunaj"
        Me.GumbObracunaj.UseVisualStyleBackColor = True
        '
        'Zap1
        '
        resources.ApplyResources(Me.Zap1, "Zap1")
        Me.Zap1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1.Bindtext = ""
        Me.Zap1.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1.DGcolsizes = "80,fill"
        Me.Zap1.DGwidth = 0!
        Me.Zap1.DovoliBrezValidacije = True
        Me.Zap1.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1.lbltext = ""
        Me.Zap1.Name = "Zap1"
        Me.Zap1.SQLcn = "OD"
        Me.Zap1.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.Zap1.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap1.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1.Tag = ""
        Me.Zap1.textsize = 80.0!
        '
        'Zap0
        '
        resources.ApplyResources(Me.Zap0, "Zap0")
        Me.Zap0.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0.Bindtext = ""
        Me.Zap0.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0.DGcolsizes = "80,fill"
        Me.Zap0.DGwidth = 0!
        Me.Zap0.DovoliBrezValidacije = True
        Me.Zap0.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0.lbltext = ""
        Me.Zap0.Name = "Zap0"
        Me.Zap0.SQLcn = "OD"
        Me.Zap0.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.Zap0.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap0.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0.Tag = ""
        Me.Zap0.textsize = 80.0!
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.AddNewItem = Nothing
        Me.TabelabindingNavigator.BackColor = System.Drawing.SystemColors.Control
        Me.TabelabindingNavigator.CountItem = Me.ToolStripLabel2
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.DeleteItem = Nothing
        resources.ApplyResources(Me.TabelabindingNavigator, "TabelabindingNavigator")
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonBrisi, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonDoh, Me.ToolStripButtonPromet, Me.ToolStripButtonDPZ, Me.ToolStripButtonVzdrzevani, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.delitevstrm, Me.ToolStripButtonZgodovina})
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
        resources.ApplyResources(Me.ToolStripLabel2, "ToolStripLabel2")
        '
        'ToolStripButtonTiskaj
        '
        resources.ApplyResources(Me.ToolStripButtonTiskaj, "ToolStripButtonTiskaj")
        Me.ToolStripButtonTiskaj.Name = "ToolStripButtonTiskaj"
        '
        'ToolStripButtonPredogled
        '
        Me.ToolStripButtonPredogled.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonPredogled, "ToolStripButtonPredogled")
        Me.ToolStripButtonPredogled.Name = "ToolStripButtonPredogled"
        '
        'ToolNovvnos
        '
        resources.ApplyResources(Me.ToolNovvnos, "ToolNovvnos")
        Me.ToolNovvnos.Name = "ToolNovvnos"
        '
        'ToolStripVnos
        '
        resources.ApplyResources(Me.ToolStripVnos, "ToolStripVnos")
        Me.ToolStripVnos.Name = "ToolStripVnos"
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton15, "ToolStripButton15")
        Me.ToolStripButton15.Name = "ToolStripButton15"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        resources.ApplyResources(Me.ToolStripSeparator15, "ToolStripSeparator15")
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton18, "ToolStripButton18")
        Me.ToolStripButton18.Name = "ToolStripButton18"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        resources.ApplyResources(Me.ToolStripSeparator16, "ToolStripSeparator16")
        '
        'ToolStripTextBox2
        '
        resources.ApplyResources(Me.ToolStripTextBox2, "ToolStripTextBox2")
        Me.ToolStripTextBox2.Name = "ToolStripTextBox2"
        '
        'ToolStripSeparator17
        '
        Me.ToolStripSeparator17.Name = "ToolStripSeparator17"
        resources.ApplyResources(Me.ToolStripSeparator17, "ToolStripSeparator17")
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton19, "ToolStripButton19")
        Me.ToolStripButton19.Name = "ToolStripButton19"
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButton20, "ToolStripButton20")
        Me.ToolStripButton20.Name = "ToolStripButton20"
        '
        'AddNewItem
        '
        resources.ApplyResources(Me.AddNewItem, "AddNewItem")
        Me.AddNewItem.Name = "AddNewItem"
        '
        'DeleteItem
        '
        resources.ApplyResources(Me.DeleteItem, "DeleteItem")
        Me.DeleteItem.Name = "DeleteItem"
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        resources.ApplyResources(Me.ToolStripSeparator18, "ToolStripSeparator18")
        '
        'ToolStripButtonBrisi
        '
        resources.ApplyResources(Me.ToolStripButtonBrisi, "ToolStripButtonBrisi")
        Me.ToolStripButtonBrisi.Name = "ToolStripButtonBrisi"
        '
        'ToolStripButtonCopy
        '
        Me.ToolStripButtonCopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonCopy, "ToolStripButtonCopy")
        Me.ToolStripButtonCopy.Name = "ToolStripButtonCopy"
        '
        'ToolStripButtonPaste
        '
        Me.ToolStripButtonPaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonPaste, "ToolStripButtonPaste")
        Me.ToolStripButtonPaste.Name = "ToolStripButtonPaste"
        '
        'iscitext
        '
        Me.iscitext.Name = "iscitext"
        resources.ApplyResources(Me.iscitext, "iscitext")
        '
        'ToolStripSeparator19
        '
        Me.ToolStripSeparator19.Name = "ToolStripSeparator19"
        resources.ApplyResources(Me.ToolStripSeparator19, "ToolStripSeparator19")
        '
        'ToolStripButtonIsci
        '
        Me.ToolStripButtonIsci.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonIsci, "ToolStripButtonIsci")
        Me.ToolStripButtonIsci.Name = "ToolStripButtonIsci"
        '
        'ToolStripSeparator20
        '
        Me.ToolStripSeparator20.Name = "ToolStripSeparator20"
        resources.ApplyResources(Me.ToolStripSeparator20, "ToolStripSeparator20")
        '
        'ToolStripButtonExcel
        '
        Me.ToolStripButtonExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonExcel, "ToolStripButtonExcel")
        Me.ToolStripButtonExcel.Name = "ToolStripButtonExcel"
        '
        'ToolStripButtonDoh
        '
        resources.ApplyResources(Me.ToolStripButtonDoh, "ToolStripButtonDoh")
        Me.ToolStripButtonDoh.Name = "ToolStripButtonDoh"
        '
        'ToolStripButtonPromet
        '
        resources.ApplyResources(Me.ToolStripButtonPromet, "ToolStripButtonPromet")
        Me.ToolStripButtonPromet.Name = "ToolStripButtonPromet"
        '
        'ToolStripButtonDPZ
        '
        resources.ApplyResources(Me.ToolStripButtonDPZ, "ToolStripButtonDPZ")
        Me.ToolStripButtonDPZ.Name = "ToolStripButtonDPZ"
        '
        'ToolStripButtonVzdrzevani
        '
        resources.ApplyResources(Me.ToolStripButtonVzdrzevani, "ToolStripButtonVzdrzevani")
        Me.ToolStripButtonVzdrzevani.Name = "ToolStripButtonVzdrzevani"
        '
        'ToolStripSeparator21
        '
        Me.ToolStripSeparator21.Name = "ToolStripSeparator21"
        resources.ApplyResources(Me.ToolStripSeparator21, "ToolStripSeparator21")
        '
        'Pisigumb
        '
        Me.Pisigumb.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Pisigumb.Checked = True
        Me.Pisigumb.CheckOnClick = True
        Me.Pisigumb.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Pisigumb.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Pisigumb, "Pisigumb")
        Me.Pisigumb.Name = "Pisigumb"
        '
        'Citajgumb
        '
        Me.Citajgumb.CheckOnClick = True
        Me.Citajgumb.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.Citajgumb, "Citajgumb")
        Me.Citajgumb.Name = "Citajgumb"
        '
        'delitevstrm
        '
        Me.delitevstrm.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.delitevstrm, "delitevstrm")
        Me.delitevstrm.Name = "delitevstrm"
        '
        'ToolStripButtonZgodovina
        '
        Me.ToolStripButtonZgodovina.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripButtonZgodovina.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonZgodovina, "ToolStripButtonZgodovina")
        Me.ToolStripButtonZgodovina.Name = "ToolStripButtonZgodovina"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DGtabela)
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Name = "Panel1"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "idepa"
        DataGridViewCellStyle7.Format = "d"
        DataGridViewCellStyle7.NullValue = Nothing
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Naziv"
        DataGridViewCellStyle8.Format = "d"
        DataGridViewCellStyle8.NullValue = Nothing
        Me.DataGridViewTextBoxColumn2.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "konos1"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DgNumericColumn1
        '
        Me.DgNumericColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DgNumericColumn1.DataPropertyName = "tocka"
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle9.Format = "N2"
        Me.DgNumericColumn1.DefaultCellStyle = DataGridViewCellStyle9
        resources.ApplyResources(Me.DgNumericColumn1, "DgNumericColumn1")
        Me.DgNumericColumn1.Name = "DgNumericColumn1"
        Me.DgNumericColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgNumericColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "nivo"
        Me.DataGridViewComboBoxColumn1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DataGridViewComboBoxColumn1.DisplayStyleForCurrentCellOnly = True
        Me.DataGridViewComboBoxColumn1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DataGridViewComboBoxColumn1, "DataGridViewComboBoxColumn1")
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"0", "1", "2"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.ReadOnly = True
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ulica"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.DataPropertyName = "dk"
        Me.DataGridViewComboBoxColumn2.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DataGridViewComboBoxColumn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DataGridViewComboBoxColumn2, "DataGridViewComboBoxColumn2")
        Me.DataGridViewComboBoxColumn2.Items.AddRange(New Object() {"B", "D", "S", ""})
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.ReadOnly = True
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.DataPropertyName = "plusminus"
        Me.DataGridViewComboBoxColumn3.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DataGridViewComboBoxColumn3.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DataGridViewComboBoxColumn3, "DataGridViewComboBoxColumn3")
        Me.DataGridViewComboBoxColumn3.Items.AddRange(New Object() {"+", "-"})
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.ReadOnly = True
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "posta"
        DataGridViewCellStyle10.Format = "d"
        DataGridViewCellStyle10.NullValue = Nothing
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle10
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DgNumericColumn2
        '
        Me.DgNumericColumn2.DataPropertyName = "indref"
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DgNumericColumn2.DefaultCellStyle = DataGridViewCellStyle11
        resources.ApplyResources(Me.DgNumericColumn2, "DgNumericColumn2")
        Me.DgNumericColumn2.Name = "DgNumericColumn2"
        '
        'DataGridViewComboBoxColumn4
        '
        Me.DataGridViewComboBoxColumn4.DataPropertyName = "vpmbod"
        Me.DataGridViewComboBoxColumn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.DataGridViewComboBoxColumn4, "DataGridViewComboBoxColumn4")
        Me.DataGridViewComboBoxColumn4.Items.AddRange(New Object() {"RI", "DI", "ZI", "II"})
        Me.DataGridViewComboBoxColumn4.Name = "DataGridViewComboBoxColumn4"
        '
        'DgNumericColumn3
        '
        Me.DgNumericColumn3.DataPropertyName = "pppm"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DgNumericColumn3.DefaultCellStyle = DataGridViewCellStyle12
        resources.ApplyResources(Me.DgNumericColumn3, "DgNumericColumn3")
        Me.DgNumericColumn3.Name = "DgNumericColumn3"
        '
        'DgNumericColumn4
        '
        Me.DgNumericColumn4.DataPropertyName = "mp"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.DgNumericColumn4.DefaultCellStyle = DataGridViewCellStyle13
        resources.ApplyResources(Me.DgNumericColumn4, "DgNumericColumn4")
        Me.DgNumericColumn4.Name = "DgNumericColumn4"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "kraj"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn6, "DataGridViewTextBoxColumn6")
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "ziro"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn7, "DataGridViewTextBoxColumn7")
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "davst"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "zavezanec"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn9, "DataGridViewTextBoxColumn9")
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "telefon1"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn10, "DataGridViewTextBoxColumn10")
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "telefon2"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn11, "DataGridViewTextBoxColumn11")
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "fax"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn12, "DataGridViewTextBoxColumn12")
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "email"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn13, "DataGridViewTextBoxColumn13")
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "valuta"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn14, "DataGridViewTextBoxColumn14")
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "skupina"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn15, "DataGridViewTextBoxColumn15")
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "oznaka"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn16, "DataGridViewTextBoxColumn16")
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "drz"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn17, "DataGridViewTextBoxColumn17")
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "skrbnik"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn18, "DataGridViewTextBoxColumn18")
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "tippart"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn19, "DataGridViewTextBoxColumn19")
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DGcomboColumn1
        '
        Me.DGcomboColumn1.DGwidth = 0!
        Me.DGcomboColumn1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn1.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn1, "DGcomboColumn1")
        Me.DGcomboColumn1.Name = "DGcomboColumn1"
        Me.DGcomboColumn1.TDgcol = Nothing
        Me.DGcomboColumn1.TDgcol1 = Nothing
        Me.DGcomboColumn1.TDgcol2 = Nothing
        Me.DGcomboColumn1.TDgcol3 = Nothing
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Unlock-icon.png")
        Me.ImageList1.Images.SetKeyName(1, "Lock-icon.png")
        '
        'OBRACUNI
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "OBRACUNI"
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
