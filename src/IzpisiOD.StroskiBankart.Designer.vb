Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(IzpisiOD))
        '
        'Label87
        '
        Me.Label87.Size = New System.Drawing.Size(24, 13)
        Me.Label87.TabIndex = 6
        Me.Label87.Text = "Do:"
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(11, 22)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(24, 13)
        Me.Label88.TabIndex = 5
        Me.Label88.Text = "Od:"
        '
        'TabPage14
        '
        Me.TabPage14.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage14.Controls.Add(Me.GroupBox110)
        Me.TabPage14.Controls.Add(Me.GroupBox111)
        Me.TabPage14.Controls.Add(Me.GroupBox112)
        Me.TabPage14.Controls.Add(Me.GroupBox113)
        Me.TabPage14.Controls.Add(Me.GroupBox114)
        Me.TabPage14.Controls.Add(Me.GroupBox115)
        Me.TabPage14.Location = New System.Drawing.Point(4, 22)
        Me.TabPage14.Name = "TabPage14"
        Me.TabPage14.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage14.Size = New System.Drawing.Size(565, 397)
        Me.TabPage14.TabIndex = 3
        Me.TabPage14.Text = " Temeljnice"
        '
        'GroupBox110
        '
        Me.GroupBox110.Controls.Add(Me.UCdate38)
        Me.GroupBox110.Controls.Add(Me.UCdate39)
        Me.GroupBox110.Controls.Add(Me.Label89)
        Me.GroupBox110.Controls.Add(Me.Label90)
        Me.GroupBox110.Location = New System.Drawing.Point(23, 20)
        Me.GroupBox110.Name = "GroupBox110"
        Me.GroupBox110.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox110.TabIndex = 9
        Me.GroupBox110.TabStop = False
        Me.GroupBox110.Text = "Obdobje"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(131, 22)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(24, 13)
        Me.Label89.TabIndex = 8
        Me.Label89.Text = "Do:"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(6, 22)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(24, 13)
        Me.Label90.TabIndex = 7
        Me.Label90.Text = "Od:"
        '
        'GroupBox111
        '
        Me.GroupBox111.Controls.Add(Me.CheckBox33)
        Me.GroupBox111.Location = New System.Drawing.Point(373, 257)
        Me.GroupBox111.Name = "GroupBox111"
        Me.GroupBox111.Size = New System.Drawing.Size(123, 54)
        Me.GroupBox111.TabIndex = 69
        Me.GroupBox111.TabStop = False
        '
        'CheckBox33
        '
        Me.CheckBox33.AutoSize = True
        Me.CheckBox33.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox33.Name = "CheckBox33"
        Me.CheckBox33.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox33.TabIndex = 0
        Me.CheckBox33.TabStop = False
        Me.CheckBox33.Text = "Na svojo stran"
        Me.CheckBox33.UseVisualStyleBackColor = True
        '
        'GroupBox112
        '
        Me.GroupBox112.Controls.Add(Me.RadioButton98)
        Me.GroupBox112.Controls.Add(Me.RadioButton99)
        Me.GroupBox112.Controls.Add(Me.RadioButton100)
        Me.GroupBox112.Controls.Add(Me.RadioButton101)
        Me.GroupBox112.Location = New System.Drawing.Point(23, 195)
        Me.GroupBox112.Name = "GroupBox112"
        Me.GroupBox112.Size = New System.Drawing.Size(202, 116)
        Me.GroupBox112.TabIndex = 18
        Me.GroupBox112.TabStop = False
        Me.GroupBox112.Text = "Vsebina izpisa:"
        '
        'RadioButton98
        '
        Me.RadioButton98.AutoSize = True
        Me.RadioButton98.Location = New System.Drawing.Point(14, 93)
        Me.RadioButton98.Name = "RadioButton98"
        Me.RadioButton98.Size = New System.Drawing.Size(166, 17)
        Me.RadioButton98.TabIndex = 69
        Me.RadioButton98.Text = "Seznam s saldom med meseci"
        Me.RadioButton98.UseVisualStyleBackColor = True
        '
        'RadioButton99
        '
        Me.RadioButton99.AutoSize = True
        Me.RadioButton99.Location = New System.Drawing.Point(13, 70)
        Me.RadioButton99.Name = "RadioButton99"
        Me.RadioButton99.Size = New System.Drawing.Size(177, 17)
        Me.RadioButton99.TabIndex = 69
        Me.RadioButton99.Text = "SeznamTemeljnic, ki imajo saldo"
        Me.RadioButton99.UseVisualStyleBackColor = True
        '
        'RadioButton100
        '
        Me.RadioButton100.AutoSize = True
        Me.RadioButton100.Location = New System.Drawing.Point(13, 47)
        Me.RadioButton100.Name = "RadioButton100"
        Me.RadioButton100.Size = New System.Drawing.Size(108, 17)
        Me.RadioButton100.TabIndex = 69
        Me.RadioButton100.Text = "SeznamTemeljnic"
        Me.RadioButton100.UseVisualStyleBackColor = True
        '
        'RadioButton101
        '
        Me.RadioButton101.AutoSize = True
        Me.RadioButton101.Checked = True
        Me.RadioButton101.Location = New System.Drawing.Point(13, 24)
        Me.RadioButton101.Name = "RadioButton101"
        Me.RadioButton101.Size = New System.Drawing.Size(114, 17)
        Me.RadioButton101.TabIndex = 69
        Me.RadioButton101.TabStop = True
        Me.RadioButton101.Text = "Knjižbe v temeljnici"
        Me.RadioButton101.UseVisualStyleBackColor = True
        '
        'GroupBox113
        '
        Me.GroupBox113.Controls.Add(Me.RadioButton102)
        Me.GroupBox113.Controls.Add(Me.CheckBox34)
        Me.GroupBox113.Controls.Add(Me.RadioButton103)
        Me.GroupBox113.Controls.Add(Me.RadioButton104)
        Me.GroupBox113.Location = New System.Drawing.Point(231, 195)
        Me.GroupBox113.Name = "GroupBox113"
        Me.GroupBox113.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox113.TabIndex = 17
        Me.GroupBox113.TabStop = False
        Me.GroupBox113.Text = "Sort"
        '
        'RadioButton102
        '
        Me.RadioButton102.AutoSize = True
        Me.RadioButton102.Location = New System.Drawing.Point(10, 68)
        Me.RadioButton102.Name = "RadioButton102"
        Me.RadioButton102.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton102.TabIndex = 69
        Me.RadioButton102.Text = "Zaporedje"
        Me.RadioButton102.UseVisualStyleBackColor = True
        '
        'CheckBox34
        '
        Me.CheckBox34.AutoSize = True
        Me.CheckBox34.Location = New System.Drawing.Point(10, 93)
        Me.CheckBox34.Name = "CheckBox34"
        Me.CheckBox34.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox34.TabIndex = 69
        Me.CheckBox34.TabStop = False
        Me.CheckBox34.Text = "Padajoče"
        Me.CheckBox34.UseVisualStyleBackColor = True
        '
        'RadioButton103
        '
        Me.RadioButton103.AutoSize = True
        Me.RadioButton103.Location = New System.Drawing.Point(10, 45)
        Me.RadioButton103.Name = "RadioButton103"
        Me.RadioButton103.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton103.TabIndex = 69
        Me.RadioButton103.Text = "Številka"
        Me.RadioButton103.UseVisualStyleBackColor = True
        '
        'RadioButton104
        '
        Me.RadioButton104.AutoSize = True
        Me.RadioButton104.Checked = True
        Me.RadioButton104.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton104.Name = "RadioButton104"
        Me.RadioButton104.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton104.TabIndex = 69
        Me.RadioButton104.TabStop = True
        Me.RadioButton104.Text = "Datum"
        Me.RadioButton104.UseVisualStyleBackColor = True
        '
        'GroupBox114
        '
        Me.GroupBox114.Controls.Add(Me.RadioButton105)
        Me.GroupBox114.Controls.Add(Me.RadioButton106)
        Me.GroupBox114.Location = New System.Drawing.Point(373, 195)
        Me.GroupBox114.Name = "GroupBox114"
        Me.GroupBox114.Size = New System.Drawing.Size(123, 54)
        Me.GroupBox114.TabIndex = 16
        Me.GroupBox114.TabStop = False
        Me.GroupBox114.Text = "Postavke"
        '
        'RadioButton105
        '
        Me.RadioButton105.AutoSize = True
        Me.RadioButton105.Location = New System.Drawing.Point(60, 22)
        Me.RadioButton105.Name = "RadioButton105"
        Me.RadioButton105.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton105.TabIndex = 69
        Me.RadioButton105.Text = "Ne"
        Me.RadioButton105.UseVisualStyleBackColor = True
        '
        'RadioButton106
        '
        Me.RadioButton106.AutoSize = True
        Me.RadioButton106.Checked = True
        Me.RadioButton106.Location = New System.Drawing.Point(15, 22)
        Me.RadioButton106.Name = "RadioButton106"
        Me.RadioButton106.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton106.TabIndex = 69
        Me.RadioButton106.TabStop = True
        Me.RadioButton106.Text = "Da"
        Me.RadioButton106.UseVisualStyleBackColor = True
        '
        'GroupBox115
        '
        Me.GroupBox115.Controls.Add(Me.DGcombo52)
        Me.GroupBox115.Controls.Add(Me.Label91)
        Me.GroupBox115.Controls.Add(Me.Label92)
        Me.GroupBox115.Controls.Add(Me.DGcombo53)
        Me.GroupBox115.Location = New System.Drawing.Point(23, 92)
        Me.GroupBox115.Name = "GroupBox115"
        Me.GroupBox115.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox115.TabIndex = 13
        Me.GroupBox115.TabStop = False
        Me.GroupBox115.Text = "Temeljnica"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(11, 50)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(24, 13)
        Me.Label91.TabIndex = 6
        Me.Label91.Text = "Do:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(11, 22)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(24, 13)
        Me.Label92.TabIndex = 5
        Me.Label92.Text = "Od:"
        '
        'TabPage15
        '
        Me.TabPage15.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage15.Controls.Add(Me.GroupBox116)
        Me.TabPage15.Controls.Add(Me.GroupBox117)
        Me.TabPage15.Controls.Add(Me.GroupBox118)
        Me.TabPage15.Controls.Add(Me.GroupBox119)
        Me.TabPage15.Controls.Add(Me.GroupBox120)
        Me.TabPage15.Controls.Add(Me.GroupBox121)
        Me.TabPage15.Location = New System.Drawing.Point(4, 22)
        Me.TabPage15.Name = "TabPage15"
        Me.TabPage15.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage15.Size = New System.Drawing.Size(565, 397)
        Me.TabPage15.TabIndex = 4
        Me.TabPage15.Text = "Stroški/prihodki"
        '
        'GroupBox116
        '
        Me.GroupBox116.Controls.Add(Me.UCdate40)
        Me.GroupBox116.Controls.Add(Me.UCdate41)
        Me.GroupBox116.Controls.Add(Me.Label93)
        Me.GroupBox116.Controls.Add(Me.Label94)
        Me.GroupBox116.Location = New System.Drawing.Point(23, 21)
        Me.GroupBox116.Name = "GroupBox116"
        Me.GroupBox116.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox116.TabIndex = 9
        Me.GroupBox116.TabStop = False
        Me.GroupBox116.Text = "Obdobje"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(131, 22)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(24, 13)
        Me.Label93.TabIndex = 8
        Me.Label93.Text = "Do:"
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(6, 22)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(24, 13)
        Me.Label94.TabIndex = 7
        Me.Label94.Text = "Od:"
        '
        'GroupBox117
        '
        Me.GroupBox117.Controls.Add(Me.CheckBox35)
        Me.GroupBox117.Location = New System.Drawing.Point(338, 266)
        Me.GroupBox117.Name = "GroupBox117"
        Me.GroupBox117.Size = New System.Drawing.Size(158, 54)
        Me.GroupBox117.TabIndex = 19
        Me.GroupBox117.TabStop = False
        '
        'CheckBox35
        '
        Me.CheckBox35.AutoSize = True
        Me.CheckBox35.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox35.Name = "CheckBox35"
        Me.CheckBox35.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox35.TabIndex = 89
        Me.CheckBox35.TabStop = False
        Me.CheckBox35.Text = "Na svojo stran"
        Me.CheckBox35.UseVisualStyleBackColor = True
        '
        'GroupBox118
        '
        Me.GroupBox118.Controls.Add(Me.RadioButton107)
        Me.GroupBox118.Controls.Add(Me.CheckBox36)
        Me.GroupBox118.Controls.Add(Me.RadioButton108)
        Me.GroupBox118.Controls.Add(Me.RadioButton109)
        Me.GroupBox118.Location = New System.Drawing.Point(23, 258)
        Me.GroupBox118.Name = "GroupBox118"
        Me.GroupBox118.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox118.TabIndex = 17
        Me.GroupBox118.TabStop = False
        Me.GroupBox118.Text = "Sort knjižb"
        '
        'RadioButton107
        '
        Me.RadioButton107.AutoSize = True
        Me.RadioButton107.Location = New System.Drawing.Point(11, 68)
        Me.RadioButton107.Name = "RadioButton107"
        Me.RadioButton107.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton107.TabIndex = 89
        Me.RadioButton107.Text = "Saldo"
        Me.RadioButton107.UseVisualStyleBackColor = True
        '
        'CheckBox36
        '
        Me.CheckBox36.AutoSize = True
        Me.CheckBox36.Location = New System.Drawing.Point(10, 91)
        Me.CheckBox36.Name = "CheckBox36"
        Me.CheckBox36.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox36.TabIndex = 89
        Me.CheckBox36.TabStop = False
        Me.CheckBox36.Text = "Padajoče"
        Me.CheckBox36.UseVisualStyleBackColor = True
        '
        'RadioButton108
        '
        Me.RadioButton108.AutoSize = True
        Me.RadioButton108.Location = New System.Drawing.Point(11, 45)
        Me.RadioButton108.Name = "RadioButton108"
        Me.RadioButton108.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton108.TabIndex = 89
        Me.RadioButton108.Text = "Naziv"
        Me.RadioButton108.UseVisualStyleBackColor = True
        '
        'RadioButton109
        '
        Me.RadioButton109.AutoSize = True
        Me.RadioButton109.Checked = True
        Me.RadioButton109.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton109.Name = "RadioButton109"
        Me.RadioButton109.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton109.TabIndex = 89
        Me.RadioButton109.TabStop = True
        Me.RadioButton109.Text = "Konto"
        Me.RadioButton109.UseVisualStyleBackColor = True
        '
        'GroupBox119
        '
        Me.GroupBox119.Controls.Add(Me.RadioButton110)
        Me.GroupBox119.Controls.Add(Me.RadioButton111)
        Me.GroupBox119.Location = New System.Drawing.Point(165, 266)
        Me.GroupBox119.Name = "GroupBox119"
        Me.GroupBox119.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox119.TabIndex = 16
        Me.GroupBox119.TabStop = False
        Me.GroupBox119.Text = "Postavke"
        '
        'RadioButton110
        '
        Me.RadioButton110.AutoSize = True
        Me.RadioButton110.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton110.Name = "RadioButton110"
        Me.RadioButton110.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton110.TabIndex = 89
        Me.RadioButton110.Text = "Ne"
        Me.RadioButton110.UseVisualStyleBackColor = True
        '
        'RadioButton111
        '
        Me.RadioButton111.AutoSize = True
        Me.RadioButton111.Checked = True
        Me.RadioButton111.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton111.Name = "RadioButton111"
        Me.RadioButton111.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton111.TabIndex = 89
        Me.RadioButton111.TabStop = True
        Me.RadioButton111.Text = "Da"
        Me.RadioButton111.UseVisualStyleBackColor = True
        '
        'GroupBox120
        '
        Me.GroupBox120.Controls.Add(Me.DGcombo54)
        Me.GroupBox120.Controls.Add(Me.DGcombo55)
        Me.GroupBox120.Location = New System.Drawing.Point(23, 169)
        Me.GroupBox120.Name = "GroupBox120"
        Me.GroupBox120.Size = New System.Drawing.Size(473, 83)
        Me.GroupBox120.TabIndex = 15
        Me.GroupBox120.TabStop = False
        Me.GroupBox120.Text = "Stroškovni nosilec"
        '
        'GroupBox121
        '
        Me.GroupBox121.Controls.Add(Me.DGcombo56)
        Me.GroupBox121.Controls.Add(Me.Label95)
        Me.GroupBox121.Controls.Add(Me.Label96)
        Me.GroupBox121.Controls.Add(Me.DGcombo57)
        Me.GroupBox121.Location = New System.Drawing.Point(23, 84)
        Me.GroupBox121.Name = "GroupBox121"
        Me.GroupBox121.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox121.TabIndex = 13
        Me.GroupBox121.TabStop = False
        Me.GroupBox121.Text = "Konto"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(11, 50)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(24, 13)
        Me.Label95.TabIndex = 6
        Me.Label95.Text = "Do:"
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(11, 22)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(24, 13)
        Me.Label96.TabIndex = 5
        Me.Label96.Text = "Od:"
        '
        'GroupBox139
        '
        Me.GroupBox139.Controls.Add(Me.Label121)
        Me.GroupBox139.Controls.Add(Me.Label125)
        Me.GroupBox139.Controls.Add(Me.DGcombo58)
        Me.GroupBox139.Controls.Add(Me.DGcombo59)
        Me.GroupBox139.Location = New System.Drawing.Point(13, 76)
        Me.GroupBox139.Name = "GroupBox139"
        Me.GroupBox139.Size = New System.Drawing.Size(555, 78)
        Me.GroupBox139.TabIndex = 1
        Me.GroupBox139.TabStop = False
        Me.GroupBox139.Text = "PLAČILA PO SEZNAMIH ZA BANKE"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(11, 50)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(24, 13)
        Me.Label121.TabIndex = 7
        Me.Label121.Text = "Do:"
        '
        'Label125
        '
        Me.Label125.AutoSize = True
        Me.Label125.Location = New System.Drawing.Point(11, 23)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(24, 13)
        Me.Label125.TabIndex = 6
        Me.Label125.Text = "Od:"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(465, 352)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(89, 37)
        Me.Button1.TabIndex = 92
        Me.Button1.Text = "Nastavitve"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox151
        '
        Me.GroupBox151.Controls.Add(Me.CheckBox37)
        Me.GroupBox151.Controls.Add(Me.CheckBox38)
        Me.GroupBox151.Location = New System.Drawing.Point(13, 250)
        Me.GroupBox151.Name = "GroupBox151"
        Me.GroupBox151.Size = New System.Drawing.Size(119, 96)
        Me.GroupBox151.TabIndex = 6
        Me.GroupBox151.TabStop = False
        Me.GroupBox151.Text = "Za izplačilo vključi"
        Me.GroupBox151.Visible = False
        '
        'CheckBox37
        '
        Me.CheckBox37.AutoSize = True
        Me.CheckBox37.Checked = True
        Me.CheckBox37.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox37.Location = New System.Drawing.Point(10, 52)
        Me.CheckBox37.Name = "CheckBox37"
        Me.CheckBox37.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox37.TabIndex = 1
        Me.CheckBox37.Text = "Materialni stroški"
        Me.CheckBox37.UseVisualStyleBackColor = True
        '
        'CheckBox38
        '
        Me.CheckBox38.AutoSize = True
        Me.CheckBox38.Checked = True
        Me.CheckBox38.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox38.Location = New System.Drawing.Point(10, 27)
        Me.CheckBox38.Name = "CheckBox38"
        Me.CheckBox38.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox38.TabIndex = 0
        Me.CheckBox38.Text = "Neto"
        Me.CheckBox38.UseVisualStyleBackColor = True
        '
        'GroupBox152
        '
        Me.GroupBox152.Controls.Add(Me.UCdate42)
        Me.GroupBox152.Controls.Add(Me.Label126)
        Me.GroupBox152.Controls.Add(Me.UCdate43)
        Me.GroupBox152.Controls.Add(Me.UCdate44)
        Me.GroupBox152.Controls.Add(Me.Label127)
        Me.GroupBox152.Controls.Add(Me.Label128)
        Me.GroupBox152.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox152.Name = "GroupBox152"
        Me.GroupBox152.Size = New System.Drawing.Size(558, 57)
        Me.GroupBox152.TabIndex = 0
        Me.GroupBox152.TabStop = False
        '
        'Label126
        '
        Me.Label126.AutoSize = True
        Me.Label126.Location = New System.Drawing.Point(367, 31)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(96, 13)
        Me.Label126.TabIndex = 14
        Me.Label126.Text = "Datum prispevkov:"
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Location = New System.Drawing.Point(187, 30)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(81, 13)
        Me.Label127.TabIndex = 8
        Me.Label127.Text = "Datum izplačila:"
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(8, 29)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(89, 13)
        Me.Label128.TabIndex = 7
        Me.Label128.Text = "Datum obračuna:"
        '
        'GroupBox153
        '
        Me.GroupBox153.Controls.Add(Me.DGcombo60)
        Me.GroupBox153.Controls.Add(Me.Label129)
        Me.GroupBox153.Controls.Add(Me.Label130)
        Me.GroupBox153.Controls.Add(Me.DGcombo61)
        Me.GroupBox153.Location = New System.Drawing.Point(13, 169)
        Me.GroupBox153.Name = "GroupBox153"
        Me.GroupBox153.Size = New System.Drawing.Size(555, 79)
        Me.GroupBox153.TabIndex = 2
        Me.GroupBox153.TabStop = False
        Me.GroupBox153.Text = "PLAČILA NA RAČUNE ZAPOSLENIH"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(11, 50)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(24, 13)
        Me.Label129.TabIndex = 6
        Me.Label129.Text = "Do:"
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(11, 22)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(24, 13)
        Me.Label130.TabIndex = 5
        Me.Label130.Text = "Od:"
        '
        'GroupBox167
        '
        Me.GroupBox167.Controls.Add(Me.Label153)
        Me.GroupBox167.Controls.Add(Me.TextBox5)
        Me.GroupBox167.Controls.Add(Me.Button4)
        Me.GroupBox167.Location = New System.Drawing.Point(137, 296)
        Me.GroupBox167.Name = "GroupBox167"
        Me.GroupBox167.Size = New System.Drawing.Size(205, 77)
        Me.GroupBox167.TabIndex = 9
        Me.GroupBox167.TabStop = False
        Me.GroupBox167.Text = "Priprava podatkovo za pokojninsko družbo"
        '
        'Label153
        '
        Me.Label153.AutoSize = True
        Me.Label153.Location = New System.Drawing.Point(10, 16)
        Me.Label153.Name = "Label153"
        Me.Label153.Size = New System.Drawing.Size(108, 13)
        Me.Label153.TabIndex = 2
        Me.Label153.Text = "Zaporedno pošiljanje:"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(118, 9)
        Me.TextBox5.MaxLength = 3
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(26, 20)
        Me.TextBox5.TabIndex = 1
        Me.TextBox5.Text = "0"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.Location = New System.Drawing.Point(6, 38)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(187, 33)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Pripravi XML (ISPAP)"
        Me.Button4.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button4.UseVisualStyleBackColor = True
        '
        'GroupBox168
        '
        Me.GroupBox168.Controls.Add(Me.RadioButton112)
        Me.GroupBox168.Controls.Add(Me.RadioButton113)
        Me.GroupBox168.Location = New System.Drawing.Point(348, 296)
        Me.GroupBox168.Name = "GroupBox168"
        Me.GroupBox168.Size = New System.Drawing.Size(220, 77)
        Me.GroupBox168.TabIndex = 4
        Me.GroupBox168.TabStop = False
        Me.GroupBox168.Text = "Izbira izpisa"
        '
        'RadioButton112
        '
        Me.RadioButton112.AutoSize = True
        Me.RadioButton112.Location = New System.Drawing.Point(15, 42)
        Me.RadioButton112.Name = "RadioButton112"
        Me.RadioButton112.Size = New System.Drawing.Size(151, 17)
        Me.RadioButton112.TabIndex = 1
        Me.RadioButton112.Text = "Izpis seznamov odtegljajev"
        Me.RadioButton112.UseVisualStyleBackColor = True
        '
        'RadioButton113
        '
        Me.RadioButton113.AutoSize = True
        Me.RadioButton113.Checked = True
        Me.RadioButton113.Location = New System.Drawing.Point(15, 19)
        Me.RadioButton113.Name = "RadioButton113"
        Me.RadioButton113.Size = New System.Drawing.Size(196, 17)
        Me.RadioButton113.TabIndex = 0
        Me.RadioButton113.TabStop = True
        Me.RadioButton113.Text = "Izpis seznamov prejemkov za banke"
        Me.RadioButton113.UseVisualStyleBackColor = True
        '
        'GroupBox169
        '
        Me.GroupBox169.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox169.Controls.Add(Me.Button5)
        Me.GroupBox169.Controls.Add(Me.CheckBox39)
        Me.GroupBox169.Controls.Add(Me.TextBox6)
        Me.GroupBox169.Controls.Add(Me.Label154)
        Me.GroupBox169.Controls.Add(Me.Label155)
        Me.GroupBox169.Controls.Add(Me.TextBox7)
        Me.GroupBox169.Controls.Add(Me.Label156)
        Me.GroupBox169.Controls.Add(Me.TextBox8)
        Me.GroupBox169.Controls.Add(Me.Button6)
        Me.GroupBox169.Location = New System.Drawing.Point(13, 171)
        Me.GroupBox169.Name = "GroupBox169"
        Me.GroupBox169.Size = New System.Drawing.Size(555, 119)
        Me.GroupBox169.TabIndex = 2
        Me.GroupBox169.TabStop = False
        Me.GroupBox169.Text = "Priprava elektronskih podatkov - BANKART"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(439, 76)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(110, 37)
        Me.Button5.TabIndex = 98
        Me.Button5.Text = "Izpis kontrolnega seznama"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'CheckBox39
        '
        Me.CheckBox39.AutoSize = True
        Me.CheckBox39.Checked = True
        Me.CheckBox39.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox39.Location = New System.Drawing.Point(297, 25)
        Me.CheckBox39.Name = "CheckBox39"
        Me.CheckBox39.Size = New System.Drawing.Size(125, 17)
        Me.CheckBox39.TabIndex = 1
        Me.CheckBox39.TabStop = False
        Me.CheckBox39.Text = "Vključi tudi odtegljaje"
        Me.CheckBox39.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(372, 56)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(50, 20)
        Me.TextBox6.TabIndex = 3
        '
        'Label154
        '
        Me.Label154.AutoSize = True
        Me.Label154.Location = New System.Drawing.Point(287, 59)
        Me.Label154.Name = "Label154"
        Me.Label154.Size = New System.Drawing.Size(84, 13)
        Me.Label154.TabIndex = 97
        Me.Label154.Text = "Številka paketa:"
        '
        'Label155
        '
        Me.Label155.AutoSize = True
        Me.Label155.Location = New System.Drawing.Point(7, 58)
        Me.Label155.Name = "Label155"
        Me.Label155.Size = New System.Drawing.Size(221, 13)
        Me.Label155.TabIndex = 96
        Me.Label155.Text = "Oznaka prometa (Plača - 001 ; Regres - 017):"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(229, 55)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(50, 20)
        Me.TextBox7.TabIndex = 2
        '
        'Label156
        '
        Me.Label156.AutoSize = True
        Me.Label156.Location = New System.Drawing.Point(5, 26)
        Me.Label156.Name = "Label156"
        Me.Label156.Size = New System.Drawing.Size(72, 13)
        Me.Label156.TabIndex = 94
        Me.Label156.Text = "Ime datoteke:"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(77, 23)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(202, 20)
        Me.TextBox8.TabIndex = 0
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(439, 20)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(110, 37)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "PRIPRAVI DATOTEKO"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox170
        '
        Me.GroupBox170.Controls.Add(Me.Label157)
        Me.GroupBox170.Controls.Add(Me.Label158)
        Me.GroupBox170.Controls.Add(Me.DGcombo62)
        Me.GroupBox170.Controls.Add(Me.DGcombo63)
        Me.GroupBox170.Location = New System.Drawing.Point(13, 76)
        Me.GroupBox170.Name = "GroupBox170"
        Me.GroupBox170.Size = New System.Drawing.Size(555, 78)
        Me.GroupBox170.TabIndex = 1
        Me.GroupBox170.TabStop = False
        Me.GroupBox170.Text = "Banke - prejemniki"
        '
        'Label157
        '
        Me.Label157.AutoSize = True
        Me.Label157.Location = New System.Drawing.Point(11, 50)
        Me.Label157.Name = "Label157"
        Me.Label157.Size = New System.Drawing.Size(24, 13)
        Me.Label157.TabIndex = 7
        Me.Label157.Text = "Do:"
        '
        'Label158
        '
        Me.Label158.AutoSize = True
        Me.Label158.Location = New System.Drawing.Point(11, 23)
        Me.Label158.Name = "Label158"
        Me.Label158.Size = New System.Drawing.Size(24, 13)
        Me.Label158.TabIndex = 6
        Me.Label158.Text = "Od:"
        '
        'GroupBox171
        '
        Me.GroupBox171.Controls.Add(Me.CheckBox40)
        Me.GroupBox171.Controls.Add(Me.CheckBox41)
        Me.GroupBox171.Location = New System.Drawing.Point(13, 296)
        Me.GroupBox171.Name = "GroupBox171"
        Me.GroupBox171.Size = New System.Drawing.Size(119, 77)
        Me.GroupBox171.TabIndex = 3
        Me.GroupBox171.TabStop = False
        Me.GroupBox171.Text = "Za izplačilo vključi"
        Me.GroupBox171.Visible = False
        '
        'CheckBox40
        '
        Me.CheckBox40.AutoSize = True
        Me.CheckBox40.Checked = True
        Me.CheckBox40.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox40.Location = New System.Drawing.Point(10, 52)
        Me.CheckBox40.Name = "CheckBox40"
        Me.CheckBox40.Size = New System.Drawing.Size(104, 17)
        Me.CheckBox40.TabIndex = 1
        Me.CheckBox40.Text = "Materialni stroški"
        Me.CheckBox40.UseVisualStyleBackColor = True
        '
        'CheckBox41
        '
        Me.CheckBox41.AutoSize = True
        Me.CheckBox41.Checked = True
        Me.CheckBox41.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox41.Location = New System.Drawing.Point(10, 27)
        Me.CheckBox41.Name = "CheckBox41"
        Me.CheckBox41.Size = New System.Drawing.Size(49, 17)
        Me.CheckBox41.TabIndex = 0
        Me.CheckBox41.Text = "Neto"
        Me.CheckBox41.UseVisualStyleBackColor = True
        '
        'GroupBox172
        '
        Me.GroupBox172.Controls.Add(Me.UCdate45)
        Me.GroupBox172.Controls.Add(Me.UCdate46)
        Me.GroupBox172.Controls.Add(Me.Label159)
        Me.GroupBox172.Controls.Add(Me.Label160)
        Me.GroupBox172.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox172.Name = "GroupBox172"
        Me.GroupBox172.Size = New System.Drawing.Size(371, 57)
        Me.GroupBox172.TabIndex = 0
        Me.GroupBox172.TabStop = False
        '
        'Label159
        '
        Me.Label159.AutoSize = True
        Me.Label159.Location = New System.Drawing.Point(187, 30)
        Me.Label159.Name = "Label159"
        Me.Label159.Size = New System.Drawing.Size(81, 13)
        Me.Label159.TabIndex = 8
        Me.Label159.Text = "Datum izplačila:"
        '
        'Label160
        '
        Me.Label160.AutoSize = True
        Me.Label160.Location = New System.Drawing.Point(8, 29)
        Me.Label160.Name = "Label160"
        Me.Label160.Size = New System.Drawing.Size(89, 13)
        Me.Label160.TabIndex = 7
        Me.Label160.Text = "Datum obračuna:"
        '
        'UCDatumizpl
        '
        Me.UCDatumizpl.Location = New System.Drawing.Point(274, 25)
        Me.UCDatumizpl.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumizpl.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumizpl.Name = "UCDatumizpl"
        Me.UCDatumizpl.Size = New System.Drawing.Size(89, 22)
        Me.UCDatumizpl.TabIndex = 1
        Me.UCDatumizpl.Tag = ""
        Me.UCDatumizpl.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumizpl.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumizpl.Value = Nothing
        '
        'UCDatumOd
        '
        Me.UCDatumOd.AutoSize = True
        Me.UCDatumOd.Location = New System.Drawing.Point(95, 26)
        Me.UCDatumOd.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumOd.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumOd.Name = "UCDatumOd"
        Me.UCDatumOd.Size = New System.Drawing.Size(89, 22)
        Me.UCDatumOd.TabIndex = 0
        Me.UCDatumOd.Tag = ""
        Me.UCDatumOd.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumOd.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumOd.Value = Nothing
        '
        'Zap1
        '
        Me.Zap1.AutoSize = True
        Me.Zap1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1.Bindtext = ""
        Me.Zap1.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1.DGcolsizes = "80,fill"
        Me.Zap1.DGwidth = 0.0!
        Me.Zap1.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1.lbltext = ""
        Me.Zap1.Location = New System.Drawing.Point(41, 47)
        Me.Zap1.Name = "Zap1"
        Me.Zap1.Size = New System.Drawing.Size(418, 22)
        Me.Zap1.SQLcn = "OD"
        Me.Zap1.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        Me.Zap1.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1.SQLwherenum = "oznaka >= '#Text#'  order by oznaka"
        Me.Zap1.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1.TabIndex = 1
        Me.Zap1.Tag = ""
        Me.Zap1.textsize = 80.0!
        '
        'Zap0
        '
        Me.Zap0.AutoSize = True
        Me.Zap0.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0.Bindtext = ""
        Me.Zap0.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0.DGcolsizes = "80,fill"
        Me.Zap0.DGwidth = 0.0!
        Me.Zap0.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0.lbltext = ""
        Me.Zap0.Location = New System.Drawing.Point(41, 19)
        Me.Zap0.Name = "Zap0"
        Me.Zap0.Size = New System.Drawing.Size(418, 22)
        Me.Zap0.SQLcn = "OD"
        Me.Zap0.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0 "
        Me.Zap0.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0.SQLwherenum = "oznaka >= '#Text#'  order by oznaka"
        Me.Zap0.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0.TabIndex = 0
        Me.Zap0.Tag = ""
        Me.Zap0.textsize = 80.0!
        '
        'DGStrmDo
        '
        Me.DGStrmDo.AutoSize = True
        Me.DGStrmDo.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGStrmDo.Bindtext = ""
        Me.DGStrmDo.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGStrmDo.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGStrmDo.DGcolsizes = "80,fill"
        Me.DGStrmDo.DGwidth = 0.0!
        Me.DGStrmDo.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGStrmDo.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGStrmDo.lblforecolor = System.Drawing.Color.Navy
        Me.DGStrmDo.lbltext = ""
        Me.DGStrmDo.Location = New System.Drawing.Point(41, 47)
        Me.DGStrmDo.Name = "DGStrmDo"
        Me.DGStrmDo.Size = New System.Drawing.Size(418, 22)
        Me.DGStrmDo.SQLcn = "WIS"
        Me.DGStrmDo.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGStrmDo.SQLvalid = "Select nalog,  opis from nalogi where nalog = '#Text#'"
        Me.DGStrmDo.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.DGStrmDo.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGStrmDo.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGStrmDo.TabIndex = 1
        Me.DGStrmDo.Tag = ""
        Me.DGStrmDo.textsize = 100.0!
        '
        'DGStrmOd
        '
        Me.DGStrmOd.AutoSize = True
        Me.DGStrmOd.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.DGStrmOd.Bindtext = ""
        Me.DGStrmOd.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGStrmOd.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGStrmOd.DGcolsizes = "80,fill"
        Me.DGStrmOd.DGwidth = 0.0!
        Me.DGStrmOd.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.DGStrmOd.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGStrmOd.lblforecolor = System.Drawing.Color.Navy
        Me.DGStrmOd.lbltext = ""
        Me.DGStrmOd.Location = New System.Drawing.Point(41, 19)
        Me.DGStrmOd.Name = "DGStrmOd"
        Me.DGStrmOd.Size = New System.Drawing.Size(418, 22)
        Me.DGStrmOd.SQLcn = "WIS"
        Me.DGStrmOd.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.DGStrmOd.SQLvalid = "Select nalog,  opis from nalogi where nalog  = '#Text#'"
        Me.DGStrmOd.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.DGStrmOd.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.DGStrmOd.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.DGStrmOd.TabIndex = 0
        Me.DGStrmOd.Tag = ""
        Me.DGStrmOd.textsize = 100.0!
        '
        'DGPRISP
        '
        Me.DGPRISP.Bindtext = ""
        Me.DGPRISP.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGPRISP.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGPRISP.DGwidth = 200.0!
        Me.DGPRISP.lblbackcolor = System.Drawing.SystemColors.Control
        Me.DGPRISP.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGPRISP.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.DGPRISP.lbltext = ""
        Me.DGPRISP.Location = New System.Drawing.Point(165, 140)
        Me.DGPRISP.Name = "DGPRISP"
        Me.DGPRISP.Size = New System.Drawing.Size(39, 21)
        Me.DGPRISP.TabIndex = 8
        Me.DGPRISP.TabStop = False
        '
        'DGVP
        '
        Me.DGVP.Bindtext = ""
        Me.DGVP.combobackcolor = System.Drawing.SystemColors.Window
        Me.DGVP.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DGVP.DGwidth = 200.0!
        Me.DGVP.lblbackcolor = System.Drawing.SystemColors.Control
        Me.DGVP.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DGVP.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.DGVP.lbltext = ""
        Me.DGVP.Location = New System.Drawing.Point(165, 115)
        Me.DGVP.Name = "DGVP"
        Me.DGVP.Size = New System.Drawing.Size(39, 21)
        Me.DGVP.TabIndex = 6
        Me.DGVP.TabStop = False
        '
        'Zap1Zbir
        '
        Me.Zap1Zbir.AutoSize = True
        Me.Zap1Zbir.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1Zbir.Bindtext = ""
        Me.Zap1Zbir.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1Zbir.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1Zbir.DGcolsizes = "80,fill"
        Me.Zap1Zbir.DGwidth = 0.0!
        Me.Zap1Zbir.DovoliBrezValidacije = True
        Me.Zap1Zbir.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1Zbir.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1Zbir.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1Zbir.lbltext = ""
        Me.Zap1Zbir.Location = New System.Drawing.Point(41, 47)
        Me.Zap1Zbir.Name = "Zap1Zbir"
        Me.Zap1Zbir.Size = New System.Drawing.Size(344, 22)
        Me.Zap1Zbir.SQLcn = "OD"
        Me.Zap1Zbir.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0 "
        Me.Zap1Zbir.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1Zbir.SQLwherenum = "oznaka >= '#Text#'   order by oznaka"
        Me.Zap1Zbir.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1Zbir.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1Zbir.TabIndex = 1
        Me.Zap1Zbir.Tag = ""
        Me.Zap1Zbir.textsize = 80.0!
        '
        'Zap0Zbir
        '
        Me.Zap0Zbir.AutoSize = True
        Me.Zap0Zbir.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0Zbir.Bindtext = ""
        Me.Zap0Zbir.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0Zbir.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0Zbir.DGcolsizes = "80,fill"
        Me.Zap0Zbir.DGwidth = 0.0!
        Me.Zap0Zbir.DovoliBrezValidacije = True
        Me.Zap0Zbir.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0Zbir.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0Zbir.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0Zbir.lbltext = ""
        Me.Zap0Zbir.Location = New System.Drawing.Point(41, 19)
        Me.Zap0Zbir.Name = "Zap0Zbir"
        Me.Zap0Zbir.Size = New System.Drawing.Size(344, 22)
        Me.Zap0Zbir.SQLcn = "OD"
        Me.Zap0Zbir.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.Zap0Zbir.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0Zbir.SQLwherenum = "oznaka >= '#Text#'  order by oznaka"
        Me.Zap0Zbir.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0Zbir.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0Zbir.TabIndex = 0
        Me.Zap0Zbir.Tag = ""
        Me.Zap0Zbir.textsize = 80.0!
        '
        'StrmDoZbir
        '
        Me.StrmDoZbir.AutoSize = True
        Me.StrmDoZbir.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmDoZbir.Bindtext = ""
        Me.StrmDoZbir.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmDoZbir.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmDoZbir.DGcolsizes = "80,fill"
        Me.StrmDoZbir.DGwidth = 0.0!
        Me.StrmDoZbir.DovoliBrezValidacije = True
        Me.StrmDoZbir.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmDoZbir.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmDoZbir.lblforecolor = System.Drawing.Color.Navy
        Me.StrmDoZbir.lbltext = ""
        Me.StrmDoZbir.Location = New System.Drawing.Point(41, 47)
        Me.StrmDoZbir.Name = "StrmDoZbir"
        Me.StrmDoZbir.Size = New System.Drawing.Size(344, 22)
        Me.StrmDoZbir.SQLcn = "WIS"
        Me.StrmDoZbir.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmDoZbir.SQLvalid = "Select nalog,  opis from nalogi where nalog  ='#Text#'"
        Me.StrmDoZbir.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmDoZbir.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmDoZbir.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmDoZbir.TabIndex = 1
        Me.StrmDoZbir.Tag = ""
        Me.StrmDoZbir.textsize = 100.0!
        '
        'StrmodZbir
        '
        Me.StrmodZbir.AutoSize = True
        Me.StrmodZbir.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.StrmodZbir.Bindtext = ""
        Me.StrmodZbir.combobackcolor = System.Drawing.SystemColors.Window
        Me.StrmodZbir.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.StrmodZbir.DGcolsizes = "80,fill"
        Me.StrmodZbir.DGwidth = 0.0!
        Me.StrmodZbir.DovoliBrezValidacije = True
        Me.StrmodZbir.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.StrmodZbir.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.StrmodZbir.lblforecolor = System.Drawing.Color.Navy
        Me.StrmodZbir.lbltext = ""
        Me.StrmodZbir.Location = New System.Drawing.Point(41, 19)
        Me.StrmodZbir.Name = "StrmodZbir"
        Me.StrmodZbir.Size = New System.Drawing.Size(344, 22)
        Me.StrmodZbir.SQLcn = "WIS"
        Me.StrmodZbir.SQLdropdown = "Select nalog as [Nosilec], opis as [Naziv nosilca] from nalogi"
        Me.StrmodZbir.SQLvalid = "Select nalog,  opis from nalogi where nalog = '#Text#'"
        Me.StrmodZbir.SQLwherenum = "nalog like '%#Text#%' and status<>'N' and status<>'Z' ORDER BY nalog "
        Me.StrmodZbir.sqlwherestring = "opis like '%#Text#%' ORDER BY opis "
        Me.StrmodZbir.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY opis"
        Me.StrmodZbir.TabIndex = 0
        Me.StrmodZbir.Tag = ""
        Me.StrmodZbir.textsize = 100.0!
        '
        'UCDatumdoZbir
        '
        Me.UCDatumdoZbir.Location = New System.Drawing.Point(158, 19)
        Me.UCDatumdoZbir.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumdoZbir.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumdoZbir.Name = "UCDatumdoZbir"
        Me.UCDatumdoZbir.Size = New System.Drawing.Size(89, 22)
        Me.UCDatumdoZbir.TabIndex = 1
        Me.UCDatumdoZbir.Tag = ""
        Me.UCDatumdoZbir.textbackcolor = System.Drawing.SystemColors.Window
        Me.UCDatumdoZbir.textforecolor = System.Drawing.SystemColors.WindowText
        Me.UCDatumdoZbir.Value = Nothing
        '
        'UCDatumodZbir
        '
        Me.UCDatumodZbir.AutoSize = True
        Me.UCDatumodZbir.Location = New System.Drawing.Point(36, 19)
        Me.UCDatumodZbir.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumodZbir.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.UCDatumodZbir.Name = "UCDatumodZbir"
        Me.UCDatumodZbir.Size = New System.Drawing.Size(89, 22)
        Me.UCDatumodZbir.TabIndex = 0
    End Sub
End Class
