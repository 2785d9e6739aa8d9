<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sifprispevki
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sifprispevki))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGtabela = New CYTELIO.ucTabela()
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox()
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonPredogled = New System.Windows.Forms.ToolStripButton()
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
        Me.ToolStripButtonPonastavi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGcomboColumn1 = New CYTELIO.DGcomboColumn()
        Me.DgNumericColumn1 = New CYTELIO.DGNumericColumn()
        Me.DGcomboColumn2 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn3 = New CYTELIO.DGcomboColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DGcomboColumn4 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn5 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn6 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn7 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn8 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn9 = New CYTELIO.DGcomboColumn()
        Me.DGcomboColumn10 = New CYTELIO.DGcomboColumn()
        Me.dgcolsifra = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolnaziv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolprocent = New CYTELIO.DGNumericColumn()
        Me.dgcoltip = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcolziro = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolmodel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolsklic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolBen = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.dgcoldodatninaziv = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Filtermenu.SuspendLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGtabela
        '
        Me.DGtabela.AllowUserToOrderColumns = True
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Lavender
        Me.DGtabela.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGtabela.AutoGenerateColumns = False
        resources.ApplyResources(Me.DGtabela, "DGtabela")
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcolsifra, Me.dgcolnaziv, Me.dgcolprocent, Me.dgcoltip, Me.dgcolziro, Me.dgcolmodel, Me.dgcolsklic, Me.dgcolBen, Me.dgcoldodatninaziv})
        Me.DGtabela.ContextMenuStrip = Me.Filtermenu
        Me.DGtabela.DataSource = Me.TABELABindingSource
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.RowTemplate.Height = 25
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
        Me.Panel13.BackColor = System.Drawing.Color.Lavender
        Me.Panel13.Controls.Add(Me.TabelabindingNavigator)
        resources.ApplyResources(Me.Panel13, "Panel13")
        Me.Panel13.Name = "Panel13"
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.AddNewItem = Nothing
        Me.TabelabindingNavigator.BackColor = System.Drawing.SystemColors.Control
        Me.TabelabindingNavigator.CountItem = Me.ToolStripLabel2
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.DeleteItem = Nothing
        resources.ApplyResources(Me.TabelabindingNavigator, "TabelabindingNavigator")
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.ToolStripButtonPonastavi, Me.ToolStripButtonZgodovina})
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
        'ToolStripButtonWord
        '
        Me.ToolStripButtonWord.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        resources.ApplyResources(Me.ToolStripButtonWord, "ToolStripButtonWord")
        Me.ToolStripButtonWord.Name = "ToolStripButtonWord"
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
        'ToolStripButtonPonastavi
        '
        Me.ToolStripButtonPonastavi.Image = My.Resources.Resources.ArrangeSideBySideHS
        resources.ApplyResources(Me.ToolStripButtonPonastavi, "ToolStripButtonPonastavi")
        Me.ToolStripButtonPonastavi.Name = "ToolStripButtonPonastavi"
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
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "practip"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "opis"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DGcomboColumn1
        '
        Me.DGcomboColumn1.DataPropertyName = "skupina"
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
        'DgNumericColumn1
        '
        Me.DgNumericColumn1.DataPropertyName = "zadnja"
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        Me.DgNumericColumn1.DefaultCellStyle = DataGridViewCellStyle7
        resources.ApplyResources(Me.DgNumericColumn1, "DgNumericColumn1")
        Me.DgNumericColumn1.Name = "DgNumericColumn1"
        Me.DgNumericColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DgNumericColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DGcomboColumn2
        '
        Me.DGcomboColumn2.DataPropertyName = "konto"
        Me.DGcomboColumn2.DGwidth = 0!
        Me.DGcomboColumn2.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn2.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn2, "DGcomboColumn2")
        Me.DGcomboColumn2.Name = "DGcomboColumn2"
        Me.DGcomboColumn2.TDgcol = Nothing
        Me.DGcomboColumn2.TDgcol1 = Nothing
        Me.DGcomboColumn2.TDgcol2 = Nothing
        Me.DGcomboColumn2.TDgcol3 = Nothing
        '
        'DGcomboColumn3
        '
        Me.DGcomboColumn3.DataPropertyName = "pkonto"
        Me.DGcomboColumn3.DGwidth = 0!
        Me.DGcomboColumn3.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn3.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn3, "DGcomboColumn3")
        Me.DGcomboColumn3.Name = "DGcomboColumn3"
        Me.DGcomboColumn3.TDgcol = Nothing
        Me.DGcomboColumn3.TDgcol1 = Nothing
        Me.DGcomboColumn3.TDgcol2 = Nothing
        Me.DGcomboColumn3.TDgcol3 = Nothing
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "strm"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DGcomboColumn4
        '
        Me.DGcomboColumn4.DataPropertyName = "konto1doma"
        Me.DGcomboColumn4.DGwidth = 0!
        Me.DGcomboColumn4.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn4.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn4, "DGcomboColumn4")
        Me.DGcomboColumn4.Name = "DGcomboColumn4"
        Me.DGcomboColumn4.TDgcol = Nothing
        Me.DGcomboColumn4.TDgcol1 = Nothing
        Me.DGcomboColumn4.TDgcol2 = Nothing
        Me.DGcomboColumn4.TDgcol3 = Nothing
        '
        'DGcomboColumn5
        '
        Me.DGcomboColumn5.DataPropertyName = "konto2doma"
        Me.DGcomboColumn5.DGwidth = 0!
        Me.DGcomboColumn5.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn5.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn5, "DGcomboColumn5")
        Me.DGcomboColumn5.Name = "DGcomboColumn5"
        Me.DGcomboColumn5.TDgcol = Nothing
        Me.DGcomboColumn5.TDgcol1 = Nothing
        Me.DGcomboColumn5.TDgcol2 = Nothing
        Me.DGcomboColumn5.TDgcol3 = Nothing
        '
        'DGcomboColumn6
        '
        Me.DGcomboColumn6.DataPropertyName = "konto1uvoz"
        Me.DGcomboColumn6.DGwidth = 0!
        Me.DGcomboColumn6.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn6.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn6, "DGcomboColumn6")
        Me.DGcomboColumn6.Name = "DGcomboColumn6"
        Me.DGcomboColumn6.TDgcol = Nothing
        Me.DGcomboColumn6.TDgcol1 = Nothing
        Me.DGcomboColumn6.TDgcol2 = Nothing
        Me.DGcomboColumn6.TDgcol3 = Nothing
        '
        'DGcomboColumn7
        '
        Me.DGcomboColumn7.DataPropertyName = "konto2uvoz"
        Me.DGcomboColumn7.DGwidth = 0!
        Me.DGcomboColumn7.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn7.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn7, "DGcomboColumn7")
        Me.DGcomboColumn7.Name = "DGcomboColumn7"
        Me.DGcomboColumn7.TDgcol = Nothing
        Me.DGcomboColumn7.TDgcol1 = Nothing
        Me.DGcomboColumn7.TDgcol2 = Nothing
        Me.DGcomboColumn7.TDgcol3 = Nothing
        '
        'DGcomboColumn8
        '
        Me.DGcomboColumn8.DataPropertyName = "konto1tuj"
        Me.DGcomboColumn8.DGwidth = 0!
        Me.DGcomboColumn8.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn8.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn8, "DGcomboColumn8")
        Me.DGcomboColumn8.Name = "DGcomboColumn8"
        Me.DGcomboColumn8.TDgcol = Nothing
        Me.DGcomboColumn8.TDgcol1 = Nothing
        Me.DGcomboColumn8.TDgcol2 = Nothing
        Me.DGcomboColumn8.TDgcol3 = Nothing
        '
        'DGcomboColumn9
        '
        Me.DGcomboColumn9.DataPropertyName = "konto2tuj"
        Me.DGcomboColumn9.DGwidth = 0!
        Me.DGcomboColumn9.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn9.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn9, "DGcomboColumn9")
        Me.DGcomboColumn9.Name = "DGcomboColumn9"
        Me.DGcomboColumn9.TDgcol = Nothing
        Me.DGcomboColumn9.TDgcol1 = Nothing
        Me.DGcomboColumn9.TDgcol2 = Nothing
        Me.DGcomboColumn9.TDgcol3 = Nothing
        '
        'DGcomboColumn10
        '
        Me.DGcomboColumn10.DataPropertyName = "kontokmet"
        Me.DGcomboColumn10.DGwidth = 0!
        Me.DGcomboColumn10.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn10.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn10, "DGcomboColumn10")
        Me.DGcomboColumn10.Name = "DGcomboColumn10"
        Me.DGcomboColumn10.TDgcol = Nothing
        Me.DGcomboColumn10.TDgcol1 = Nothing
        Me.DGcomboColumn10.TDgcol2 = Nothing
        Me.DGcomboColumn10.TDgcol3 = Nothing
        '
        'dgcolsifra
        '
        Me.dgcolsifra.DataPropertyName = "sifra"
        resources.ApplyResources(Me.dgcolsifra, "dgcolsifra")
        Me.dgcolsifra.MaxInputLength = 10
        Me.dgcolsifra.Name = "dgcolsifra"
        '
        'dgcolnaziv
        '
        Me.dgcolnaziv.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolnaziv.DataPropertyName = "naziv"
        resources.ApplyResources(Me.dgcolnaziv, "dgcolnaziv")
        Me.dgcolnaziv.MaxInputLength = 50
        Me.dgcolnaziv.Name = "dgcolnaziv"
        '
        'dgcolprocent
        '
        Me.dgcolprocent.DataPropertyName = "procent"
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopRight
        DataGridViewCellStyle6.Format = "N2"
        Me.dgcolprocent.DefaultCellStyle = DataGridViewCellStyle6
        resources.ApplyResources(Me.dgcolprocent, "dgcolprocent")
        Me.dgcolprocent.Name = "dgcolprocent"
        '
        'dgcoltip
        '
        Me.dgcoltip.DataPropertyName = "tip"
        Me.dgcoltip.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcoltip.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.dgcoltip, "dgcoltip")
        Me.dgcoltip.Name = "dgcoltip"
        '
        'dgcolziro
        '
        Me.dgcolziro.DataPropertyName = "ziro"
        resources.ApplyResources(Me.dgcolziro, "dgcolziro")
        Me.dgcolziro.Name = "dgcolziro"
        '
        'dgcolmodel
        '
        Me.dgcolmodel.DataPropertyName = "model"
        resources.ApplyResources(Me.dgcolmodel, "dgcolmodel")
        Me.dgcolmodel.Name = "dgcolmodel"
        '
        'dgcolsklic
        '
        Me.dgcolsklic.DataPropertyName = "sklic"
        resources.ApplyResources(Me.dgcolsklic, "dgcolsklic")
        Me.dgcolsklic.Name = "dgcolsklic"
        '
        'dgcolBen
        '
        Me.dgcolBen.DataPropertyName = "ben"
        Me.dgcolBen.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcolBen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.dgcolBen, "dgcolBen")
        Me.dgcolBen.Name = "dgcolBen"
        '
        'dgcoldodatninaziv
        '
        Me.dgcoldodatninaziv.DataPropertyName = "dodatninaziv"
        resources.ApplyResources(Me.dgcoldodatninaziv, "dgcoldodatninaziv")
        Me.dgcoldodatninaziv.Name = "dgcoldodatninaziv"
        '
        'sifprispevki
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "sifprispevki"
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DGtabela As CYTELIO.ucTabela
    Friend WithEvents TABELABindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents SifraDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Posta As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KanalDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KolicinaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatumDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VrednostDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TrgovecDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DokumentDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DatumcasuvozaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kljuc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents TabelabindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents AddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripButtonTiskaj As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonPredogled As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTextBox2 As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator17 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonPaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents iscitext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonIsci As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator20 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonWord As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Pisigumb As System.Windows.Forms.ToolStripButton
    Friend WithEvents Citajgumb As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DGcomboColumn1 As CYTELIO.DGcomboColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DgNumericColumn1 As CYTELIO.DGNumericColumn
    Friend WithEvents DGcomboColumn2 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn3 As CYTELIO.DGcomboColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DGcomboColumn4 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn5 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn6 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn7 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn8 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn9 As CYTELIO.DGcomboColumn
    Friend WithEvents DGcomboColumn10 As CYTELIO.DGcomboColumn
    Friend WithEvents Filtermenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents filtertext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterZIzločitvijoVsebineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdstraniFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripButtonPonastavi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton
    Friend WithEvents dgcolsifra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolnaziv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolprocent As CYTELIO.DGNumericColumn
    Friend WithEvents dgcoltip As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgcolziro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolsklic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolBen As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents dgcoldodatninaziv As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
