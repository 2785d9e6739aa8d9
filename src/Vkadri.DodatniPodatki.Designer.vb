Partial Class Vkadri
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vkadri))
        Me.Label8.Size = New System.Drawing.Size(94, 12)
        Me.Label8.TabIndex = 254
        Me.Label8.Text = "Dopust skupaj:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label4.Location = New System.Drawing.Point(3, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(108, 14)
        Me.Label4.TabIndex = 250
        Me.Label4.Text = "Ostanek lanskega dopusta:"
        '
        'lanskidopust
        '
        Me.lanskidopust.Location = New System.Drawing.Point(3, 17)
        Me.lanskidopust.Name = "lanskidopust"
        Me.lanskidopust.Size = New System.Drawing.Size(100, 20)
        Me.lanskidopust.TabIndex = 0
        Me.lanskidopust.Text = "0,00"
        Me.lanskidopust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.lanskidopust.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'letnidopust
        '
        Me.letnidopust.Location = New System.Drawing.Point(117, 17)
        Me.letnidopust.Name = "letnidopust"
        Me.letnidopust.Size = New System.Drawing.Size(100, 20)
        Me.letnidopust.TabIndex = 1
        Me.letnidopust.Text = "0,00"
        Me.letnidopust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.letnidopust.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'dopust
        '
        Me.dopust.Location = New System.Drawing.Point(231, 17)
        Me.dopust.Name = "dopust"
        Me.dopust.Size = New System.Drawing.Size(100, 20)
        Me.dopust.TabIndex = 2
        Me.dopust.Text = "0,00"
        Me.dopust.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dopust.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label120)
        Me.GroupBox6.Controls.Add(Me.dodatnaoznaka)
        Me.GroupBox6.Controls.Add(Me.javnadela)
        Me.GroupBox6.Controls.Add(Me.prispevekben)
        Me.GroupBox6.Controls.Add(Me.izravnava)
        Me.GroupBox6.Controls.Add(Me.Label60)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.ben)
        Me.GroupBox6.Controls.Add(Me.oznakaaop)
        Me.GroupBox6.Location = New System.Drawing.Point(5, 2)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(693, 55)
        Me.GroupBox6.TabIndex = 3
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Ostale posebnosti"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label120.Location = New System.Drawing.Point(568, 14)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(125, 13)
        Me.Label120.TabIndex = 8
        Me.Label120.Text = "Dodatna oznaka M4:"
        '
        'dodatnaoznaka
        '
        Me.dodatnaoznaka.Location = New System.Drawing.Point(580, 30)
        Me.dodatnaoznaka.Name = "dodatnaoznaka"
        Me.dodatnaoznaka.Size = New System.Drawing.Size(100, 20)
        Me.dodatnaoznaka.TabIndex = 5
        '
        'javnadela
        '
        Me.javnadela.AutoSize = True
        Me.javnadela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.javnadela.Location = New System.Drawing.Point(471, 28)
        Me.javnadela.Name = "javnadela"
        Me.javnadela.Size = New System.Drawing.Size(88, 17)
        Me.javnadela.TabIndex = 4
        Me.javnadela.TabStop = False
        Me.javnadela.Text = "Javna dela"
        Me.javnadela.UseVisualStyleBackColor = True
        '
        'prispevekben
        '
        Me.prispevekben.Bindtext = ""
        Me.prispevekben.combobackcolor = System.Drawing.SystemColors.Window
        Me.prispevekben.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.prispevekben.DGcolsizes = "60,fill"
        Me.prispevekben.DGwidth = 330.0!
        Me.prispevekben.lblbackcolor = System.Drawing.SystemColors.Control
        Me.prispevekben.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.prispevekben.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.prispevekben.lbltext = ""
        Me.prispevekben.Location = New System.Drawing.Point(369, 30)
        Me.prispevekben.Margin = New System.Windows.Forms.Padding(4)
        Me.prispevekben.Name = "prispevekben"
        Me.prispevekben.Size = New System.Drawing.Size(68, 20)
        Me.prispevekben.SQLcn = "OD"
        Me.prispevekben.SQLdropdown = "select sifra as [Šifra],Naziv from prisp"
        Me.prispevekben.SQLvalid = "Select sifra as [Šifra],Naziv from prisp where sifra='#Text#' " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.prispevekben.SQLwherenum = "sifra>='#Text#'"
        Me.prispevekben.sqlwherestring = "sifra>='#Text#'"
        Me.prispevekben.sqlwherestringdo2 = "sifra>='#Text#'"
        Me.prispevekben.TabIndex = 3
        '
        'izravnava
        '
        Me.izravnava.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.izravnava.FormattingEnabled = True
        Me.izravnava.Items.AddRange(New Object() {"D", "N"})
        Me.izravnava.Location = New System.Drawing.Point(179, 26)
        Me.izravnava.Name = "izravnava"
        Me.izravnava.Size = New System.Drawing.Size(41, 21)
        Me.izravnava.TabIndex = 1
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(365, 14)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(80, 13)
        Me.Label60.TabIndex = 6
        Me.Label60.Text = "Šifra prispevka:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label22.Location = New System.Drawing.Point(143, 14)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(82, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Izravnava ur:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 14)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(87, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "Dodatna šifra:"
        '
        'ben
        '
        Me.ben.AutoSize = True
        Me.ben.Location = New System.Drawing.Point(252, 30)
        Me.ben.Name = "ben"
        Me.ben.Size = New System.Drawing.Size(112, 17)
        Me.ben.TabIndex = 2
        Me.ben.TabStop = False
        Me.ben.Text = "Beneficirana doba"
        Me.ben.UseVisualStyleBackColor = True
        '
        'oznakaaop
        '
        Me.oznakaaop.Location = New System.Drawing.Point(10, 30)
        Me.oznakaaop.Name = "oznakaaop"
        Me.oznakaaop.Size = New System.Drawing.Size(100, 20)
        Me.oznakaaop.TabIndex = 0
        '
        'PanelPOGFILL
        '
        Me.PanelPOGFILL.Controls.Add(Me.Panel7)
        Me.PanelPOGFILL.Controls.Add(Me.Panel5)
        Me.PanelPOGFILL.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPOGFILL.Location = New System.Drawing.Point(3, 3)
        Me.PanelPOGFILL.Name = "PanelPOGFILL"
        Me.PanelPOGFILL.Size = New System.Drawing.Size(709, 343)
        Me.PanelPOGFILL.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel7.Controls.Add(Me.Frame3)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel7.Location = New System.Drawing.Point(0, 180)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(709, 161)
        Me.Panel7.TabIndex = 1
        '
        'Frame3
        '
        Me.Frame3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame3.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Frame3.Controls.Add(Me.jeupokojen)
        Me.Frame3.Controls.Add(Me.opisinvalidnosti)
        Me.Frame3.Controls.Add(Me.Label21)
        Me.Frame3.Controls.Add(Me.stopnjainvalidnosti)
        Me.Frame3.Controls.Add(Me.Label19)
        Me.Frame3.Controls.Add(Me.TableLayoutPanel13)
        Me.Frame3.Controls.Add(Me.TableLayoutPanel12)
        Me.Frame3.Controls.Add(Me.jeinvalidnadkvoto)
        Me.Frame3.Controls.Add(Me.jeinvalid)
        Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame3.Location = New System.Drawing.Point(0, 0)
        Me.Frame3.Name = "Frame3"
        Me.Frame3.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame3.Size = New System.Drawing.Size(709, 154)
        Me.Frame3.TabIndex = 2
        Me.Frame3.TabStop = False
        Me.Frame3.Text = "Invalidnost, dopolnilno delo, drugi delodajalec"
        '
        'jeupokojen
        '
        Me.jeupokojen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.jeupokojen.AutoSize = True
        Me.jeupokojen.Location = New System.Drawing.Point(591, 28)
        Me.jeupokojen.Name = "jeupokojen"
        Me.jeupokojen.Size = New System.Drawing.Size(113, 17)
        Me.jeupokojen.TabIndex = 4
        Me.jeupokojen.TabStop = False
        Me.jeupokojen.Text = "Je delno upokojen"
        Me.jeupokojen.UseVisualStyleBackColor = True
        '
        'opisinvalidnosti
        '
        Me.opisinvalidnosti.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opisinvalidnosti.Location = New System.Drawing.Point(322, 25)
        Me.opisinvalidnosti.Name = "opisinvalidnosti"
        Me.opisinvalidnosti.Size = New System.Drawing.Size(259, 20)
        Me.opisinvalidnosti.TabIndex = 3
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(319, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(86, 13)
        Me.Label21.TabIndex = 271
        Me.Label21.Text = "Opis invalidnosti:"
        '
        'stopnjainvalidnosti
        '
        Me.stopnjainvalidnosti.Location = New System.Drawing.Point(229, 25)
        Me.stopnjainvalidnosti.Name = "stopnjainvalidnosti"
        Me.stopnjainvalidnosti.Size = New System.Drawing.Size(72, 20)
        Me.stopnjainvalidnosti.TabIndex = 2
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(224, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 269
        Me.Label19.Text = "Stopnja invalid.:"
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel13.ColumnCount = 3
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 260.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 65.0!))
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.Label14, 1, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.dopolnilnodelo, 0, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.Label11, 2, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.ddelodajalecime, 1, 1)
        Me.TableLayoutPanel13.Controls.Add(Me.ddelodajalecmaticna, 2, 1)
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(9, 61)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 2
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(689, 40)
        Me.TableLayoutPanel13.TabIndex = 5
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(263, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 205
        Me.Label14.Text = "Drugi delodajalec:"
        '
        'dopolnilnodelo
        '
        Me.dopolnilnodelo.AutoSize = True
        Me.dopolnilnodelo.Location = New System.Drawing.Point(3, 16)
        Me.dopolnilnodelo.Name = "dopolnilnodelo"
        Me.dopolnilnodelo.Size = New System.Drawing.Size(248, 17)
        Me.dopolnilnodelo.TabIndex = 0
        Me.dopolnilnodelo.TabStop = False
        Me.dopolnilnodelo.Text = "Opravlja dopolnilno delo pri drugem delodajalcu"
        Me.dopolnilnodelo.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(541, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(145, 12)
        Me.Label11.TabIndex = 207
        Me.Label11.Text = "Matična št. delodajalca:"
        '
        'ddelodajalecime
        '
        Me.ddelodajalecime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddelodajalecime.Location = New System.Drawing.Point(263, 16)
        Me.ddelodajalecime.Name = "ddelodajalecime"
        Me.ddelodajalecime.Size = New System.Drawing.Size(272, 20)
        Me.ddelodajalecime.TabIndex = 1
        '
        'ddelodajalecmaticna
        '
        Me.ddelodajalecmaticna.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddelodajalecmaticna.Location = New System.Drawing.Point(541, 16)
        Me.ddelodajalecmaticna.Name = "ddelodajalecmaticna"
        Me.ddelodajalecmaticna.Size = New System.Drawing.Size(145, 20)
        Me.ddelodajalecmaticna.TabIndex = 2
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel12.ColumnCount = 4
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.Label15, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label16, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.Label17, 3, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.ddelodajaleckraj, 3, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.ButtonPoste3, 2, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.ddelodajalecposta, 1, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.ddelodajaleculica, 0, 1)
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(9, 106)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 2
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(689, 44)
        Me.TableLayoutPanel12.TabIndex = 6
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label15.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label15.Location = New System.Drawing.Point(3, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label15.Size = New System.Drawing.Size(133, 13)
        Me.Label15.TabIndex = 203
        Me.Label15.Text = "Ulica drugega delodajalca:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label16.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label16.Location = New System.Drawing.Point(297, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label16.Size = New System.Drawing.Size(37, 13)
        Me.Label16.TabIndex = 205
        Me.Label16.Text = "Pošta:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(397, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label17.Size = New System.Drawing.Size(127, 13)
        Me.Label17.TabIndex = 224
        Me.Label17.Text = "Kraj drugega delodajalca:"
        '
        'ddelodajaleckraj
        '
        Me.ddelodajaleckraj.BackColor = System.Drawing.SystemColors.Window
        Me.ddelodajaleckraj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddelodajaleckraj.Location = New System.Drawing.Point(397, 17)
        Me.ddelodajaleckraj.Name = "ddelodajaleckraj"
        Me.ddelodajaleckraj.Size = New System.Drawing.Size(289, 20)
        Me.ddelodajaleckraj.TabIndex = 3
        '
        'ButtonPoste3
        '
        Me.ButtonPoste3.Image = CType(resources.GetObject("ButtonPoste3.Image"), System.Drawing.Image)
        Me.ButtonPoste3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPoste3.Location = New System.Drawing.Point(364, 14)
        Me.ButtonPoste3.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPoste3.Name = "ButtonPoste3"
        Me.ButtonPoste3.Size = New System.Drawing.Size(30, 22)
        Me.ButtonPoste3.TabIndex = 2
        Me.ButtonPoste3.TabStop = False
        Me.ButtonPoste3.UseVisualStyleBackColor = True
        '
        'ddelodajalecposta
        '
        Me.ddelodajalecposta.BackColor = System.Drawing.SystemColors.Window
        Me.ddelodajalecposta.Bindtext = ""
        Me.ddelodajalecposta.combobackcolor = System.Drawing.SystemColors.Window
        Me.ddelodajalecposta.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.ddelodajalecposta.DGcolsizes = "60,160"
        Me.ddelodajalecposta.DGwidth = 330.0!
        Me.ddelodajalecposta.lblbackcolor = System.Drawing.SystemColors.Control
        Me.ddelodajalecposta.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ddelodajalecposta.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.ddelodajalecposta.lbltext = ""
        Me.ddelodajalecposta.Location = New System.Drawing.Point(297, 17)
        Me.ddelodajalecposta.Name = "ddelodajalecposta"
        Me.ddelodajalecposta.Size = New System.Drawing.Size(63, 20)
        Me.ddelodajalecposta.SQLdropdown = "Select posta as Pošta, Kraj  from kraji"
        Me.ddelodajalecposta.SQLvalid = "Select posta, kraj from kraji where posta='#Text#'"
        Me.ddelodajalecposta.SQLwherenum = "posta>='#Text#'"
        Me.ddelodajalecposta.sqlwherestring = "kraj like '%#Text#%' ORDER BY kraj"
        Me.ddelodajalecposta.sqlwherestringdo2 = "kraj >= '#Text#' ORDER BY kraj"
        Me.ddelodajalecposta.TabIndex = 1
        Me.ddelodajalecposta.Tag = "posta"
        '
        'ddelodajaleculica
        '
        Me.ddelodajaleculica.AcceptsReturn = True
        Me.ddelodajaleculica.BackColor = System.Drawing.SystemColors.Window
        Me.ddelodajaleculica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ddelodajaleculica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ddelodajaleculica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ddelodajaleculica.Location = New System.Drawing.Point(3, 17)
        Me.ddelodajaleculica.MaxLength = 30
        Me.ddelodajaleculica.Name = "ddelodajaleculica"
        Me.ddelodajaleculica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ddelodajaleculica.Size = New System.Drawing.Size(288, 20)
        Me.ddelodajaleculica.TabIndex = 0
        '
        'jeinvalidnadkvoto
        '
        Me.jeinvalidnadkvoto.BackColor = System.Drawing.Color.Transparent
        Me.jeinvalidnadkvoto.Cursor = System.Windows.Forms.Cursors.Default
        Me.jeinvalidnadkvoto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.jeinvalidnadkvoto.ForeColor = System.Drawing.SystemColors.ControlText
        Me.jeinvalidnadkvoto.Location = New System.Drawing.Point(84, 28)
        Me.jeinvalidnadkvoto.Name = "jeinvalidnadkvoto"
        Me.jeinvalidnadkvoto.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.jeinvalidnadkvoto.Size = New System.Drawing.Size(141, 17)
        Me.jeinvalidnadkvoto.TabIndex = 1
        Me.jeinvalidnadkvoto.TabStop = False
        Me.jeinvalidnadkvoto.Text = "Je invalid nad kvoto"
        Me.jeinvalidnadkvoto.UseVisualStyleBackColor = False
        '
        'jeinvalid
        '
        Me.jeinvalid.AutoSize = True
        Me.jeinvalid.BackColor = System.Drawing.Color.Transparent
        Me.jeinvalid.Cursor = System.Windows.Forms.Cursors.Default
        Me.jeinvalid.ForeColor = System.Drawing.SystemColors.ControlText
        Me.jeinvalid.Location = New System.Drawing.Point(11, 28)
        Me.jeinvalid.Name = "jeinvalid"
        Me.jeinvalid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.jeinvalid.Size = New System.Drawing.Size(70, 17)
        Me.jeinvalid.TabIndex = 0
        Me.jeinvalid.TabStop = False
        Me.jeinvalid.Text = "Je invalid"
        Me.jeinvalid.UseVisualStyleBackColor = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel5.Controls.Add(Me.GroupBox5)
        Me.Panel5.Controls.Add(Me.Frame2)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(709, 180)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel9)
        Me.GroupBox5.Location = New System.Drawing.Point(0, 64)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(706, 116)
        Me.GroupBox5.TabIndex = 1
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Začasno bivališče"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Buttonobcine2, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Buttondrzave3, 3, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label12, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label13, 2, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.zdrzava, 2, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.zobcina, 0, 1)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(8, 65)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 2
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(690, 44)
        Me.TableLayoutPanel8.TabIndex = 1
        '
        'Buttonobcine2
        '
        Me.Buttonobcine2.Image = CType(resources.GetObject("Buttonobcine2.Image"), System.Drawing.Image)
        Me.Buttonobcine2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttonobcine2.Location = New System.Drawing.Point(314, 14)
        Me.Buttonobcine2.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttonobcine2.Name = "Buttonobcine2"
        Me.Buttonobcine2.Size = New System.Drawing.Size(30, 22)
        Me.Buttonobcine2.TabIndex = 1
        Me.Buttonobcine2.TabStop = False
        Me.Buttonobcine2.UseVisualStyleBackColor = True
        '
        'Buttondrzave3
        '
        Me.Buttondrzave3.Image = CType(resources.GetObject("Buttondrzave3.Image"), System.Drawing.Image)
        Me.Buttondrzave3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttondrzave3.Location = New System.Drawing.Point(658, 14)
        Me.Buttondrzave3.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttondrzave3.Name = "Buttondrzave3"
        Me.Buttondrzave3.Size = New System.Drawing.Size(31, 22)
        Me.Buttondrzave3.TabIndex = 3
        Me.Buttondrzave3.TabStop = False
        Me.Buttondrzave3.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label12.Size = New System.Drawing.Size(44, 13)
        Me.Label12.TabIndex = 232
        Me.Label12.Text = "Občina:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label13.Location = New System.Drawing.Point(347, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 233
        Me.Label13.Text = "Država:"
        '
        'zdrzava
        '
        Me.zdrzava.AutoSize = True
        Me.zdrzava.Bindtext = ""
        Me.zdrzava.combobackcolor = System.Drawing.SystemColors.Window
        Me.zdrzava.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.zdrzava.DGcolsizes = "60,fill"
        Me.zdrzava.DGwidth = 0.0!
        Me.zdrzava.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zdrzava.lblbackcolor = System.Drawing.SystemColors.GradientActiveCaption
        Me.zdrzava.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.zdrzava.lblforecolor = System.Drawing.Color.Blue
        Me.zdrzava.lbltext = ""
        Me.zdrzava.Location = New System.Drawing.Point(347, 17)
        Me.zdrzava.Name = "zdrzava"
        Me.zdrzava.Size = New System.Drawing.Size(308, 24)
        Me.zdrzava.SQLcn = "OD"
        Me.zdrzava.SQLdropdown = "Select sifra as [Država], ime_drzave as [Ime]  from drzave"
        Me.zdrzava.SQLvalid = "Select sifra as [Država], ime_drzave as [Ime]  from drzave where sifra='#Text#'"
        Me.zdrzava.SQLwherenum = "sifra>='#Text#'"
        Me.zdrzava.sqlwherestring = "ime_drzave  like '%#Text#%' ORDER BY ime_drzave "
        Me.zdrzava.sqlwherestringdo2 = "ime_drzave >= '#Text#' ORDER BY ime_drzave"
        Me.zdrzava.TabIndex = 2
        Me.zdrzava.textsize = 60.0!
        '
        'zobcina
        '
        Me.zobcina.AutoSize = True
        Me.zobcina.Bindtext = ""
        Me.zobcina.combobackcolor = System.Drawing.SystemColors.Window
        Me.zobcina.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.zobcina.DGcolsizes = "60,fill"
        Me.zobcina.DGwidth = 0.0!
        Me.zobcina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zobcina.lblbackcolor = System.Drawing.SystemColors.GradientActiveCaption
        Me.zobcina.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.zobcina.lblforecolor = System.Drawing.Color.Blue
        Me.zobcina.lbltext = ""
        Me.zobcina.Location = New System.Drawing.Point(3, 17)
        Me.zobcina.Name = "zobcina"
        Me.zobcina.Size = New System.Drawing.Size(308, 24)
        Me.zobcina.SQLcn = "OD"
        Me.zobcina.SQLdropdown = "Select sifra as [Občina], ime_obcine as [Ime]  from obcine"
        Me.zobcina.SQLvalid = "Select sifra as [Občina], ime_obcine as [Ime]  from obcine where sifra='#Text#'"
        Me.zobcina.SQLwherenum = "sifra>='#Text#'"
        Me.zobcina.sqlwherestring = "ime_obcine  like '%#Text#%' ORDER BY ime_obcine "
        Me.zobcina.sqlwherestringdo2 = "ime_obcine >= '#Text#' ORDER BY ime_obcine"
        Me.zobcina.TabIndex = 0
        Me.zobcina.textsize = 60.0!
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel9.ColumnCount = 4
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label58, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label59, 3, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.zkraj, 3, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.ButtonPoste2, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.zposta, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.zulica, 0, 1)
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(8, 19)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(689, 44)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(3, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label10.Size = New System.Drawing.Size(34, 13)
        Me.Label10.TabIndex = 203
        Me.Label10.Text = "Ulica:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label58.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label58.Location = New System.Drawing.Point(297, 0)
        Me.Label58.Name = "Label58"
        Me.Label58.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label58.Size = New System.Drawing.Size(37, 13)
        Me.Label58.TabIndex = 205
        Me.Label58.Text = "Pošta:"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label59.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label59.Location = New System.Drawing.Point(397, 0)
        Me.Label59.Name = "Label59"
        Me.Label59.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label59.Size = New System.Drawing.Size(28, 13)
        Me.Label59.TabIndex = 224
        Me.Label59.Text = "Kraj:"
        '
        'zkraj
        '
        Me.zkraj.BackColor = System.Drawing.SystemColors.Window
        Me.zkraj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zkraj.Location = New System.Drawing.Point(397, 17)
        Me.zkraj.Name = "zkraj"
        Me.zkraj.Size = New System.Drawing.Size(289, 20)
        Me.zkraj.TabIndex = 3
        '
        'ButtonPoste2
        '
        Me.ButtonPoste2.Image = CType(resources.GetObject("ButtonPoste2.Image"), System.Drawing.Image)
        Me.ButtonPoste2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPoste2.Location = New System.Drawing.Point(364, 14)
        Me.ButtonPoste2.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPoste2.Name = "ButtonPoste2"
        Me.ButtonPoste2.Size = New System.Drawing.Size(30, 22)
        Me.ButtonPoste2.TabIndex = 2
        Me.ButtonPoste2.TabStop = False
        Me.ButtonPoste2.UseVisualStyleBackColor = True
        '
        'zposta
        '
        Me.zposta.BackColor = System.Drawing.SystemColors.Window
        Me.zposta.Bindtext = ""
        Me.zposta.combobackcolor = System.Drawing.SystemColors.Window
        Me.zposta.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.zposta.DGcolsizes = "60,160"
        Me.zposta.DGwidth = 330.0!
        Me.zposta.lblbackcolor = System.Drawing.SystemColors.Control
        Me.zposta.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.zposta.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.zposta.lbltext = ""
        Me.zposta.Location = New System.Drawing.Point(297, 17)
        Me.zposta.Name = "zposta"
        Me.zposta.Size = New System.Drawing.Size(63, 20)
        Me.zposta.SQLdropdown = "Select posta as Pošta, Kraj  from kraji"
        Me.zposta.SQLvalid = "Select posta, kraj from kraji where posta='#Text#'"
        Me.zposta.SQLwherenum = "posta>='#Text#'"
        Me.zposta.sqlwherestring = "kraj like '%#Text#%' ORDER BY kraj"
        Me.zposta.sqlwherestringdo2 = "kraj >= '#Text#' ORDER BY kraj"
        Me.zposta.TabIndex = 1
        Me.zposta.Tag = "posta"
        '
        'zulica
        '
        Me.zulica.AcceptsReturn = True
        Me.zulica.BackColor = System.Drawing.SystemColors.Window
        Me.zulica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.zulica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.zulica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.zulica.Location = New System.Drawing.Point(3, 17)
        Me.zulica.MaxLength = 30
        Me.zulica.Name = "zulica"
        Me.zulica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.zulica.Size = New System.Drawing.Size(288, 20)
        Me.zulica.TabIndex = 0
        '
        'Frame2
        '
        Me.Frame2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Frame2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Frame2.Controls.Add(Me.TableLayoutPanel10)
        Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame2.Location = New System.Drawing.Point(0, 3)
        Me.Frame2.Name = "Frame2"
        Me.Frame2.Padding = New System.Windows.Forms.Padding(0)
        Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Frame2.Size = New System.Drawing.Size(706, 60)
        Me.Frame2.TabIndex = 0
        Me.Frame2.TabStop = False
        Me.Frame2.Text = "Osebni podatki"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel10.ColumnCount = 6
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.regstev, 5, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label57, 5, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Buttondrzave2, 3, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label53, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.Label56, 4, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.spol, 4, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.rojstni_datum, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label54, 1, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.rojstni_kraj, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.drzava_rojstva, 2, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.Label55, 2, 0)
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(8, 13)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(690, 44)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'regstev
        '
        Me.regstev.AcceptsReturn = True
        Me.regstev.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.regstev.BackColor = System.Drawing.SystemColors.Window
        Me.regstev.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.regstev.ForeColor = System.Drawing.SystemColors.WindowText
        Me.regstev.Location = New System.Drawing.Point(593, 17)
        Me.regstev.MaxLength = 0
        Me.regstev.Multiline = True
        Me.regstev.Name = "regstev"
        Me.regstev.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.regstev.Size = New System.Drawing.Size(94, 21)
        Me.regstev.TabIndex = 6
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label57.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label57.Location = New System.Drawing.Point(598, 0)
        Me.Label57.Name = "Label57"
        Me.Label57.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label57.Size = New System.Drawing.Size(89, 13)
        Me.Label57.TabIndex = 239
        Me.Label57.Text = "Registerska štev:"
        '
        'Buttondrzave2
        '
        Me.Buttondrzave2.Image = CType(resources.GetObject("Buttondrzave2.Image"), System.Drawing.Image)
        Me.Buttondrzave2.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Buttondrzave2.Location = New System.Drawing.Point(510, 14)
        Me.Buttondrzave2.Margin = New System.Windows.Forms.Padding(0)
        Me.Buttondrzave2.Name = "Buttondrzave2"
        Me.Buttondrzave2.Size = New System.Drawing.Size(30, 22)
        Me.Buttondrzave2.TabIndex = 3
        Me.Buttondrzave2.TabStop = False
        Me.Buttondrzave2.UseVisualStyleBackColor = True
        '
        'Label53
        '
        Me.Label53.BackColor = System.Drawing.Color.Transparent
        Me.Label53.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label53.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label53.Location = New System.Drawing.Point(3, 0)
        Me.Label53.Name = "Label53"
        Me.Label53.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label53.Size = New System.Drawing.Size(94, 14)
        Me.Label53.TabIndex = 223
        Me.Label53.Text = "Datum rojstva:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label56.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label56.Location = New System.Drawing.Point(556, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label56.Size = New System.Drawing.Size(31, 13)
        Me.Label56.TabIndex = 236
        Me.Label56.Text = "Spol:"
        '
        'spol
        '
        Me.spol.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spol.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.spol.FormattingEnabled = True
        Me.spol.Items.AddRange(New Object() {"M", "Ž", " "})
        Me.spol.Location = New System.Drawing.Point(546, 17)
        Me.spol.Name = "spol"
        Me.spol.Size = New System.Drawing.Size(41, 21)
        Me.spol.TabIndex = 5
        '
        'rojstni_datum
        '
        Me.rojstni_datum.Location = New System.Drawing.Point(3, 17)
        Me.rojstni_datum.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.rojstni_datum.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.rojstni_datum.Name = "rojstni_datum"
        Me.rojstni_datum.Size = New System.Drawing.Size(88, 21)
        Me.rojstni_datum.TabIndex = 0
        Me.rojstni_datum.textbackcolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.rojstni_datum.textforecolor = System.Drawing.SystemColors.WindowText
        Me.rojstni_datum.Value = Nothing
        '
        'Label54
        '
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label54.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label54.Location = New System.Drawing.Point(103, 0)
        Me.Label54.Name = "Label54"
        Me.Label54.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label54.Size = New System.Drawing.Size(88, 14)
        Me.Label54.TabIndex = 225
        Me.Label54.Text = "Kraj rojstva:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rojstni_kraj
        '
        Me.rojstni_kraj.AcceptsReturn = True
        Me.rojstni_kraj.BackColor = System.Drawing.SystemColors.Window
        Me.rojstni_kraj.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.rojstni_kraj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rojstni_kraj.ForeColor = System.Drawing.SystemColors.WindowText
        Me.rojstni_kraj.Location = New System.Drawing.Point(103, 17)
        Me.rojstni_kraj.MaxLength = 0
        Me.rojstni_kraj.Multiline = True
        Me.rojstni_kraj.Name = "rojstni_kraj"
        Me.rojstni_kraj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rojstni_kraj.Size = New System.Drawing.Size(199, 24)
        Me.rojstni_kraj.TabIndex = 1
        '
        'drzava_rojstva
        '
        Me.drzava_rojstva.AutoSize = True
        Me.drzava_rojstva.Bindtext = ""
        Me.drzava_rojstva.combobackcolor = System.Drawing.SystemColors.Window
        Me.drzava_rojstva.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.drzava_rojstva.DGwidth = 0.0!
        Me.drzava_rojstva.Dock = System.Windows.Forms.DockStyle.Fill
        Me.drzava_rojstva.lblbackcolor = System.Drawing.SystemColors.Control
        Me.drzava_rojstva.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.drzava_rojstva.lblforecolor = System.Drawing.Color.Blue
        Me.drzava_rojstva.lbltext = ""
        Me.drzava_rojstva.Location = New System.Drawing.Point(308, 17)
        Me.drzava_rojstva.Name = "drzava_rojstva"
        Me.drzava_rojstva.Size = New System.Drawing.Size(199, 24)
        Me.drzava_rojstva.SQLcn = "OD"
        Me.drzava_rojstva.SQLdropdown = "Select sifra as [Država], ime_drzave as [Ime]  from drzave"
        Me.drzava_rojstva.SQLvalid = "Select sifra as [Država], ime_drzave as [Ime]  from drzave where sifra='#Text#'"
        Me.drzava_rojstva.SQLwherenum = "sifra>='#Text#'"
        Me.drzava_rojstva.sqlwherestring = "ime_drzave  like '%#Text#%' ORDER BY ime_drzave "
        Me.drzava_rojstva.sqlwherestringdo2 = "ime_drzave >= '#Text#' ORDER BY ime_drzave"
        Me.drzava_rojstva.TabIndex = 2
        Me.drzava_rojstva.textsize = 60.0!
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label55.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label55.Location = New System.Drawing.Point(308, 0)
        Me.Label55.Name = "Label55"
        Me.Label55.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label55.Size = New System.Drawing.Size(78, 13)
        Me.Label55.TabIndex = 235
        Me.Label55.Text = "Država rojstva:"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Transparent
        Me.TabPage3.Controls.Add(Me.PanelDODATNITOP)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(715, 528)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Delovno mesto, pogodba"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'PanelDODATNITOP
        '
        Me.PanelDODATNITOP.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelDODATNITOP.Controls.Add(Me.Gbopis)
        Me.PanelDODATNITOP.Controls.Add(Me.GroupBox8)
        Me.PanelDODATNITOP.Location = New System.Drawing.Point(3, 3)
        Me.PanelDODATNITOP.Name = "PanelDODATNITOP"
        Me.PanelDODATNITOP.Size = New System.Drawing.Size(709, 522)
        Me.PanelDODATNITOP.TabIndex = 0
        '
        'Gbopis
        '
        Me.Gbopis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Gbopis.Controls.Add(Me.opombe)
        Me.Gbopis.Location = New System.Drawing.Point(0, 418)
        Me.Gbopis.Name = "Gbopis"
        Me.Gbopis.Size = New System.Drawing.Size(709, 67)
        Me.Gbopis.TabIndex = 5
        Me.Gbopis.TabStop = False
        Me.Gbopis.Text = "Opis - opombe:"
        '
        'opombe
        '
        Me.opombe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.opombe.Location = New System.Drawing.Point(5, 15)
        Me.opombe.Multiline = True
        Me.opombe.Name = "opombe"
        Me.opombe.Size = New System.Drawing.Size(698, 46)
        Me.opombe.TabIndex = 0
        Me.opombe.TabStop = False
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox8.Controls.Add(Me.Pogodba)
        Me.GroupBox8.Controls.Add(Me.Label95)
        Me.GroupBox8.Controls.Add(Me.usposobljenost)
        Me.GroupBox8.Controls.Add(Me.Label72)
        Me.GroupBox8.Controls.Add(Me.Label71)
        Me.GroupBox8.Controls.Add(Me.delovnorazmerje)
        Me.GroupBox8.Controls.Add(Me.GroupBox9)
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel16)
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel15)
        Me.GroupBox8.Controls.Add(Me.razlogzadolocencas)
        Me.GroupBox8.Controls.Add(Me.Label64)
        Me.GroupBox8.Controls.Add(Me.Label63)
        Me.GroupBox8.Controls.Add(Me.konkurencnaklavzula)
        Me.GroupBox8.Controls.Add(Me.vrstapogodbe)
    End Sub
    
End Class
