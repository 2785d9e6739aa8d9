Partial Class sifprometn
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sifprometn))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.PanelGumbi = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Datump = New CYTELIO.UCdate
        Me.Vkljucidodatke = New System.Windows.Forms.CheckBox
        Me.DatumREK = New CYTELIO.UCdate
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.VD = New System.Windows.Forms.ComboBox
        Me.Izpisiobraun = New System.Windows.Forms.Button
        Me.PripraviXML = New System.Windows.Forms.Button
        Me.IzpisiIrek = New System.Windows.Forms.Button
        Me.IzpisiREK = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.UCdatumido = New CYTELIO.UCdate
        Me.UCdatumiod = New CYTELIO.UCdate
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBoxObdobjeStroski = New System.Windows.Forms.GroupBox
        Me.UCDatumndo = New CYTELIO.UCdate
        Me.ucDatumnod = New CYTELIO.UCdate
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DGzap = New CYTELIO.DGcombo
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Buttonodteg = New System.Windows.Forms.Button
        Me.DGOsnova = New CYTELIO.DGcombo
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
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DGtabela = New CYTELIO.ucTabela
        Me.dgcoldelavec = New CYTELIO.DGcomboColumn
        Me.dgcolnazivdelavca = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolsifra = New CYTELIO.DGcomboColumn
        Me.dgcolnazivvp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcolvrednost = New CYTELIO.DGNumericColumn
        Me.dgcolopis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgcoldatumn = New CYTELIO.DGDateColumn
        Me.dgcoldatumi = New CYTELIO.DGDateColumn
        Me.dgcoldatumo = New CYTELIO.DGDateColumn
        Me.dgcoldatumr = New CYTELIO.DGDateColumn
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
        Me.PanelGumbi.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBoxObdobjeStroski.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelGumbi
        '
        Me.PanelGumbi.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.PanelGumbi.Controls.Add(Me.Panel2)
        Me.PanelGumbi.Controls.Add(Me.GroupBox3)
        Me.PanelGumbi.Controls.Add(Me.GroupBoxObdobjeStroski)
        Me.PanelGumbi.Controls.Add(Me.GroupBox2)
        Me.PanelGumbi.Controls.Add(Me.GroupBox1)
        Me.PanelGumbi.Controls.Add(Me.TabelabindingNavigator)
        resources.ApplyResources(Me.PanelGumbi, "PanelGumbi")
        Me.PanelGumbi.Name = "PanelGumbi"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel2.Controls.Add(Me.GroupBox4)
        Me.Panel2.Controls.Add(Me.DatumREK)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.VD)
        Me.Panel2.Controls.Add(Me.Izpisiobraun)
        Me.Panel2.Controls.Add(Me.PripraviXML)
        Me.Panel2.Controls.Add(Me.IzpisiIrek)
        Me.Panel2.Controls.Add(Me.IzpisiREK)
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Datump)
        Me.GroupBox4.Controls.Add(Me.Vkljucidodatke)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Datump
        '
        resources.ApplyResources(Me.Datump, "Datump")
        Me.Datump.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Datump.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Datump.Name = "Datump"
        Me.Datump.Tag = ""
        Me.Datump.textbackcolor = System.Drawing.SystemColors.Window
        Me.Datump.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Datump.Value = Nothing
        '
        'Vkljucidodatke
        '
        resources.ApplyResources(Me.Vkljucidodatke, "Vkljucidodatke")
        Me.Vkljucidodatke.Name = "Vkljucidodatke"
        Me.Vkljucidodatke.UseVisualStyleBackColor = True
        '
        'DatumREK
        '
        resources.ApplyResources(Me.DatumREK, "DatumREK")
        Me.DatumREK.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.DatumREK.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.DatumREK.Name = "DatumREK"
        Me.DatumREK.Tag = ""
        Me.DatumREK.textbackcolor = System.Drawing.SystemColors.Window
        Me.DatumREK.textforecolor = System.Drawing.SystemColors.WindowText
        Me.DatumREK.Value = Nothing
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'VD
        '
        Me.VD.FormattingEnabled = True
        resources.ApplyResources(Me.VD, "VD")
        Me.VD.Name = "VD"
        Me.VD.Tag = ""
        '
        'Izpisiobraun
        '
        resources.ApplyResources(Me.Izpisiobraun, "Izpisiobraun")
        Me.Izpisiobraun.Name = "Izpisiobraun"
        Me.Izpisiobraun.UseVisualStyleBackColor = True
        '
        'PripraviXML
        '
        resources.ApplyResources(Me.PripraviXML, "PripraviXML")
        Me.PripraviXML.Name = "PripraviXML"
        Me.PripraviXML.UseVisualStyleBackColor = True
        '
        'IzpisiIrek
        '
        resources.ApplyResources(Me.IzpisiIrek, "IzpisiIrek")
        Me.IzpisiIrek.Name = "IzpisiIrek"
        Me.IzpisiIrek.UseVisualStyleBackColor = True
        '
        'IzpisiREK
        '
        resources.ApplyResources(Me.IzpisiREK, "IzpisiREK")
        Me.IzpisiREK.Name = "IzpisiREK"
        Me.IzpisiREK.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.UCdatumido)
        Me.GroupBox3.Controls.Add(Me.UCdatumiod)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'UCdatumido
        '
        resources.ApplyResources(Me.UCdatumido, "UCdatumido")
        Me.UCdatumido.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumido.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumido.Name = "UCdatumido"
        Me.UCdatumido.Tag = ""
        Me.UCdatumido.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdatumido.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdatumido.Value = Nothing
        '
        'UCdatumiod
        '
        resources.ApplyResources(Me.UCdatumiod, "UCdatumiod")
        Me.UCdatumiod.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumiod.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCdatumiod.Name = "UCdatumiod"
        Me.UCdatumiod.Tag = ""
        Me.UCdatumiod.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCdatumiod.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCdatumiod.Value = Nothing
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'GroupBoxObdobjeStroski
        '
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.UCDatumndo)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.ucDatumnod)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Label19)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Label20)
        resources.ApplyResources(Me.GroupBoxObdobjeStroski, "GroupBoxObdobjeStroski")
        Me.GroupBoxObdobjeStroski.Name = "GroupBoxObdobjeStroski"
        Me.GroupBoxObdobjeStroski.TabStop = False
        '
        'UCDatumndo
        '
        resources.ApplyResources(Me.UCDatumndo, "UCDatumndo")
        Me.UCDatumndo.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumndo.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumndo.Name = "UCDatumndo"
        Me.UCDatumndo.Tag = ""
        Me.UCDatumndo.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumndo.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumndo.Value = Nothing
        '
        'ucDatumnod
        '
        resources.ApplyResources(Me.ucDatumnod, "ucDatumnod")
        Me.ucDatumnod.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.ucDatumnod.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.ucDatumnod.Name = "ucDatumnod"
        Me.ucDatumnod.Tag = ""
        Me.ucDatumnod.textbackcolor = System.Drawing.SystemColors.Window
        Me.ucDatumnod.textforecolor = System.Drawing.SystemColors.WindowText
        Me.ucDatumnod.Value = Nothing
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.Name = "Label19"
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.Name = "Label20"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGzap)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'DGzap
        '
        resources.ApplyResources(Me.DGzap, "DGzap")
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
        Me.DGzap.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0 "
        Me.DGzap.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.DGzap.SQLwherenum = "oznaka >= '#Text#'  order by oznaka"
        Me.DGzap.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.DGzap.sqlwherestringdo2 = "priimek >=  '#Text#' ORDER BY priimek"
        Me.DGzap.Tag = "Strm"
        Me.DGzap.textsize = 80.0!
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Buttonodteg)
        Me.GroupBox1.Controls.Add(Me.DGOsnova)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Buttonodteg
        '
        resources.ApplyResources(Me.Buttonodteg, "Buttonodteg")
        Me.Buttonodteg.Name = "Buttonodteg"
        Me.Buttonodteg.TabStop = False
        Me.Buttonodteg.UseVisualStyleBackColor = True
        '
        'DGOsnova
        '
        resources.ApplyResources(Me.DGOsnova, "DGOsnova")
        Me.DGOsnova.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGOsnova.Bindtext = ""
        Me.DGOsnova.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGOsnova.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGOsnova.DGcolsizes = "80,fill"
        Me.DGOsnova.DGwidth = 0!
        Me.DGOsnova.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGOsnova.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGOsnova.lblforecolor = System.Drawing.Color.Navy
        Me.DGOsnova.lbltext = ""
        Me.DGOsnova.Name = "DGOsnova"
        Me.DGOsnova.SQLcn = "OD"
        Me.DGOsnova.SQLdropdown = "Select Sifra,Naziv from dodatki"
        Me.DGOsnova.SQLvalid = "Select Sifra,Naziv from dodatki where sifra = '#Text#'"
        Me.DGOsnova.SQLwherenum = "sifra >= '#Text#' "
        Me.DGOsnova.sqlwherestring = "naziv like '%#Text#%' ORDER BY naziv"
        Me.DGOsnova.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY naziv"
        Me.DGOsnova.Tag = "Strm"
        Me.DGOsnova.textsize = 80.0!
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.AddNewItem = Nothing
        Me.TabelabindingNavigator.BackColor = System.Drawing.SystemColors.Control
        Me.TabelabindingNavigator.CountItem = Me.ToolStripLabel2
        Me.TabelabindingNavigator.CountItemFormat = "od {0}"
        Me.TabelabindingNavigator.DeleteItem = Nothing
        resources.ApplyResources(Me.TabelabindingNavigator, "TabelabindingNavigator")
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonTiskaj, Me.ToolStripButtonPredogled, Me.ToolNovvnos, Me.ToolStripVnos, Me.ToolStripButton15, Me.ToolStripSeparator15, Me.ToolStripButton18, Me.ToolStripSeparator16, Me.ToolStripTextBox2, Me.ToolStripLabel2, Me.ToolStripSeparator17, Me.ToolStripButton19, Me.ToolStripButton20, Me.AddNewItem, Me.DeleteItem, Me.ToolStripSeparator18, Me.ToolStripButtonCopy, Me.ToolStripButtonPaste, Me.iscitext, Me.ToolStripSeparator19, Me.ToolStripButtonIsci, Me.ToolStripSeparator20, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripSeparator21, Me.Pisigumb, Me.Citajgumb, Me.ToolStripButtonZgodovina})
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
        'DGtabela
        '
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.DGtabela.AllowUserToOrderColumns = True
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.AliceBlue
        Me.DGtabela.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DGtabela.BN = Nothing
        resources.ApplyResources(Me.DGtabela, "DGtabela")
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgcoldelavec, Me.dgcolnazivdelavca, Me.dgcolsifra, Me.dgcolnazivvp, Me.dgcolvrednost, Me.dgcolopis, Me.dgcoldatumn, Me.dgcoldatumi, Me.dgcoldatumo, Me.dgcoldatumr})
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.RowTemplate.Height = 25
        Me.DGtabela.SQL = Nothing
        Me.DGtabela.SQLcn = "OD"
        '
        'dgcoldelavec
        '
        Me.dgcoldelavec.DataPropertyName = "delavec"
        Me.dgcoldelavec.DGwidth = 0!
        Me.dgcoldelavec.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcoldelavec.DisplayStyleForCurrentCellOnly = True
        resources.ApplyResources(Me.dgcoldelavec, "dgcoldelavec")
        Me.dgcoldelavec.Name = "dgcoldelavec"
        Me.dgcoldelavec.TDgcol = Nothing
        Me.dgcoldelavec.TDgcol1 = Nothing
        Me.dgcoldelavec.TDgcol2 = Nothing
        Me.dgcoldelavec.TDgcol3 = Nothing
        '
        'dgcolnazivdelavca
        '
        Me.dgcolnazivdelavca.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolnazivdelavca.DataPropertyName = "nazivdelavca"
        Me.dgcolnazivdelavca.FillWeight = 136.9181!
        resources.ApplyResources(Me.dgcolnazivdelavca, "dgcolnazivdelavca")
        Me.dgcolnazivdelavca.Name = "dgcolnazivdelavca"
        '
        'dgcolsifra
        '
        Me.dgcolsifra.DataPropertyName = "sifra"
        Me.dgcolsifra.DGwidth = 0!
        Me.dgcolsifra.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.dgcolsifra.DisplayStyleForCurrentCellOnly = True
        Me.dgcolsifra.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        resources.ApplyResources(Me.dgcolsifra, "dgcolsifra")
        Me.dgcolsifra.Name = "dgcolsifra"
        Me.dgcolsifra.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcolsifra.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.dgcolsifra.TDgcol = Nothing
        Me.dgcolsifra.TDgcol1 = Nothing
        Me.dgcolsifra.TDgcol2 = Nothing
        Me.dgcolsifra.TDgcol3 = Nothing
        '
        'dgcolnazivvp
        '
        Me.dgcolnazivvp.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolnazivvp.DataPropertyName = "nazivvp"
        Me.dgcolnazivvp.FillWeight = 123.4567!
        resources.ApplyResources(Me.dgcolnazivvp, "dgcolnazivvp")
        Me.dgcolnazivvp.MaxInputLength = 50
        Me.dgcolnazivvp.Name = "dgcolnazivvp"
        '
        'dgcolvrednost
        '
        Me.dgcolvrednost.DataPropertyName = "vrednost"
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle8.Format = "N2"
        Me.dgcolvrednost.DefaultCellStyle = DataGridViewCellStyle8
        resources.ApplyResources(Me.dgcolvrednost, "dgcolvrednost")
        Me.dgcolvrednost.Name = "dgcolvrednost"
        '
        'dgcolopis
        '
        Me.dgcolopis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolopis.DataPropertyName = "opis"
        Me.dgcolopis.FillWeight = 39.62504!
        resources.ApplyResources(Me.dgcolopis, "dgcolopis")
        Me.dgcolopis.Name = "dgcolopis"
        Me.dgcolopis.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgcolopis.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgcoldatumn
        '
        Me.dgcoldatumn.DataPropertyName = "datumn"
        resources.ApplyResources(Me.dgcoldatumn, "dgcoldatumn")
        Me.dgcoldatumn.Name = "dgcoldatumn"
        '
        'dgcoldatumi
        '
        Me.dgcoldatumi.DataPropertyName = "datumi"
        resources.ApplyResources(Me.dgcoldatumi, "dgcoldatumi")
        Me.dgcoldatumi.Name = "dgcoldatumi"
        '
        'dgcoldatumo
        '
        Me.dgcoldatumo.DataPropertyName = "datumo"
        resources.ApplyResources(Me.dgcoldatumo, "dgcoldatumo")
        Me.dgcoldatumo.Name = "dgcoldatumo"
        '
        'dgcoldatumr
        '
        Me.dgcoldatumr.DataPropertyName = "datumr"
        resources.ApplyResources(Me.dgcoldatumr, "dgcoldatumr")
        Me.dgcoldatumr.Name = "dgcoldatumr"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "idepa"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn1, "DataGridViewTextBoxColumn1")
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Naziv"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn2, "DataGridViewTextBoxColumn2")
        Me.DataGridViewTextBoxColumn2.MaxInputLength = 50
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "nivo"
        Me.DataGridViewComboBoxColumn1.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        resources.ApplyResources(Me.DataGridViewComboBoxColumn1, "DataGridViewComboBoxColumn1")
        Me.DataGridViewComboBoxColumn1.Items.AddRange(New Object() {"0", "1", "2"})
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        Me.DataGridViewComboBoxColumn1.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "konos1"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn3, "DataGridViewTextBoxColumn3")
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.DataPropertyName = "dk"
        Me.DataGridViewComboBoxColumn2.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        resources.ApplyResources(Me.DataGridViewComboBoxColumn2, "DataGridViewComboBoxColumn2")
        Me.DataGridViewComboBoxColumn2.Items.AddRange(New Object() {"B", "D", "S", ""})
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewComboBoxColumn3
        '
        Me.DataGridViewComboBoxColumn3.DataPropertyName = "plusminus"
        Me.DataGridViewComboBoxColumn3.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        resources.ApplyResources(Me.DataGridViewComboBoxColumn3, "DataGridViewComboBoxColumn3")
        Me.DataGridViewComboBoxColumn3.Items.AddRange(New Object() {"+", "-"})
        Me.DataGridViewComboBoxColumn3.Name = "DataGridViewComboBoxColumn3"
        Me.DataGridViewComboBoxColumn3.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "ulica"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn4, "DataGridViewTextBoxColumn4")
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "posta"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn5, "DataGridViewTextBoxColumn5")
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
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
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "davst"
        resources.ApplyResources(Me.DataGridViewTextBoxColumn8, "DataGridViewTextBoxColumn8")
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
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
        'sifprometn
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.PanelGumbi)
        Me.Name = "sifprometn"
        Me.PanelGumbi.ResumeLayout(False)
        Me.PanelGumbi.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBoxObdobjeStroski.ResumeLayout(False)
        Me.GroupBoxObdobjeStroski.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
