<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Virman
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Virman))
        Me.PanelGumbi = New System.Windows.Forms.Panel
        Me.GumbNatisni = New System.Windows.Forms.Button
        Me.GumbPosodobi = New System.Windows.Forms.Button
        Me.GumbPrekliči = New System.Windows.Forms.Button
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.BIC = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Modcifra2 = New System.Windows.Forms.TextBox
        Me.model2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Dob3 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Dob2 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Dob1 = New System.Windows.Forms.TextBox
        Me.Zrdob = New System.Windows.Forms.ComboBox
        Me.Buttonipart = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ButtonKode = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.sif3 = New System.Windows.Forms.TextBox
        Me.sif2 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.sif1 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Modcifra1 = New System.Windows.Forms.TextBox
        Me.Val = New System.Windows.Forms.TextBox
        Me.Model1 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Namen1 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.ime3 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ime2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.ime1 = New System.Windows.Forms.TextBox
        Me.ZR = New System.Windows.Forms.ComboBox
        Me.Idepa = New CYTELIO.DGcombobox
        Me.KodaNamena = New CYTELIO.DGcombobox
        Me.Idepan = New CYTELIO.DGcombobox
        Me.Valutacija = New CYTELIO.UCdate
        Me.Saldo = New CYTELIO.NumericTextbox
        Me.PanelGumbi.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelGumbi
        '
        Me.PanelGumbi.AutoScroll = True
        Me.PanelGumbi.BackColor = System.Drawing.SystemColors.Control
        Me.PanelGumbi.Controls.Add(Me.GumbNatisni)
        Me.PanelGumbi.Controls.Add(Me.GumbPosodobi)
        Me.PanelGumbi.Controls.Add(Me.GumbPrekliči)
        Me.PanelGumbi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelGumbi.Location = New System.Drawing.Point(0, 423)
        Me.PanelGumbi.Name = "PanelGumbi"
        Me.PanelGumbi.Size = New System.Drawing.Size(687, 45)
        Me.PanelGumbi.TabIndex = 2
        '
        'GumbNatisni
        '
        Me.GumbNatisni.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GumbNatisni.Enabled = False
        Me.GumbNatisni.Image = CType(resources.GetObject("GumbNatisni.Image"), System.Drawing.Image)
        Me.GumbNatisni.Location = New System.Drawing.Point(460, 8)
        Me.GumbNatisni.Name = "GumbNatisni"
        Me.GumbNatisni.Size = New System.Drawing.Size(114, 27)
        Me.GumbNatisni.TabIndex = 1
        Me.GumbNatisni.Tag = "Shrani in natisni"
        Me.GumbNatisni.Text = "&Shrani in natisni"
        Me.GumbNatisni.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.GumbNatisni.UseVisualStyleBackColor = True
        Me.GumbNatisni.Visible = False
        '
        'GumbPosodobi
        '
        Me.GumbPosodobi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GumbPosodobi.Image = CType(resources.GetObject("GumbPosodobi.Image"), System.Drawing.Image)
        Me.GumbPosodobi.Location = New System.Drawing.Point(580, 8)
        Me.GumbPosodobi.Name = "GumbPosodobi"
        Me.GumbPosodobi.Size = New System.Drawing.Size(98, 27)
        Me.GumbPosodobi.TabIndex = 0
        Me.GumbPosodobi.Tag = "Shrani"
        Me.GumbPosodobi.Text = "&Shrani in zapri"
        Me.GumbPosodobi.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.GumbPosodobi.UseVisualStyleBackColor = True
        '
        'GumbPrekliči
        '
        Me.GumbPrekliči.Location = New System.Drawing.Point(15, 7)
        Me.GumbPrekliči.Name = "GumbPrekliči"
        Me.GumbPrekliči.Size = New System.Drawing.Size(89, 28)
        Me.GumbPrekliči.TabIndex = 2
        Me.GumbPrekliči.Tag = "Prekliči"
        Me.GumbPrekliči.Text = "&Prekliči"
        Me.GumbPrekliči.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.SplitContainer1)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(687, 423)
        Me.Panel4.TabIndex = 1
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.GroupBox1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.SplitContainer1.Panel2Collapsed = True
        Me.SplitContainer1.Size = New System.Drawing.Size(687, 423)
        Me.SplitContainer1.SplitterDistance = 658
        Me.SplitContainer1.TabIndex = 1
        Me.SplitContainer1.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.BIC)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Idepa)
        Me.GroupBox2.Controls.Add(Me.Modcifra2)
        Me.GroupBox2.Controls.Add(Me.model2)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Dob3)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Dob2)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Dob1)
        Me.GroupBox2.Controls.Add(Me.Zrdob)
        Me.GroupBox2.Controls.Add(Me.Buttonipart)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 246)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(669, 174)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PREJEMNIK"
        '
        'BIC
        '
        Me.BIC.Location = New System.Drawing.Point(544, 44)
        Me.BIC.Name = "BIC"
        Me.BIC.Size = New System.Drawing.Size(116, 20)
        Me.BIC.TabIndex = 169
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(292, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 13)
        Me.Label16.TabIndex = 168
        Me.Label16.Text = "Številka računa:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(545, 25)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(60, 13)
        Me.Label15.TabIndex = 167
        Me.Label15.Text = "BIC banke:"
        '
        'Modcifra2
        '
        Me.Modcifra2.Location = New System.Drawing.Point(348, 87)
        Me.Modcifra2.Name = "Modcifra2"
        Me.Modcifra2.Size = New System.Drawing.Size(181, 20)
        Me.Modcifra2.TabIndex = 8
        '
        'model2
        '
        Me.model2.Location = New System.Drawing.Point(295, 87)
        Me.model2.Name = "model2"
        Me.model2.Size = New System.Drawing.Size(31, 20)
        Me.model2.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(13, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 13)
        Me.Label11.TabIndex = 166
        Me.Label11.Text = "Kraj:"
        '
        'Dob3
        '
        Me.Dob3.Location = New System.Drawing.Point(16, 133)
        Me.Dob3.Name = "Dob3"
        Me.Dob3.Size = New System.Drawing.Size(213, 20)
        Me.Dob3.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 13)
        Me.Label12.TabIndex = 164
        Me.Label12.Text = "Ulica:"
        '
        'Dob2
        '
        Me.Dob2.Location = New System.Drawing.Point(16, 87)
        Me.Dob2.Name = "Dob2"
        Me.Dob2.Size = New System.Drawing.Size(213, 20)
        Me.Dob2.TabIndex = 3
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 28)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(37, 13)
        Me.Label13.TabIndex = 162
        Me.Label13.Text = "Naziv:"
        '
        'Dob1
        '
        Me.Dob1.Location = New System.Drawing.Point(16, 44)
        Me.Dob1.Name = "Dob1"
        Me.Dob1.Size = New System.Drawing.Size(213, 20)
        Me.Dob1.TabIndex = 2
        '
        'Zrdob
        '
        Me.Zrdob.FormattingEnabled = True
        Me.Zrdob.Location = New System.Drawing.Point(294, 44)
        Me.Zrdob.Name = "Zrdob"
        Me.Zrdob.Size = New System.Drawing.Size(235, 21)
        Me.Zrdob.TabIndex = 6
        '
        'Buttonipart
        '
        Me.Buttonipart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Buttonipart.Image = My.Resources.Resources.ZoomHS
        Me.Buttonipart.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttonipart.Location = New System.Drawing.Point(233, 16)
        Me.Buttonipart.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttonipart.Name = "Buttonipart"
        Me.Buttonipart.Size = New System.Drawing.Size(26, 22)
        Me.Buttonipart.TabIndex = 1
        Me.Buttonipart.TabStop = False
        Me.Buttonipart.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.ButtonKode)
        Me.GroupBox1.Controls.Add(Me.KodaNamena)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Idepan)
        Me.GroupBox1.Controls.Add(Me.sif3)
        Me.GroupBox1.Controls.Add(Me.sif2)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.sif1)
        Me.GroupBox1.Controls.Add(Me.Valutacija)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Modcifra1)
        Me.GroupBox1.Controls.Add(Me.Val)
        Me.GroupBox1.Controls.Add(Me.Model1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Namen1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.ime3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ime2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ime1)
        Me.GroupBox1.Controls.Add(Me.ZR)
        Me.GroupBox1.Controls.Add(Me.Saldo)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(669, 223)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "NALOGODAJALEC"
        '
        'ButtonKode
        '
        Me.ButtonKode.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonKode.Image = My.Resources.Resources.ZoomHS
        Me.ButtonKode.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonKode.Location = New System.Drawing.Point(637, 183)
        Me.ButtonKode.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonKode.Name = "ButtonKode"
        Me.ButtonKode.Size = New System.Drawing.Size(26, 22)
        Me.ButtonKode.TabIndex = 169
        Me.ButtonKode.TabStop = False
        Me.ButtonKode.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(547, 167)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 13)
        Me.Label14.TabIndex = 167
        Me.Label14.Text = "Koda namena:"
        '
        'sif3
        '
        Me.sif3.Location = New System.Drawing.Point(606, 89)
        Me.sif3.Name = "sif3"
        Me.sif3.Size = New System.Drawing.Size(26, 20)
        Me.sif3.TabIndex = 14
        '
        'sif2
        '
        Me.sif2.Location = New System.Drawing.Point(577, 89)
        Me.sif2.Name = "sif2"
        Me.sif2.Size = New System.Drawing.Size(26, 20)
        Me.sif2.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(547, 73)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 13)
        Me.Label10.TabIndex = 166
        Me.Label10.Text = "Vrsta posla:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(545, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 13)
        Me.Label9.TabIndex = 165
        Me.Label9.Text = "Datum plačila:"
        '
        'sif1
        '
        Me.sif1.Location = New System.Drawing.Point(548, 89)
        Me.sif1.Name = "sif1"
        Me.sif1.Size = New System.Drawing.Size(26, 20)
        Me.sif1.TabIndex = 12
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(483, 119)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(46, 13)
        Me.Label8.TabIndex = 162
        Me.Label8.Text = "Znesek:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(292, 119)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(40, 13)
        Me.Label7.TabIndex = 161
        Me.Label7.Text = "Valuta:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(292, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(84, 13)
        Me.Label6.TabIndex = 160
        Me.Label6.Text = "Številka računa:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(292, 73)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(60, 13)
        Me.Label5.TabIndex = 159
        Me.Label5.Text = "Referenca:"
        '
        'Modcifra1
        '
        Me.Modcifra1.Location = New System.Drawing.Point(348, 89)
        Me.Modcifra1.Name = "Modcifra1"
        Me.Modcifra1.Size = New System.Drawing.Size(181, 20)
        Me.Modcifra1.TabIndex = 7
        '
        'Val
        '
        Me.Val.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Val.Location = New System.Drawing.Point(295, 135)
        Me.Val.Name = "Val"
        Me.Val.Size = New System.Drawing.Size(31, 20)
        Me.Val.TabIndex = 8
        Me.Val.TabStop = False
        Me.Val.Text = "EUR"
        '
        'Model1
        '
        Me.Model1.Location = New System.Drawing.Point(295, 89)
        Me.Model1.Name = "Model1"
        Me.Model1.Size = New System.Drawing.Size(31, 20)
        Me.Model1.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 167)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 154
        Me.Label4.Text = "Namen"
        '
        'Namen1
        '
        Me.Namen1.Location = New System.Drawing.Point(16, 183)
        Me.Namen1.Name = "Namen1"
        Me.Namen1.Size = New System.Drawing.Size(513, 20)
        Me.Namen1.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 119)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 13)
        Me.Label3.TabIndex = 152
        Me.Label3.Text = "Kraj:"
        '
        'ime3
        '
        Me.ime3.Location = New System.Drawing.Point(16, 135)
        Me.ime3.Name = "ime3"
        Me.ime3.Size = New System.Drawing.Size(213, 20)
        Me.ime3.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 73)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Ulica:"
        '
        'ime2
        '
        Me.ime2.Location = New System.Drawing.Point(16, 89)
        Me.ime2.Name = "ime2"
        Me.ime2.Size = New System.Drawing.Size(213, 20)
        Me.ime2.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 148
        Me.Label1.Text = "Naziv:"
        '
        'ime1
        '
        Me.ime1.Location = New System.Drawing.Point(16, 46)
        Me.ime1.Name = "ime1"
        Me.ime1.Size = New System.Drawing.Size(213, 20)
        Me.ime1.TabIndex = 1
        '
        'ZR
        '
        Me.ZR.FormattingEnabled = True
        Me.ZR.Location = New System.Drawing.Point(294, 46)
        Me.ZR.Name = "ZR"
        Me.ZR.Size = New System.Drawing.Size(235, 21)
        Me.ZR.TabIndex = 5
        '
        'Idepa
        '
        Me.Idepa.Bindtext = ""
        Me.Idepa.combobackcolor = System.Drawing.SystemColors.Window
        Me.Idepa.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Idepa.DGcolsizes = "80,fill,120,120"
        Me.Idepa.DGwidth = 550.0!
        Me.Idepa.lblbackcolor = System.Drawing.SystemColors.Control
        Me.Idepa.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Idepa.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.Idepa.lbltext = ""
        Me.Idepa.Location = New System.Drawing.Point(141, 16)
        Me.Idepa.Name = "Idepa"
        Me.Idepa.Size = New System.Drawing.Size(88, 25)
        Me.Idepa.SQLdropdown = "Select idepa as Šifra, naziv as [Naziv partnerja], kraj as kraj, ulica as Ulica f" & _
            "rom partner"
        Me.Idepa.SQLvalid = "Select idepa,  naziv from partner where idepa='#Text#'"
        Me.Idepa.SQLwherenum = "idepa>='#Text#' order by idepa"
        Me.Idepa.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.Idepa.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.Idepa.TabIndex = 0
        Me.Idepa.TabStop = False
        Me.Idepa.ValidirajPrazno = False
        '
        'KodaNamena
        '
        Me.KodaNamena.Bindtext = ""
        Me.KodaNamena.combobackcolor = System.Drawing.SystemColors.Window
        Me.KodaNamena.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.KodaNamena.DGcolsizes = "40,FILL"
        Me.KodaNamena.DGwidth = 400.0!
        Me.KodaNamena.DovoliBrezValidacije = True
        Me.KodaNamena.lblbackcolor = System.Drawing.SystemColors.Control
        Me.KodaNamena.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.KodaNamena.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.KodaNamena.lbltext = ""
        Me.KodaNamena.Location = New System.Drawing.Point(550, 183)
        Me.KodaNamena.Maxlength = 4
        Me.KodaNamena.Name = "KodaNamena"
        Me.KodaNamena.Size = New System.Drawing.Size(82, 21)
        Me.KodaNamena.SQLcn = "GK"
        Me.KodaNamena.SQLdropdown = "Select Koda, Opis from Kodenamena"
        Me.KodaNamena.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        Me.KodaNamena.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        Me.KodaNamena.sqlwherestringdo2 = "koda>= '#Text#' "
        Me.KodaNamena.TabIndex = 168
        '
        'Idepan
        '
        Me.Idepan.Bindtext = ""
        Me.Idepan.combobackcolor = System.Drawing.SystemColors.Window
        Me.Idepan.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Idepan.DGcolsizes = "80,fill,120,120"
        Me.Idepan.DGwidth = 550.0!
        Me.Idepan.lblbackcolor = System.Drawing.SystemColors.Control
        Me.Idepan.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Idepan.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.Idepan.lbltext = ""
        Me.Idepan.Location = New System.Drawing.Point(141, 15)
        Me.Idepan.Name = "Idepan"
        Me.Idepan.Size = New System.Drawing.Size(88, 25)
        Me.Idepan.SQLdropdown = "Select idepa as Šifra, naziv as [Naziv partnerja], kraj as kraj, ulica as Ulica f" & _
            "rom partner"
        Me.Idepan.SQLvalid = "Select idepa,  naziv from partner where idepa='#Text#'"
        Me.Idepan.SQLwherenum = "idepa>='#Text#' order by idepa"
        Me.Idepan.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        Me.Idepan.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        Me.Idepan.TabIndex = 0
        Me.Idepan.TabStop = False
        Me.Idepan.ValidirajPrazno = False
        '
        'Valutacija
        '
        Me.Valutacija.Location = New System.Drawing.Point(548, 135)
        Me.Valutacija.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Valutacija.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Valutacija.Name = "Valutacija"
        Me.Valutacija.Size = New System.Drawing.Size(112, 21)
        Me.Valutacija.TabIndex = 10
        Me.Valutacija.textbackcolor = System.Drawing.SystemColors.Window
        Me.Valutacija.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Valutacija.Value = Nothing
        '
        'Saldo
        '
        Me.Saldo.BindValue = New Decimal(New Integer() {0, 0, 0, 131072})
        Me.Saldo.Location = New System.Drawing.Point(348, 135)
        Me.Saldo.Name = "Saldo"
        Me.Saldo.Size = New System.Drawing.Size(181, 20)
        Me.Saldo.TabIndex = 9
        Me.Saldo.Tag = "cena"
        Me.Saldo.Text = "0,00"
        Me.Saldo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Saldo.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Virman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightYellow
        Me.ClientSize = New System.Drawing.Size(687, 468)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.PanelGumbi)
        Me.Name = "Virman"
        Me.Text = "Plačilni nalog"
        Me.PanelGumbi.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PanelGumbi As System.Windows.Forms.Panel
    Friend WithEvents GumbNatisni As System.Windows.Forms.Button
    Friend WithEvents GumbPosodobi As System.Windows.Forms.Button
    Friend WithEvents GumbPrekliči As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Saldo As CYTELIO.NumericTextbox
    Friend WithEvents Buttonipart As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Namen1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ime3 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ime2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ime1 As System.Windows.Forms.TextBox
    Friend WithEvents ZR As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Modcifra1 As System.Windows.Forms.TextBox
    Friend WithEvents Val As System.Windows.Forms.TextBox
    Friend WithEvents Model1 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Modcifra2 As System.Windows.Forms.TextBox
    Friend WithEvents model2 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Dob3 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Dob2 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Dob1 As System.Windows.Forms.TextBox
    Friend WithEvents Zrdob As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents sif1 As System.Windows.Forms.TextBox
    Friend WithEvents Valutacija As CYTELIO.UCdate
    Friend WithEvents sif3 As System.Windows.Forms.TextBox
    Friend WithEvents sif2 As System.Windows.Forms.TextBox
    Friend WithEvents Idepa As CYTELIO.DGcombobox
    Friend WithEvents Idepan As CYTELIO.DGcombobox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents KodaNamena As CYTELIO.DGcombobox
    Friend WithEvents ButtonKode As System.Windows.Forms.Button
    Friend WithEvents BIC As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
