<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sifSPprisp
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sifSPprisp))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.DGtabela = New CYTELIO.ucTabela
        Me.dgcolsifra = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolnaziv = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolprocent = New CYTELIO.DGNumericColumn
        Me.dgcolprocentiz = New CYTELIO.DGNumericColumn
        Me.dgcolprocentna = New CYTELIO.DGNumericColumn
        Me.dgcolZiro = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolmodel = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolsklic = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolbesedilo1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolbesedilo2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolsif1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolsif2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolsif3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonPredogled = New System.Windows.Forms.ToolStripButton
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
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DGcomboColumn1 = New CYTELIO.DGcomboColumn
        Me.Filtermenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.filtertext = New System.Windows.Forms.ToolStripTextBox
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FilterZIzločitvijoVsebineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OdstraniFilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripComboBox1 = New System.Windows.Forms.ToolStripComboBox
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel13.SuspendLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Filtermenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGtabela
        '
        Me.DGtabela.AllowUserToOrderColumns = True
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        Me.DGtabela.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGtabela.AutoGenerateColumns = False
        resources.ApplyResources(Me.DGtabela, "DGtabela")
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcolsifra, Me.dgcolnaziv, Me.dgcolprocent, Me.dgcolprocentiz, Me.dgcolprocentna, Me.dgcolZiro, Me.dgcolmodel, Me.dgcolsklic, Me.dgcolbesedilo1, Me.dgcolbesedilo2, Me.dgcolsif1, Me.dgcolsif2, Me.dgcolsif3})
        Me.DGtabela.ContextMenuStrip = Me.Filtermenu
        Me.DGtabela.DataSource = Me.TABELABindingSource
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.RowTemplate.Height = 25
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
        Me.dgcolnaziv.DataPropertyName = "Naziv"
        resources.ApplyResources(Me.dgcolnaziv, "dgcolnaziv")
        Me.dgcolnaziv.MaxInputLength = 50
        Me.dgcolnaziv.Name = "dgcolnaziv"
        '
        'dgcolprocent
        '
        Me.dgcolprocent.DataPropertyName = "procent"
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.Format = "N2"
        Me.dgcolprocent.DefaultCellStyle = DataGridViewCellStyle1
        resources.ApplyResources(Me.dgcolprocent, "dgcolprocent")
        Me.dgcolprocent.Name = "dgcolprocent"
        Me.dgcolprocent.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcolprocent.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'dgcolprocentiz
        '
        Me.dgcolprocentiz.DataPropertyName = "procentiz"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N2"
        Me.dgcolprocentiz.DefaultCellStyle = DataGridViewCellStyle2
        resources.ApplyResources(Me.dgcolprocentiz, "dgcolprocentiz")
        Me.dgcolprocentiz.Name = "dgcolprocentiz"
        '
        'dgcolprocentna
        '
        Me.dgcolprocentna.DataPropertyName = "procentna"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle3.Format = "N2"
        Me.dgcolprocentna.DefaultCellStyle = DataGridViewCellStyle3
        resources.ApplyResources(Me.dgcolprocentna, "dgcolprocentna")
        Me.dgcolprocentna.Name = "dgcolprocentna"
        '
        'dgcolZiro
        '
        Me.dgcolZiro.DataPropertyName = "ziro"
        resources.ApplyResources(Me.dgcolZiro, "dgcolZiro")
        Me.dgcolZiro.Name = "dgcolZiro"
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
        'dgcolbesedilo1
        '
        Me.dgcolbesedilo1.DataPropertyName = "besedilo1"
        resources.ApplyResources(Me.dgcolbesedilo1, "dgcolbesedilo1")
        Me.dgcolbesedilo1.Name = "dgcolbesedilo1"
        '
        'dgcolbesedilo2
        '
        Me.dgcolbesedilo2.DataPropertyName = "besedilo2"
        resources.ApplyResources(Me.dgcolbesedilo2, "dgcolbesedilo2")
        Me.dgcolbesedilo2.Name = "dgcolbesedilo2"
        '
        'dgcolsif1
        '
        Me.dgcolsif1.DataPropertyName = "sif1"
        resources.ApplyResources(Me.dgcolsif1, "dgcolsif1")
        Me.dgcolsif1.Name = "dgcolsif1"
        '
        'dgcolsif2
        '
        Me.dgcolsif2.DataPropertyName = "sif2"
        resources.ApplyResources(Me.dgcolsif2, "dgcolsif2")
        Me.dgcolsif2.Name = "dgcolsif2"
        '
        'dgcolsif3
        '
        Me.dgcolsif3.DataPropertyName = "sif3"
        resources.ApplyResources(Me.dgcolsif3, "dgcolsif3")
        Me.dgcolsif3.Name = "dgcolsif3"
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
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.ToolStripButtonZgodovina})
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
        'DGcomboColumn1
        '
        Me.DGcomboColumn1.DGwidth = 0.0!
        Me.DGcomboColumn1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.DGcomboColumn1.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.DGcomboColumn1, "DGcomboColumn1")
        Me.DGcomboColumn1.Name = "DGcomboColumn1"
        Me.DGcomboColumn1.TDgcol = Nothing
        Me.DGcomboColumn1.TDgcol1 = Nothing
        Me.DGcomboColumn1.TDgcol2 = Nothing
        Me.DGcomboColumn1.TDgcol3 = Nothing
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
        'sifSPprisp
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel13)
        Me.Name = "sifSPprisp"
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Filtermenu.ResumeLayout(False)
        Me.Filtermenu.PerformLayout()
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
    Friend WithEvents Filtermenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents filtertext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterZIzločitvijoVsebineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdstraniFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents dgcolsifra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolnaziv As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolprocent As CYTELIO.DGNumericColumn
    Friend WithEvents dgcolprocentiz As CYTELIO.DGNumericColumn
    Friend WithEvents dgcolprocentna As CYTELIO.DGNumericColumn
    Friend WithEvents dgcolZiro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolmodel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolsklic As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolbesedilo1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolbesedilo2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolsif1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolsif2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolsif3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton
End Class
