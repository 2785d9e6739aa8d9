Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IzpisiOD))
        Me.Label107.Size = New System.Drawing.Size(24, 13)
        Me.Label107.TabIndex = 5
        Me.Label107.Text = "Od:"
        Me.GroupBox136.Controls.Add(Me.Label108)
        Me.GroupBox136.Controls.Add(Me.Label109)
        Me.GroupBox136.Controls.Add(Me.StrmDoAjpes)
        Me.GroupBox136.Controls.Add(Me.StrmOdAjpes)
        Me.GroupBox136.Location = New System.Drawing.Point(13, 139)
        Me.GroupBox136.Name = "GroupBox136"
        Me.GroupBox136.Size = New System.Drawing.Size(473, 73)
        Me.GroupBox136.TabIndex = 3
        Me.GroupBox136.TabStop = False
        Me.GroupBox136.Text = "Stroškovni nosilec"
        '
        'Label108
        '
        Me.Label108.AutoSize = True
        Me.Label108.Location = New System.Drawing.Point(11, 46)
        Me.Label108.Name = "Label108"
        Me.Label108.Size = New System.Drawing.Size(24, 13)
        Me.Label108.TabIndex = 7
        Me.Label108.Text = "Do:"
        '
        'Label109
        '
        Me.Label109.AutoSize = True
        Me.Label109.Location = New System.Drawing.Point(11, 18)
        Me.Label109.Name = "Label109"
        Me.Label109.Size = New System.Drawing.Size(24, 13)
        Me.Label109.TabIndex = 6
        Me.Label109.Text = "Od:"
        '
        'TabPagePriprava
        '
        Me.TabPagePriprava.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPagePriprava.Controls.Add(Me.Panel5)
        Me.TabPagePriprava.Location = New System.Drawing.Point(4, 22)
        Me.TabPagePriprava.Name = "TabPagePriprava"
        Me.TabPagePriprava.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPagePriprava.Size = New System.Drawing.Size(647, 403)
        Me.TabPagePriprava.TabIndex = 9
        Me.TabPagePriprava.Text = "Priprava nalogov"
        Me.TabPagePriprava.UseVisualStyleBackColor = True
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox140)
        Me.Panel5.Controls.Add(Me.ButtonNastavitve)
        Me.Panel5.Controls.Add(Me.GroupBox145)
        Me.Panel5.Controls.Add(Me.GroupBox142)
        Me.Panel5.Controls.Add(Me.GroupBox143)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(641, 397)
        Me.Panel5.TabIndex = 6
        '
        'GroupBox140
        '
        Me.GroupBox140.Controls.Add(Me.Label115)
        Me.GroupBox140.Controls.Add(Me.Label114)
        Me.GroupBox140.Controls.Add(Me.BankaVirmando)
        Me.GroupBox140.Controls.Add(Me.BankaVirmanod)
        Me.GroupBox140.Location = New System.Drawing.Point(13, 76)
        Me.GroupBox140.Name = "GroupBox140"
        Me.GroupBox140.Size = New System.Drawing.Size(555, 78)
        Me.GroupBox140.TabIndex = 1
        Me.GroupBox140.TabStop = False
        Me.GroupBox140.Text = "PLAČILA PO SEZNAMIH ZA BANKE"
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Location = New System.Drawing.Point(11, 50)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(24, 13)
        Me.Label115.TabIndex = 7
        Me.Label115.Text = "Do:"
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.Location = New System.Drawing.Point(11, 23)
        Me.Label114.Name = "Label114"
        Me.Label114.Size = New System.Drawing.Size(24, 13)
        Me.Label114.TabIndex = 6
        Me.Label114.Text = "Od:"
        '
        'ButtonNastavitve
        '
        Me.ButtonNastavitve.Location = New System.Drawing.Point(538, 340)
        Me.ButtonNastavitve.Name = "ButtonNastavitve"
        Me.ButtonNastavitve.Size = New System.Drawing.Size(89, 37)
        Me.ButtonNastavitve.TabIndex = 92
        Me.ButtonNastavitve.TabStop = False
        Me.ButtonNastavitve.Text = "Nastavitve"
        Me.ButtonNastavitve.UseVisualStyleBackColor = True
        '
        'GroupBox145
        '
        Me.GroupBox145.Controls.Add(Me.ChkMaterialni)
        Me.GroupBox145.Controls.Add(Me.ChkNeto)
        Me.GroupBox145.Location = New System.Drawing.Point(13, 281)
        Me.GroupBox145.Name = "GroupBox145"
        Me.GroupBox145.Size = New System.Drawing.Size(119, 96)
        Me.GroupBox145.TabIndex = 6
        Me.GroupBox145.TabStop = False
        Me.GroupBox145.Text = "Za izplačilo vključi"
        Me.GroupBox145.Visible = False
        '
        'ChkMaterialni
        '
        Me.ChkMaterialni.AutoSize = True
        Me.ChkMaterialni.Checked = True
        Me.ChkMaterialni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkMaterialni.Location = New System.Drawing.Point(10, 52)
        Me.ChkMaterialni.Name = "ChkMaterialni"
        Me.ChkMaterialni.Size = New System.Drawing.Size(104, 17)
        Me.ChkMaterialni.TabIndex = 1
        Me.ChkMaterialni.Text = "Materialni stroški"
        Me.ChkMaterialni.UseVisualStyleBackColor = True
        '
        'ChkNeto
        '
        Me.ChkNeto.AutoSize = True
        Me.ChkNeto.Checked = True
        Me.ChkNeto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkNeto.Location = New System.Drawing.Point(10, 27)
        Me.ChkNeto.Name = "ChkNeto"
        Me.ChkNeto.Size = New System.Drawing.Size(49, 17)
        Me.ChkNeto.TabIndex = 0
        Me.ChkNeto.Text = "Neto"
        Me.ChkNeto.UseVisualStyleBackColor = True
        '
        'GroupBox142
        '
        Me.GroupBox142.Controls.Add(Me.UCdateVirmanP)
        Me.GroupBox142.Controls.Add(Me.Label124)
        Me.GroupBox142.Controls.Add(Me.UCdateVirmani)
        Me.GroupBox142.Controls.Add(Me.UCdateVirmano)
        Me.GroupBox142.Controls.Add(Me.Label117)
        Me.GroupBox142.Controls.Add(Me.Label118)
        Me.GroupBox142.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox142.Name = "GroupBox142"
        Me.GroupBox142.Size = New System.Drawing.Size(558, 57)
        Me.GroupBox142.TabIndex = 0
        Me.GroupBox142.TabStop = False
        '
        'Label124
        '
        Me.Label124.AutoSize = True
        Me.Label124.Location = New System.Drawing.Point(367, 31)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(96, 13)
        Me.Label124.TabIndex = 14
        Me.Label124.Text = "Datum prispevkov:"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(187, 30)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(81, 13)
        Me.Label117.TabIndex = 8
        Me.Label117.Text = "Datum izplačila:"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(8, 29)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(89, 13)
        Me.Label118.TabIndex = 7
        Me.Label118.Text = "Datum obračuna:"
        '
        'GroupBox143
        '
        Me.GroupBox143.Controls.Add(Me.Checkomejitev)
        Me.GroupBox143.Controls.Add(Me.ZapVirman1)
        Me.GroupBox143.Controls.Add(Me.Label119)
        Me.GroupBox143.Controls.Add(Me.Label120)
        Me.GroupBox143.Controls.Add(Me.ZapVirman0)
        Me.GroupBox143.Location = New System.Drawing.Point(13, 169)
        Me.GroupBox143.Name = "GroupBox143"
        Me.GroupBox143.Size = New System.Drawing.Size(555, 95)
        Me.GroupBox143.TabIndex = 2
        Me.GroupBox143.TabStop = False
        Me.GroupBox143.Text = "PLAČILA NA RAČUNE ZAPOSLENIH"
        '
        'Checkomejitev
        '
        Me.Checkomejitev.AutoSize = True
        Me.Checkomejitev.Location = New System.Drawing.Point(130, 74)
        Me.Checkomejitev.Name = "Checkomejitev"
        Me.Checkomejitev.Size = New System.Drawing.Size(234, 17)
        Me.Checkomejitev.TabIndex = 8
        Me.Checkomejitev.TabStop = False
        Me.Checkomejitev.Text = "Omejitev velja tudi za prispevke in odtegljaje"
        Me.Checkomejitev.UseVisualStyleBackColor = True
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(11, 50)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(24, 13)
        Me.Label119.TabIndex = 6
        Me.Label119.Text = "Do:"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(11, 22)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(24, 13)
        Me.Label120.TabIndex = 5
        Me.Label120.Text = "Od:"
        '
        'Placilninalogi
        '
        Me.Placilninalogi.Controls.Add(Me.PanelVirmani)
        Me.Placilninalogi.Controls.Add(Me.Label99)
        Me.Placilninalogi.Location = New System.Drawing.Point(4, 22)
        Me.Placilninalogi.Name = "Placilninalogi"
        Me.Placilninalogi.Padding = New System.Windows.Forms.Padding(3)
        Me.Placilninalogi.Size = New System.Drawing.Size(647, 403)
        Me.Placilninalogi.TabIndex = 6
        Me.Placilninalogi.Text = "Plačilni Nalogi"
        Me.Placilninalogi.UseVisualStyleBackColor = True
        '
        'PanelVirmani
        '
        Me.PanelVirmani.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVirmani.Location = New System.Drawing.Point(3, 3)
        Me.PanelVirmani.Name = "PanelVirmani"
        Me.PanelVirmani.Size = New System.Drawing.Size(641, 397)
        Me.PanelVirmani.TabIndex = 2
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label99.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label99.Location = New System.Drawing.Point(73, 28)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(413, 24)
        Me.Label99.TabIndex = 0
        Me.Label99.Text = "Evidenca izpis in priprava plačilnih nalogov"
        '
        'TabTemeljnica
        '
        Me.TabTemeljnica.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabTemeljnica.Controls.Add(Me.Panel6)
        Me.TabTemeljnica.Location = New System.Drawing.Point(4, 22)
        Me.TabTemeljnica.Name = "TabTemeljnica"
        Me.TabTemeljnica.Padding = New System.Windows.Forms.Padding(3)
        Me.TabTemeljnica.Size = New System.Drawing.Size(647, 403)
        Me.TabTemeljnica.TabIndex = 10
        Me.TabTemeljnica.Text = "Temeljnica"
        Me.TabTemeljnica.UseVisualStyleBackColor = True
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.ButtonPrispevki)
        Me.Panel6.Controls.Add(Me.nastavitveprenosaGK)
        Me.Panel6.Controls.Add(Me.GroupBox150)
        Me.Panel6.Controls.Add(Me.GroupBox146)
        Me.Panel6.Controls.Add(Me.GroupBox141)
        Me.Panel6.Controls.Add(Me.GroupBox144)
        Me.Panel6.Controls.Add(Me.GroupBox147)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(3, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(641, 397)
        Me.Panel6.TabIndex = 6
        '
        'ButtonPrispevki
        '
        Me.ButtonPrispevki.Location = New System.Drawing.Point(13, 347)
        Me.ButtonPrispevki.Name = "ButtonPrispevki"
        Me.ButtonPrispevki.Size = New System.Drawing.Size(89, 39)
        Me.ButtonPrispevki.TabIndex = 99
        Me.ButtonPrispevki.Text = "Izpis razdelitve prispevkov"
        Me.ButtonPrispevki.UseVisualStyleBackColor = True
        '
        'nastavitveprenosaGK
        '
        Me.nastavitveprenosaGK.Location = New System.Drawing.Point(538, 153)
        Me.nastavitveprenosaGK.Name = "nastavitveprenosaGK"
        Me.nastavitveprenosaGK.Size = New System.Drawing.Size(89, 42)
        Me.nastavitveprenosaGK.TabIndex = 93
        Me.nastavitveprenosaGK.TabStop = False
        Me.nastavitveprenosaGK.Text = "Nastavitve prenosa"
        Me.nastavitveprenosaGK.UseVisualStyleBackColor = True
        '
        'GroupBox150
        '
        Me.GroupBox150.Controls.Add(Me.VPsorazmerno)
        Me.GroupBox150.Controls.Add(Me.dodatkisorazmerno)
        Me.GroupBox150.Controls.Add(Me.prispevkisorazmerno)
        Me.GroupBox150.Location = New System.Drawing.Point(214, 67)
        Me.GroupBox150.Name = "GroupBox150"
        Me.GroupBox150.Size = New System.Drawing.Size(170, 70)
        Me.GroupBox150.TabIndex = 2
        Me.GroupBox150.TabStop = False
        Me.GroupBox150.Text = "Iz preračuna po STRM"
        '
        'VPsorazmerno
        '
        Me.VPsorazmerno.AutoSize = True
        Me.VPsorazmerno.Location = New System.Drawing.Point(21, 15)
        Me.VPsorazmerno.Name = "VPsorazmerno"
        Me.VPsorazmerno.Size = New System.Drawing.Size(120, 18)
        Me.VPsorazmerno.TabIndex = 1
        Me.VPsorazmerno.TabStop = False
        Me.VPsorazmerno.Text = "Plačila sorazmerno"
        Me.VPsorazmerno.UseCompatibleTextRendering = True
        Me.VPsorazmerno.UseVisualStyleBackColor = True
        '
        'dodatkisorazmerno
        '
        Me.dodatkisorazmerno.AutoSize = True
        Me.dodatkisorazmerno.Location = New System.Drawing.Point(21, 50)
        Me.dodatkisorazmerno.Name = "dodatkisorazmerno"
        Me.dodatkisorazmerno.Size = New System.Drawing.Size(120, 17)
        Me.dodatkisorazmerno.TabIndex = 4
        Me.dodatkisorazmerno.TabStop = False
        Me.dodatkisorazmerno.Text = "Dodatki sorazmerno"
        Me.dodatkisorazmerno.UseVisualStyleBackColor = True
        '
        'prispevkisorazmerno
        '
        Me.prispevkisorazmerno.AutoSize = True
        Me.prispevkisorazmerno.Location = New System.Drawing.Point(21, 32)
        Me.prispevkisorazmerno.Name = "prispevkisorazmerno"
        Me.prispevkisorazmerno.Size = New System.Drawing.Size(126, 17)
        Me.prispevkisorazmerno.TabIndex = 3
        Me.prispevkisorazmerno.TabStop = False
        Me.prispevkisorazmerno.Text = "Prispevki sorazmerno"
        Me.prispevkisorazmerno.UseVisualStyleBackColor = True
        '
        'GroupBox146
        '
        Me.GroupBox146.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox146.Controls.Add(Me.RadioButtonIzravnava)
        Me.GroupBox146.Controls.Add(Me.RadioButtonPokojninsko)
        Me.GroupBox146.Controls.Add(Me.RadioButtonPlace)
        Me.GroupBox146.Location = New System.Drawing.Point(13, 141)
        Me.GroupBox146.Name = "GroupBox146"
        Me.GroupBox146.Size = New System.Drawing.Size(371, 49)
        Me.GroupBox146.TabIndex = 3
        Me.GroupBox146.TabStop = False
        '
        'RadioButtonIzravnava
        '
        Me.RadioButtonIzravnava.AutoSize = True
        Me.RadioButtonIzravnava.Location = New System.Drawing.Point(199, 20)
        Me.RadioButtonIzravnava.Name = "RadioButtonIzravnava"
        Me.RadioButtonIzravnava.Size = New System.Drawing.Size(84, 17)
        Me.RadioButtonIzravnava.TabIndex = 2
        Me.RadioButtonIzravnava.Text = "Izravnava ur"
        Me.RadioButtonIzravnava.UseVisualStyleBackColor = True
        '
        'RadioButtonPokojninsko
        '
        Me.RadioButtonPokojninsko.AutoSize = True
        Me.RadioButtonPokojninsko.Location = New System.Drawing.Point(89, 19)
        Me.RadioButtonPokojninsko.Name = "RadioButtonPokojninsko"
        Me.RadioButtonPokojninsko.Size = New System.Drawing.Size(85, 17)
        Me.RadioButtonPokojninsko.TabIndex = 1
        Me.RadioButtonPokojninsko.Text = "Pokoljninsko"
        Me.RadioButtonPokojninsko.UseVisualStyleBackColor = True
        '
        'RadioButtonPlace
        '
        Me.RadioButtonPlace.AutoSize = True
        Me.RadioButtonPlace.Checked = True
        Me.RadioButtonPlace.Location = New System.Drawing.Point(11, 19)
        Me.RadioButtonPlace.Name = "RadioButtonPlace"
        Me.RadioButtonPlace.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonPlace.TabIndex = 0
        Me.RadioButtonPlace.TabStop = True
        Me.RadioButtonPlace.Text = "Plače"
        Me.RadioButtonPlace.UseVisualStyleBackColor = True
        '
        'GroupBox141
        '
        Me.GroupBox141.Controls.Add(Me.Datumk)
        Me.GroupBox141.Controls.Add(Me.Label122)
        Me.GroupBox141.Controls.Add(Me.Label116)
        Me.GroupBox141.Controls.Add(Me.temeljnica)
        Me.GroupBox141.Controls.Add(Me.PrenesivGK)
        Me.GroupBox141.Location = New System.Drawing.Point(13, 198)
        Me.GroupBox141.Name = "GroupBox141"
        Me.GroupBox141.Size = New System.Drawing.Size(623, 66)
        Me.GroupBox141.TabIndex = 4
        Me.GroupBox141.TabStop = False
        '
        'Label122
        '
        Me.Label122.AutoSize = True
        Me.Label122.Location = New System.Drawing.Point(192, 32)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(91, 13)
        Me.Label122.TabIndex = 10
        Me.Label122.Text = "Datum temeljnice:"
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(8, 33)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(61, 13)
        Me.Label116.TabIndex = 1
        Me.Label116.Text = "Temeljnica:"
        '
        'temeljnica
        '
        Me.temeljnica.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.temeljnica.Location = New System.Drawing.Point(75, 30)
        Me.temeljnica.MaxLength = 12
        Me.temeljnica.Name = "temeljnica"
        Me.temeljnica.Size = New System.Drawing.Size(71, 20)
        Me.temeljnica.TabIndex = 0
        '
        'PrenesivGK
        '
        Me.PrenesivGK.Location = New System.Drawing.Point(525, 19)
        Me.PrenesivGK.Name = "PrenesivGK"
        Me.PrenesivGK.Size = New System.Drawing.Size(89, 42)
        Me.PrenesivGK.TabIndex = 92
        Me.PrenesivGK.Text = "Prenesi v Glavno knjigo"
        Me.PrenesivGK.UseVisualStyleBackColor = True
        '
        'GroupBox144
        '
        Me.GroupBox144.Controls.Add(Me.Podelavcih)
        Me.GroupBox144.Controls.Add(Me.Postrm)
        Me.GroupBox144.Location = New System.Drawing.Point(13, 65)
        Me.GroupBox144.Name = "GroupBox144"
        Me.GroupBox144.Size = New System.Drawing.Size(194, 72)
        Me.GroupBox144.TabIndex = 1
        Me.GroupBox144.TabStop = False
        Me.GroupBox144.Text = "Pripravi temeljnico"
        '
        'Podelavcih
        '
        Me.Podelavcih.AutoSize = True
        Me.Podelavcih.Location = New System.Drawing.Point(9, 49)
        Me.Podelavcih.Name = "Podelavcih"
        Me.Podelavcih.Size = New System.Drawing.Size(82, 17)
        Me.Podelavcih.TabIndex = 1
        Me.Podelavcih.TabStop = False
        Me.Podelavcih.Text = "Po delavcih"
        Me.Podelavcih.UseVisualStyleBackColor = True
        '
        'Postrm
        '
        Me.Postrm.AutoSize = True
        Me.Postrm.Checked = True
        Me.Postrm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Postrm.Location = New System.Drawing.Point(9, 28)
        Me.Postrm.Name = "Postrm"
        Me.Postrm.Size = New System.Drawing.Size(132, 17)
        Me.Postrm.TabIndex = 0
        Me.Postrm.TabStop = False
        Me.Postrm.Text = "Po stroškovnih mestih "
        Me.Postrm.UseVisualStyleBackColor = True
        '
        'GroupBox147
        '
        Me.GroupBox147.Controls.Add(Me.UCdateTemeljnicao)
        Me.GroupBox147.Controls.Add(Me.Label123)
        Me.GroupBox147.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox147.Name = "GroupBox147"
        Me.GroupBox147.Size = New System.Drawing.Size(193, 57)
        Me.GroupBox147.TabIndex = 0
        Me.GroupBox147.TabStop = False
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(8, 29)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(89, 13)
        Me.Label123.TabIndex = 7
        Me.Label123.Text = "Datum obračuna:"
        '
        'TabBanke
        '
        Me.TabBanke.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabBanke.Controls.Add(Me.Panel7)
        Me.TabBanke.Location = New System.Drawing.Point(4, 22)
        Me.TabBanke.Name = "TabBanke"
        Me.TabBanke.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBanke.Size = New System.Drawing.Size(647, 403)
        Me.TabBanke.TabIndex = 11
        Me.TabBanke.Text = "Banke"
        Me.TabBanke.UseVisualStyleBackColor = True
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.GroupBox165)
        Me.Panel7.Controls.Add(Me.GroupBox158)
        Me.Panel7.Controls.Add(Me.GroupBox157)
        Me.Panel7.Controls.Add(Me.GroupBox154)
        Me.Panel7.Controls.Add(Me.GroupBox155)
        Me.Panel7.Controls.Add(Me.GroupBox156)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(3, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(641, 397)
        Me.Panel7.TabIndex = 6
        '
        'GroupBox165
        '
        Me.GroupBox165.Controls.Add(Me.mopr)
        Me.GroupBox165.Controls.Add(Me.Label133)
        Me.GroupBox165.Controls.Add(Me.Label136)
        Me.GroupBox165.Controls.Add(Me.Ime)
        Me.GroupBox165.Location = New System.Drawing.Point(13, 295)
        Me.GroupBox165.Name = "GroupBox165"
        Me.GroupBox165.Size = New System.Drawing.Size(555, 47)
        Me.GroupBox165.TabIndex = 99
        Me.GroupBox165.TabStop = False
        Me.GroupBox165.Text = "Neaktualno-nevidno"
        Me.GroupBox165.Visible = False
        '
        'mopr
        '
        Me.mopr.Location = New System.Drawing.Point(229, 17)
        Me.mopr.Name = "mopr"
        Me.mopr.Size = New System.Drawing.Size(34, 20)
        Me.mopr.TabIndex = 2
        '
        'Label133
        '
        Me.Label133.AutoSize = True
        Me.Label133.Location = New System.Drawing.Point(269, 20)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(72, 13)
        Me.Label133.TabIndex = 94
        Me.Label133.Text = "Ime datoteke:"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.Location = New System.Drawing.Point(6, 22)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(221, 13)
        Me.Label136.TabIndex = 96
        Me.Label136.Text = "Oznaka prometa (Plača - 001 ; Regres - 017):"
        '
        'Ime
        '
        Me.Ime.Location = New System.Drawing.Point(340, 16)
        Me.Ime.Name = "Ime"
        Me.Ime.Size = New System.Drawing.Size(180, 20)
        Me.Ime.TabIndex = 0
        '
        'GroupBox158
        '
        Me.GroupBox158.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox158.Controls.Add(Me.RadioButtonIzpisodtegljajev)
        Me.GroupBox158.Controls.Add(Me.RadioButtonSeznamPrejemkov)
        Me.GroupBox158.Location = New System.Drawing.Point(13, 339)
        Me.GroupBox158.Name = "GroupBox158"
        Me.GroupBox158.Size = New System.Drawing.Size(555, 46)
        Me.GroupBox158.TabIndex = 4
        Me.GroupBox158.TabStop = False
        Me.GroupBox158.Text = "Izbira izpisa"
        '
        'RadioButtonIzpisodtegljajev
        '
        Me.RadioButtonIzpisodtegljajev.AutoSize = True
        Me.RadioButtonIzpisodtegljajev.Location = New System.Drawing.Point(248, 19)
        Me.RadioButtonIzpisodtegljajev.Name = "RadioButtonIzpisodtegljajev"
        Me.RadioButtonIzpisodtegljajev.Size = New System.Drawing.Size(151, 17)
        Me.RadioButtonIzpisodtegljajev.TabIndex = 1
        Me.RadioButtonIzpisodtegljajev.Text = "Izpis seznamov odtegljajev"
        Me.RadioButtonIzpisodtegljajev.UseVisualStyleBackColor = True
        '
        'RadioButtonSeznamPrejemkov
        '
        Me.RadioButtonSeznamPrejemkov.AutoSize = True
        Me.RadioButtonSeznamPrejemkov.Checked = True
        Me.RadioButtonSeznamPrejemkov.Location = New System.Drawing.Point(25, 19)
        Me.RadioButtonSeznamPrejemkov.Name = "RadioButtonSeznamPrejemkov"
        Me.RadioButtonSeznamPrejemkov.Size = New System.Drawing.Size(196, 17)
        Me.RadioButtonSeznamPrejemkov.TabIndex = 0
        Me.RadioButtonSeznamPrejemkov.TabStop = True
        Me.RadioButtonSeznamPrejemkov.Text = "Izpis seznamov prejemkov za banke"
        Me.RadioButtonSeznamPrejemkov.UseVisualStyleBackColor = True
        '
        'GroupBox157
        '
        Me.GroupBox157.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox157.Controls.Add(Me.IzpisPrispevkov)
        Me.GroupBox157.Controls.Add(Me.GroupBox160)
        Me.GroupBox157.Controls.Add(Me.Button2)
        Me.GroupBox157.Controls.Add(Me.Izpisodtegljajev)
        Me.GroupBox157.Controls.Add(Me.Stevilkapaketa)
        Me.GroupBox157.Controls.Add(Me.Label137)
        Me.GroupBox157.Controls.Add(Me.ButtonpripraviBankart)
        Me.GroupBox157.Location = New System.Drawing.Point(13, 170)
        Me.GroupBox157.Name = "GroupBox157"
        Me.GroupBox157.Size = New System.Drawing.Size(555, 126)
        Me.GroupBox157.TabIndex = 2
        Me.GroupBox157.TabStop = False
        Me.GroupBox157.Text = "Priprava elektronskih podatkov za MNOŽIČNA PLAČILA"
        '
        'IzpisPrispevkov
        '
        Me.IzpisPrispevkov.AutoSize = True
        Me.IzpisPrispevkov.Location = New System.Drawing.Point(285, 26)
        Me.IzpisPrispevkov.Name = "IzpisPrispevkov"
        Me.IzpisPrispevkov.Size = New System.Drawing.Size(126, 17)
        Me.IzpisPrispevkov.TabIndex = 99
        Me.IzpisPrispevkov.TabStop = False
        Me.IzpisPrispevkov.Text = "Vključi tudi prispevke"
        Me.IzpisPrispevkov.UseVisualStyleBackColor = True
        '
        'GroupBox160
        '
        Me.GroupBox160.Controls.Add(Me.Button3)
        Me.GroupBox160.Controls.Add(Me.RBISO)
        Me.GroupBox160.Controls.Add(Me.RBxml)
        Me.GroupBox160.Location = New System.Drawing.Point(11, 50)
        Me.GroupBox160.Name = "GroupBox160"
        Me.GroupBox160.Size = New System.Drawing.Size(274, 68)
        Me.GroupBox160.TabIndex = 5
        Me.GroupBox160.TabStop = False
        Me.GroupBox160.Text = "SEPA Množična plačila"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button3.Location = New System.Drawing.Point(148, 19)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(103, 38)
        Me.Button3.TabIndex = 99
        Me.Button3.Text = "Pripravi XML"
        Me.Button3.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button3.UseVisualStyleBackColor = True
        '
        'RBISO
        '
        Me.RBISO.AutoSize = True
        Me.RBISO.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RBISO.Location = New System.Drawing.Point(11, 42)
        Me.RBISO.Name = "RBISO"
        Me.RBISO.Size = New System.Drawing.Size(105, 17)
        Me.RBISO.TabIndex = 22
        Me.RBISO.Text = "XML (ISO SEPA)"
        Me.RBISO.UseVisualStyleBackColor = True
        '
        'RBxml
        '
        Me.RBxml.AutoSize = True
        Me.RBxml.Checked = True
        Me.RBxml.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RBxml.Location = New System.Drawing.Point(11, 19)
        Me.RBxml.Name = "RBxml"
        Me.RBxml.Size = New System.Drawing.Size(95, 17)
        Me.RBxml.TabIndex = 21
        Me.RBxml.TabStop = True
        Me.RBxml.Text = "XML (ZBS 2.2)"
        Me.RBxml.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(439, 66)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(110, 41)
        Me.Button2.TabIndex = 98
        Me.Button2.Text = "Izpis  seznama"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Izpisodtegljajev
        '
        Me.Izpisodtegljajev.AutoSize = True
        Me.Izpisodtegljajev.Location = New System.Drawing.Point(159, 25)
        Me.Izpisodtegljajev.Name = "Izpisodtegljajev"
        Me.Izpisodtegljajev.Size = New System.Drawing.Size(125, 17)
        Me.Izpisodtegljajev.TabIndex = 1
        Me.Izpisodtegljajev.TabStop = False
        Me.Izpisodtegljajev.Text = "Vključi tudi odtegljaje"
        Me.Izpisodtegljajev.UseVisualStyleBackColor = True
        '
        'Stevilkapaketa
        '
        Me.Stevilkapaketa.Location = New System.Drawing.Point(98, 22)
        Me.Stevilkapaketa.Name = "Stevilkapaketa"
        Me.Stevilkapaketa.Size = New System.Drawing.Size(50, 20)
        Me.Stevilkapaketa.TabIndex = 3
        '
        'Label137
        '
        Me.Label137.AutoSize = True
        Me.Label137.Location = New System.Drawing.Point(13, 27)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(84, 13)
        Me.Label137.TabIndex = 97
        Me.Label137.Text = "Številka paketa:"
        '
        'ButtonpripraviBankart
        '
        Me.ButtonpripraviBankart.Location = New System.Drawing.Point(439, 18)
        Me.ButtonpripraviBankart.Name = "ButtonpripraviBankart"
        Me.ButtonpripraviBankart.Size = New System.Drawing.Size(110, 37)
        Me.ButtonpripraviBankart.TabIndex = 4
        Me.ButtonpripraviBankart.Text = "PRIPRAVI BANKART"
        Me.ButtonpripraviBankart.UseVisualStyleBackColor = True
        Me.ButtonpripraviBankart.Visible = False
        '
        'GroupBox154
        '
        Me.GroupBox154.Controls.Add(Me.Label131)
        Me.GroupBox154.Controls.Add(Me.Label132)
        Me.GroupBox154.Controls.Add(Me.BankaDo)
        Me.GroupBox154.Controls.Add(Me.BankaOd)
        Me.GroupBox154.Location = New System.Drawing.Point(13, 76)
        Me.GroupBox154.Name = "GroupBox154"
        Me.GroupBox154.Size = New System.Drawing.Size(555, 78)
        Me.GroupBox154.TabIndex = 1
        Me.GroupBox154.TabStop = False
        Me.GroupBox154.Text = "Banke - prejemniki"
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(11, 50)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(24, 13)
        Me.Label131.TabIndex = 7
        Me.Label131.Text = "Do:"
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(11, 23)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(24, 13)
        Me.Label132.TabIndex = 6
        Me.Label132.Text = "Od:"
        '
        'GroupBox155
        '
        Me.GroupBox155.Controls.Add(Me.CheckBoxBankematerialni)
        Me.GroupBox155.Controls.Add(Me.CheckBoxbankeneto)
        Me.GroupBox155.Location = New System.Drawing.Point(417, 0)
        Me.GroupBox155.Name = "GroupBox155"
        Me.GroupBox155.Size = New System.Drawing.Size(151, 63)
        Me.GroupBox155.TabIndex = 3
        Me.GroupBox155.TabStop = False
        Me.GroupBox155.Text = "Za izplačilo vključi"
        Me.GroupBox155.Visible = False
        '
        'CheckBoxBankematerialni
        '
        Me.CheckBoxBankematerialni.AutoSize = True
        Me.CheckBoxBankematerialni.Checked = True
        Me.CheckBoxBankematerialni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBankematerialni.Location = New System.Drawing.Point(12, 38)
        Me.CheckBoxBankematerialni.Name = "CheckBoxBankematerialni"
        Me.CheckBoxBankematerialni.Size = New System.Drawing.Size(104, 17)
        Me.CheckBoxBankematerialni.TabIndex = 1
        Me.CheckBoxBankematerialni.Text = "Materialni stroški"
        Me.CheckBoxBankematerialni.UseVisualStyleBackColor = True
        '
        'CheckBoxbankeneto
        '
        Me.CheckBoxbankeneto.AutoSize = True
        Me.CheckBoxbankeneto.Checked = True
        Me.CheckBoxbankeneto.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxbankeneto.Location = New System.Drawing.Point(12, 18)
        Me.CheckBoxbankeneto.Name = "CheckBoxbankeneto"
        Me.CheckBoxbankeneto.Size = New System.Drawing.Size(49, 17)
        Me.CheckBoxbankeneto.TabIndex = 0
        Me.CheckBoxbankeneto.Text = "Neto"
        Me.CheckBoxbankeneto.UseVisualStyleBackColor = True
        '
        'GroupBox156
        '
        Me.GroupBox156.Controls.Add(Me.UCdateBankeI)
        Me.GroupBox156.Controls.Add(Me.UCdateBankeO)
        Me.GroupBox156.Controls.Add(Me.Label134)
        Me.GroupBox156.Controls.Add(Me.Label135)
        Me.GroupBox156.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox156.Name = "GroupBox156"
        Me.GroupBox156.Size = New System.Drawing.Size(371, 57)
        Me.GroupBox156.TabIndex = 0
        Me.GroupBox156.TabStop = False
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.Location = New System.Drawing.Point(187, 30)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(81, 13)
        Me.Label134.TabIndex = 8
        Me.Label134.Text = "Datum izplačila:"
        '
        'Label135
        '
        Me.Label135.AutoSize = True
        Me.Label135.Location = New System.Drawing.Point(8, 29)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(89, 13)
        Me.Label135.TabIndex = 7
        Me.Label135.Text = "Datum obračuna:"
        '
        'TabPageM4
        '
        Me.TabPageM4.AutoScroll = True
        Me.TabPageM4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageM4.Controls.Add(Me.Panel8)
        Me.TabPageM4.Location = New System.Drawing.Point(4, 22)
        Me.TabPageM4.Name = "TabPageM4"
        Me.TabPageM4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageM4.Size = New System.Drawing.Size(647, 403)
        Me.TabPageM4.TabIndex = 12
        Me.TabPageM4.Text = "M4"
        Me.TabPageM4.UseVisualStyleBackColor = True
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.GroupBox161)
        Me.Panel8.Controls.Add(Me.GroupBox162)
        Me.Panel8.Controls.Add(Me.GroupBox163)
        Me.Panel8.Controls.Add(Me.GroupBox164)
        Me.Panel8.Controls.Add(Me.GroupBox166)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(3, 3)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(641, 397)
        Me.Panel8.TabIndex = 7
        '
        'GroupBox161
        '
        Me.GroupBox161.Controls.Add(Me.EnotaM4)
        Me.GroupBox161.Location = New System.Drawing.Point(8, 234)
        Me.GroupBox161.Name = "GroupBox161"
        Me.GroupBox161.Size = New System.Drawing.Size(547, 50)
        Me.GroupBox161.TabIndex = 3
        Me.GroupBox161.TabStop = False
        Me.GroupBox161.Text = "Enota:"
        '
        'GroupBox162
        '
        Me.GroupBox162.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox162.Controls.Add(Me.GumbPripravipodatkeM4)
        Me.GroupBox162.Controls.Add(Me.LetniskladM4)
        Me.GroupBox162.Controls.Add(Me.UrnatedenM4)
        Me.GroupBox162.Controls.Add(Me.RegstevM4)
        Me.GroupBox162.Controls.Add(Me.ChkRegstevM4)
        Me.GroupBox162.Controls.Add(Me.Label151)
        Me.GroupBox162.Controls.Add(Me.Label150)
        Me.GroupBox162.Controls.Add(Me.Label149)
        Me.GroupBox162.Location = New System.Drawing.Point(9, 290)
        Me.GroupBox162.Name = "GroupBox162"
        Me.GroupBox162.Size = New System.Drawing.Size(546, 104)
        Me.GroupBox162.TabIndex = 4
        Me.GroupBox162.TabStop = False
        Me.GroupBox162.Text = "Podatki za M4"
        '
        'GumbPripravipodatkeM4
        '
        Me.GumbPripravipodatkeM4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GumbPripravipodatkeM4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GumbPripravipodatkeM4.Location = New System.Drawing.Point(435, 58)
        Me.GumbPripravipodatkeM4.Name = "GumbPripravipodatkeM4"
        Me.GumbPripravipodatkeM4.Size = New System.Drawing.Size(89, 37)
        Me.GumbPripravipodatkeM4.TabIndex = 4
        Me.GumbPripravipodatkeM4.Text = "Pripravi podatke"
        Me.GumbPripravipodatkeM4.UseVisualStyleBackColor = True
        '
        'RegstevM4
        '
        Me.RegstevM4.Location = New System.Drawing.Point(175, 19)
        Me.RegstevM4.Name = "RegstevM4"
        Me.RegstevM4.Size = New System.Drawing.Size(124, 20)
        Me.RegstevM4.TabIndex = 0
        '
        'ChkRegstevM4
        '
        Me.ChkRegstevM4.AutoSize = True
        Me.ChkRegstevM4.Location = New System.Drawing.Point(355, 25)
        Me.ChkRegstevM4.Name = "ChkRegstevM4"
        Me.ChkRegstevM4.Size = New System.Drawing.Size(112, 17)
        Me.ChkRegstevM4.TabIndex = 1
        Me.ChkRegstevM4.TabStop = False
        Me.ChkRegstevM4.Text = "Reg. številke enot"
        Me.ChkRegstevM4.UseVisualStyleBackColor = True
        '
        'Label151
        '
        Me.Label151.AutoSize = True
        Me.Label151.Location = New System.Drawing.Point(11, 76)
        Me.Label151.Name = "Label151"
        Me.Label151.Size = New System.Drawing.Size(73, 13)
        Me.Label151.TabIndex = 2
        Me.Label151.Text = "Letni sklad ur:"
        '
        'Label150
        '
        Me.Label150.AutoSize = True
        Me.Label150.Location = New System.Drawing.Point(11, 52)
        Me.Label150.Name = "Label150"
        Me.Label150.Size = New System.Drawing.Size(66, 13)
        Me.Label150.TabIndex = 1
        Me.Label150.Text = "Ur na teden:"
        '
        'Label149
        '
        Me.Label149.AutoSize = True
        Me.Label149.Location = New System.Drawing.Point(9, 26)
        Me.Label149.Name = "Label149"
        Me.Label149.Size = New System.Drawing.Size(160, 13)
        Me.Label149.TabIndex = 0
        Me.Label149.Text = "Registerska številka zavezanca:"
        '
        'GroupBox163
        '
        Me.GroupBox163.Controls.Add(Me.Zap1M4)
        Me.GroupBox163.Controls.Add(Me.Label143)
        Me.GroupBox163.Controls.Add(Me.Label144)
        Me.GroupBox163.Controls.Add(Me.Zap0M4)
        Me.GroupBox163.Location = New System.Drawing.Point(9, 58)
        Me.GroupBox163.Name = "GroupBox163"
        Me.GroupBox163.Size = New System.Drawing.Size(546, 79)
        Me.GroupBox163.TabIndex = 1
        Me.GroupBox163.TabStop = False
        Me.GroupBox163.Text = "Zaposleni"
        '
        'Label143
        '
        Me.Label143.AutoSize = True
        Me.Label143.Location = New System.Drawing.Point(11, 50)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(24, 13)
        Me.Label143.TabIndex = 6
        Me.Label143.Text = "Do:"
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.Location = New System.Drawing.Point(11, 22)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(24, 13)
        Me.Label144.TabIndex = 5
        Me.Label144.Text = "Od:"
        '
        'GroupBox164
        '
        Me.GroupBox164.Controls.Add(Me.Label145)
        Me.GroupBox164.Controls.Add(Me.Label146)
        Me.GroupBox164.Controls.Add(Me.StrmDoM4)
        Me.GroupBox164.Controls.Add(Me.StrmOdM4)
        Me.GroupBox164.Location = New System.Drawing.Point(9, 143)
        Me.GroupBox164.Name = "GroupBox164"
        Me.GroupBox164.Size = New System.Drawing.Size(546, 83)
        Me.GroupBox164.TabIndex = 2
        Me.GroupBox164.TabStop = False
        Me.GroupBox164.Text = "Stroškovni nosilec"
        '
        'Label145
        '
        Me.Label145.AutoSize = True
        Me.Label145.Location = New System.Drawing.Point(11, 53)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(24, 13)
        Me.Label145.TabIndex = 7
        Me.Label145.Text = "Do:"
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.Location = New System.Drawing.Point(11, 23)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(24, 13)
        Me.Label146.TabIndex = 6
        Me.Label146.Text = "Od:"
        '
        'GroupBox166
        '
        Me.GroupBox166.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox166.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox166.Controls.Add(Me.UCdatumDoM4)
        Me.GroupBox166.Controls.Add(Me.UCdatumOdM4)
        Me.GroupBox166.Controls.Add(Me.Label147)
        Me.GroupBox166.Controls.Add(Me.Label148)
        Me.GroupBox166.Location = New System.Drawing.Point(8, 0)
        Me.GroupBox166.Name = "GroupBox166"
        Me.GroupBox166.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox166.TabIndex = 0
        Me.GroupBox166.TabStop = False
        Me.GroupBox166.Text = "Obdobje"
        '
        'Label147
        '
        Me.Label147.AutoSize = True
        Me.Label147.Location = New System.Drawing.Point(131, 22)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(24, 13)
        Me.Label147.TabIndex = 8
        Me.Label147.Text = "Do:"
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.Location = New System.Drawing.Point(6, 22)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(24, 13)
        Me.Label148.TabIndex = 7
        Me.Label148.Text = "Od:"
        '
        'TabPageDohodnina
        '
        Me.TabPageDohodnina.AutoScroll = True
        Me.TabPageDohodnina.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageDohodnina.Controls.Add(Me.Panel10)
        Me.TabPageDohodnina.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDohodnina.Name = "TabPageDohodnina"
        Me.TabPageDohodnina.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDohodnina.Size = New System.Drawing.Size(647, 403)
        Me.TabPageDohodnina.TabIndex = 14
        Me.TabPageDohodnina.Text = "Dohodnina"
        Me.TabPageDohodnina.UseVisualStyleBackColor = True
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.ButtonPregledDPZ)
        Me.Panel10.Controls.Add(Me.ButtonPregledDOH)
        Me.Panel10.Controls.Add(Me.ButtonPripravaDPZ)
        Me.Panel10.Controls.Add(Me.ButtonVzdrzevani)
        Me.Panel10.Controls.Add(Me.ButtonPripravaDOH)
        Me.Panel10.Controls.Add(Me.GroupBox176)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(3, 3)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(641, 397)
        Me.Panel10.TabIndex = 7
        '
        'ButtonPregledDPZ
        '
        Me.ButtonPregledDPZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPregledDPZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPregledDPZ.Location = New System.Drawing.Point(333, 175)
        Me.ButtonPregledDPZ.Name = "ButtonPregledDPZ"
        Me.ButtonPregledDPZ.Size = New System.Drawing.Size(253, 40)
        Me.ButtonPregledDPZ.TabIndex = 6
        Me.ButtonPregledDPZ.Text = "Pregled in izpis podatkov o DPZ"
        Me.ButtonPregledDPZ.UseVisualStyleBackColor = True
        '
        'ButtonPregledDOH
        '
        Me.ButtonPregledDOH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPregledDOH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPregledDOH.Location = New System.Drawing.Point(333, 117)
        Me.ButtonPregledDOH.Name = "ButtonPregledDOH"
        Me.ButtonPregledDOH.Size = New System.Drawing.Size(253, 40)
        Me.ButtonPregledDOH.TabIndex = 4
        Me.ButtonPregledDOH.Text = "Pregled in izpis podatkov o dohodkih (Dohodnina)"
        Me.ButtonPregledDOH.UseVisualStyleBackColor = True
        '
        'ButtonPripravaDPZ
        '
        Me.ButtonPripravaDPZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPripravaDPZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPripravaDPZ.Image = Global.CYTELIO.My.Resources.Resources.Gear
        Me.ButtonPripravaDPZ.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPripravaDPZ.Location = New System.Drawing.Point(60, 175)
        Me.ButtonPripravaDPZ.Name = "ButtonPripravaDPZ"
        Me.ButtonPripravaDPZ.Size = New System.Drawing.Size(253, 40)
        Me.ButtonPripravaDPZ.TabIndex = 5
        Me.ButtonPripravaDPZ.Text = "Priprava podatkov o vplačanih premijah DPZ"
        Me.ButtonPripravaDPZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonPripravaDPZ.UseVisualStyleBackColor = True
        '
        'ButtonVzdrzevani
        '
        Me.ButtonVzdrzevani.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonVzdrzevani.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonVzdrzevani.Location = New System.Drawing.Point(331, 64)
        Me.ButtonVzdrzevani.Name = "ButtonVzdrzevani"
        Me.ButtonVzdrzevani.Size = New System.Drawing.Size(255, 40)
        Me.ButtonVzdrzevani.TabIndex = 2
        Me.ButtonVzdrzevani.Text = "Poročanje o vzdrževanih družinskih članih"
        Me.ButtonVzdrzevani.UseVisualStyleBackColor = True
        '
        'ButtonPripravaDOH
        '
        Me.ButtonPripravaDOH.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonPripravaDOH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ButtonPripravaDOH.Image = Global.CYTELIO.My.Resources.Resources.Gear
        Me.ButtonPripravaDOH.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonPripravaDOH.Location = New System.Drawing.Point(60, 117)
        Me.ButtonPripravaDOH.Name = "ButtonPripravaDOH"
        Me.ButtonPripravaDOH.Size = New System.Drawing.Size(253, 40)
        Me.ButtonPripravaDOH.TabIndex = 3
        Me.ButtonPripravaDOH.Text = "Priprava podatkov o izplačanih dohodkih (Dohodnina)"
        Me.ButtonPripravaDOH.UseVisualStyleBackColor = True
        '
        'GroupBox176
        '
        Me.GroupBox176.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox176.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox176.Controls.Add(Me.Leto)
        Me.GroupBox176.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox176.Location = New System.Drawing.Point(58, 54)
        Me.GroupBox176.Name = "GroupBox176"
        Me.GroupBox176.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox176.TabIndex = 0
        Me.GroupBox176.TabStop = False
        Me.GroupBox176.Text = "Leto izplačila dohodkov"
        '
        'TabPageDPZ
        '
        Me.TabPageDPZ.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageDPZ.Controls.Add(Me.Panel9)
        Me.TabPageDPZ.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDPZ.Name = "TabPageDPZ"
        Me.TabPageDPZ.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDPZ.Size = New System.Drawing.Size(647, 403)
        Me.TabPageDPZ.TabIndex = 13
        Me.TabPageDPZ.Text = "DPZ"
        Me.TabPageDPZ.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.GroupBox175)
        Me.Panel9.Controls.Add(Me.GroupBox178)
    End Sub

End Class
