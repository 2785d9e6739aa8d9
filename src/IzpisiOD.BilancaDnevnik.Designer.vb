Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
       
        '
        'GroupBox33
        '
        Me.GroupBox33.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox33.TabIndex = 4
        Me.GroupBox33.TabStop = False
        Me.GroupBox33.Text = "Sort kartic"
        '
        'CheckBox10
        '
        Me.CheckBox10.AutoSize = True
        Me.CheckBox10.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox10.TabIndex = 9
        Me.CheckBox10.TabStop = False
        Me.CheckBox10.Text = "Padajoče"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'RadioButton30
        '
        Me.RadioButton30.AutoSize = True
        Me.RadioButton30.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton30.Name = "RadioButton30"
        Me.RadioButton30.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton30.TabIndex = 9
        Me.RadioButton30.Text = "Naziv konta"
        Me.RadioButton30.UseVisualStyleBackColor = True
        '
        'RadioButton31
        '
        Me.RadioButton31.AutoSize = True
        Me.RadioButton31.Checked = True
        Me.RadioButton31.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton31.Name = "RadioButton31"
        Me.RadioButton31.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton31.TabIndex = 9
        Me.RadioButton31.TabStop = True
        Me.RadioButton31.Text = "Konto"
        Me.RadioButton31.UseVisualStyleBackColor = True
        '
        'GroupBox34
        '
        Me.GroupBox34.Controls.Add(Me.CheckBox11)
        Me.GroupBox34.Controls.Add(Me.RadioButton32)
        Me.GroupBox34.Controls.Add(Me.RadioButton33)
        Me.GroupBox34.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox34.Name = "GroupBox34"
        Me.GroupBox34.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox34.TabIndex = 3
        Me.GroupBox34.TabStop = False
        Me.GroupBox34.Text = "Sort knjižb"
        '
        'CheckBox11
        '
        Me.CheckBox11.AutoSize = True
        Me.CheckBox11.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox11.TabIndex = 9
        Me.CheckBox11.TabStop = False
        Me.CheckBox11.Text = "Padajoče"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'RadioButton32
        '
        Me.RadioButton32.AutoSize = True
        Me.RadioButton32.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton32.Name = "RadioButton32"
        Me.RadioButton32.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton32.TabIndex = 9
        Me.RadioButton32.Text = "Številka"
        Me.RadioButton32.UseVisualStyleBackColor = True
        '
        'RadioButton33
        '
        Me.RadioButton33.AutoSize = True
        Me.RadioButton33.Checked = True
        Me.RadioButton33.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton33.Name = "RadioButton33"
        Me.RadioButton33.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton33.TabIndex = 9
        Me.RadioButton33.TabStop = True
        Me.RadioButton33.Text = "Datum"
        Me.RadioButton33.UseVisualStyleBackColor = True
        '
        'GroupBox35
        '
        Me.GroupBox35.Controls.Add(Me.RadioButton34)
        Me.GroupBox35.Controls.Add(Me.RadioButton35)
        Me.GroupBox35.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox35.Name = "GroupBox35"
        Me.GroupBox35.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox35.TabIndex = 5
        Me.GroupBox35.TabStop = False
        Me.GroupBox35.Text = "Postavke"
        '
        'RadioButton34
        '
        Me.RadioButton34.AutoSize = True
        Me.RadioButton34.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton34.Name = "RadioButton34"
        Me.RadioButton34.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton34.TabIndex = 9
        Me.RadioButton34.Text = "Ne"
        Me.RadioButton34.UseVisualStyleBackColor = True
        '
        'RadioButton35
        '
        Me.RadioButton35.AutoSize = True
        Me.RadioButton35.Checked = True
        Me.RadioButton35.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton35.Name = "RadioButton35"
        Me.RadioButton35.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton35.TabIndex = 9
        Me.RadioButton35.TabStop = True
        Me.RadioButton35.Text = "Da"
        Me.RadioButton35.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.DGcombo16)
        Me.GroupBox36.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox36.TabIndex = 2
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Stroškovni nosilec"
        '
        'GroupBox37
        '
        Me.GroupBox37.Controls.Add(Me.DGcombo17)
        Me.GroupBox37.Controls.Add(Me.Label41)
        Me.GroupBox37.Controls.Add(Me.Label42)
        Me.GroupBox37.Controls.Add(Me.DGcombo18)
        Me.GroupBox37.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox37.Name = "GroupBox37"
        Me.GroupBox37.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox37.TabIndex = 1
        Me.GroupBox37.TabStop = False
        Me.GroupBox37.Text = "Konto"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(11, 50)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(24, 13)
        Me.Label41.TabIndex = 6
        Me.Label41.Text = "Do:"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(11, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(24, 13)
        Me.Label42.TabIndex = 5
        Me.Label42.Text = "Od:"
        '
        'GroupBox38
        '
        Me.GroupBox38.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox38.Controls.Add(Me.UCdate12)
        Me.GroupBox38.Controls.Add(Me.UCdate13)
        Me.GroupBox38.Controls.Add(Me.Label43)
        Me.GroupBox38.Controls.Add(Me.Label44)
        Me.GroupBox38.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox38.TabIndex = 0
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Obdobje"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(131, 22)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(24, 13)
        Me.Label43.TabIndex = 8
        Me.Label43.Text = "Do:"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(6, 22)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(24, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "Od:"
        '
        'TabPage7
        '
        Me.TabPage7.AutoScroll = True
        Me.TabPage7.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage7.Controls.Add(Me.GroupBox39)
        Me.TabPage7.Controls.Add(Me.GroupBox40)
        Me.TabPage7.Controls.Add(Me.GroupBox41)
        Me.TabPage7.Controls.Add(Me.GroupBox42)
        Me.TabPage7.Controls.Add(Me.GroupBox43)
        Me.TabPage7.Controls.Add(Me.GroupBox44)
        Me.TabPage7.Location = New System.Drawing.Point(4, 22)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(565, 397)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Bilanca"
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.UCdate14)
        Me.GroupBox39.Controls.Add(Me.UCdate15)
        Me.GroupBox39.Controls.Add(Me.Label45)
        Me.GroupBox39.Controls.Add(Me.Label46)
        Me.GroupBox39.Location = New System.Drawing.Point(23, 27)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox39.TabIndex = 8
        Me.GroupBox39.TabStop = False
        Me.GroupBox39.Text = "Obdobje"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(131, 22)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(24, 13)
        Me.Label45.TabIndex = 8
        Me.Label45.Text = "Do:"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(6, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(24, 13)
        Me.Label46.TabIndex = 7
        Me.Label46.Text = "Od:"
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.TextBox2)
        Me.GroupBox40.Location = New System.Drawing.Point(315, 259)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(70, 57)
        Me.GroupBox40.TabIndex = 14
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Sektor"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(6, 22)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(53, 20)
        Me.TextBox2.TabIndex = 26
        Me.TextBox2.Tag = "Sektor"
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.RadioButton36)
        Me.GroupBox41.Controls.Add(Me.RadioButton37)
        Me.GroupBox41.Controls.Add(Me.RadioButton38)
        Me.GroupBox41.Location = New System.Drawing.Point(23, 259)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(286, 59)
        Me.GroupBox41.TabIndex = 13
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Text = "Vsebina bilance"
        '
        'RadioButton36
        '
        Me.RadioButton36.AutoSize = True
        Me.RadioButton36.Location = New System.Drawing.Point(194, 22)
        Me.RadioButton36.Name = "RadioButton36"
        Me.RadioButton36.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton36.TabIndex = 29
        Me.RadioButton36.Tag = "Razredi"
        Me.RadioButton36.Text = "RadioButton36"
        Me.RadioButton36.UseVisualStyleBackColor = True
        '
        'RadioButton37
        '
        Me.RadioButton37.AutoSize = True
        Me.RadioButton37.Location = New System.Drawing.Point(106, 22)
        Me.RadioButton37.Name = "RadioButton37"
        Me.RadioButton37.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton37.TabIndex = 29
        Me.RadioButton37.Tag = "Sintetika"
        Me.RadioButton37.Text = "RadioButton37"
        Me.RadioButton37.UseVisualStyleBackColor = True
        '
        'RadioButton38
        '
        Me.RadioButton38.AutoSize = True
        Me.RadioButton38.Checked = True
        Me.RadioButton38.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton38.Name = "RadioButton38"
        Me.RadioButton38.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton38.TabIndex = 29
        Me.RadioButton38.TabStop = True
        Me.RadioButton38.Tag = "Analitika"
        Me.RadioButton38.Text = "RadioButton38"
        Me.RadioButton38.UseVisualStyleBackColor = True
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.DGcombo19)
        Me.GroupBox42.Location = New System.Drawing.Point(23, 185)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox42.TabIndex = 12
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Text = "Stroškovni nosilec"
        '
        'GroupBox43
        '
        Me.GroupBox43.Controls.Add(Me.DGcombo20)
        Me.GroupBox43.Controls.Add(Me.Label47)
        Me.GroupBox43.Controls.Add(Me.Label48)
        Me.GroupBox43.Controls.Add(Me.DGcombo21)
        Me.GroupBox43.Location = New System.Drawing.Point(23, 90)
        Me.GroupBox43.Name = "GroupBox43"
        Me.GroupBox43.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox43.TabIndex = 11
        Me.GroupBox43.TabStop = False
        Me.GroupBox43.Text = "Konto"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(11, 50)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(24, 13)
        Me.Label47.TabIndex = 6
        Me.Label47.Text = "Do:"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(11, 22)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(24, 13)
        Me.Label48.TabIndex = 5
        Me.Label48.Text = "Od:"
        '
        'GroupBox44
        '
        Me.GroupBox44.Controls.Add(Me.UCdate16)
        Me.GroupBox44.Location = New System.Drawing.Point(294, 27)
        Me.GroupBox44.Name = "GroupBox44"
        Me.GroupBox44.Size = New System.Drawing.Size(136, 57)
        Me.GroupBox44.TabIndex = 9
        Me.GroupBox44.TabStop = False
        Me.GroupBox44.Text = "Začetno stanje na dan "
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage8.Controls.Add(Me.GroupBox45)
        Me.TabPage8.Controls.Add(Me.GroupBox46)
        Me.TabPage8.Controls.Add(Me.GroupBox47)
        Me.TabPage8.Controls.Add(Me.GroupBox48)
        Me.TabPage8.Controls.Add(Me.GroupBox49)
        Me.TabPage8.Controls.Add(Me.GroupBox50)
        Me.TabPage8.Location = New System.Drawing.Point(4, 22)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage8.Size = New System.Drawing.Size(565, 397)
        Me.TabPage8.TabIndex = 2
        Me.TabPage8.Text = "Dnevnik knjižb"
        '
        'GroupBox45
        '
        Me.GroupBox45.Controls.Add(Me.RadioButton39)
        Me.GroupBox45.Controls.Add(Me.RadioButton40)
        Me.GroupBox45.Location = New System.Drawing.Point(154, 311)
        Me.GroupBox45.Name = "GroupBox45"
        Me.GroupBox45.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox45.TabIndex = 16
        Me.GroupBox45.TabStop = False
        Me.GroupBox45.Text = "Glede na Datum "
        '
        'RadioButton39
        '
        Me.RadioButton39.AutoSize = True
        Me.RadioButton39.Location = New System.Drawing.Point(62, 22)
        Me.RadioButton39.Name = "RadioButton39"
        Me.RadioButton39.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton39.TabIndex = 49
        Me.RadioButton39.Text = "Datum knjiženja"
        Me.RadioButton39.UseVisualStyleBackColor = True
        '
        'RadioButton40
        '
        Me.RadioButton40.AutoSize = True
        Me.RadioButton40.Checked = True
        Me.RadioButton40.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton40.Name = "RadioButton40"
        Me.RadioButton40.Size = New System.Drawing.Size(42, 17)
        Me.RadioButton40.TabIndex = 49
        Me.RadioButton40.TabStop = True
        Me.RadioButton40.Text = "Dur"
        Me.RadioButton40.UseVisualStyleBackColor = True
        '
        'GroupBox46
        '
        Me.GroupBox46.Controls.Add(Me.UCdate17)
        Me.GroupBox46.Controls.Add(Me.UCdate18)
        Me.GroupBox46.Controls.Add(Me.Label49)
        Me.GroupBox46.Controls.Add(Me.Label50)
        Me.GroupBox46.Location = New System.Drawing.Point(23, 24)
        Me.GroupBox46.Name = "GroupBox46"
        Me.GroupBox46.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox46.TabIndex = 9
        Me.GroupBox46.TabStop = False
        Me.GroupBox46.Text = "Obdobje"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(131, 22)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(24, 13)
        Me.Label49.TabIndex = 8
        Me.Label49.Text = "Do:"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(6, 22)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(24, 13)
        Me.Label50.TabIndex = 7
        Me.Label50.Text = "Od:"
        '
        'GroupBox47
        '
        Me.GroupBox47.Controls.Add(Me.CheckBox12)
        Me.GroupBox47.Controls.Add(Me.RadioButton41)
        Me.GroupBox47.Controls.Add(Me.RadioButton42)
        Me.GroupBox47.Location = New System.Drawing.Point(360, 251)
        Me.GroupBox47.Name = "GroupBox47"
        Me.GroupBox47.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox47.TabIndex = 15
        Me.GroupBox47.TabStop = False
        Me.GroupBox47.Text = "Sort knjižb"
        '
        'CheckBox12
        '
        Me.CheckBox12.AutoSize = True
        Me.CheckBox12.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox12.TabIndex = 49
        Me.CheckBox12.TabStop = False
        Me.CheckBox12.Text = "Padajoče"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'RadioButton41
        '
        Me.RadioButton41.AutoSize = True
        Me.RadioButton41.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton41.Name = "RadioButton41"
        Me.RadioButton41.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton41.TabIndex = 49
        Me.RadioButton41.Text = "Konto"
        Me.RadioButton41.UseVisualStyleBackColor = True
        '
        'RadioButton42
        '
        Me.RadioButton42.AutoSize = True
        Me.RadioButton42.Checked = True
        Me.RadioButton42.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton42.Name = "RadioButton42"
        Me.RadioButton42.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton42.TabIndex = 49
        Me.RadioButton42.TabStop = True
        Me.RadioButton42.Text = "Datum"
        Me.RadioButton42.UseVisualStyleBackColor = True
        '
        'GroupBox48
        '
        Me.GroupBox48.Controls.Add(Me.RadioButton43)
        Me.GroupBox48.Controls.Add(Me.RadioButton44)
        Me.GroupBox48.Location = New System.Drawing.Point(154, 251)
        Me.GroupBox48.Name = "GroupBox48"
        Me.GroupBox48.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox48.TabIndex = 14
        Me.GroupBox48.TabStop = False
        Me.GroupBox48.Text = "Postavke"
        '
        'RadioButton43
        '
        Me.RadioButton43.AutoSize = True
        Me.RadioButton43.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton43.Name = "RadioButton43"
        Me.RadioButton43.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton43.TabIndex = 49
        Me.RadioButton43.Text = "Ne"
        Me.RadioButton43.UseVisualStyleBackColor = True
        '
        'RadioButton44
        '
        Me.RadioButton44.AutoSize = True
        Me.RadioButton44.Checked = True
        Me.RadioButton44.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton44.Name = "RadioButton44"
        Me.RadioButton44.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton44.TabIndex = 49
        Me.RadioButton44.TabStop = True
        Me.RadioButton44.Text = "Da"
        Me.RadioButton44.UseVisualStyleBackColor = True
        '
        'GroupBox49
        '
        Me.GroupBox49.Controls.Add(Me.DGcombo22)
        Me.GroupBox49.Location = New System.Drawing.Point(23, 193)
        Me.GroupBox49.Name = "GroupBox49"
        Me.GroupBox49.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox49.TabIndex = 13
        Me.GroupBox49.TabStop = False
        Me.GroupBox49.Text = "Stroškovni nosilec"
        '
        'GroupBox50
        '
        Me.GroupBox50.Controls.Add(Me.DGcombo23)
        Me.GroupBox50.Controls.Add(Me.Label51)
        Me.GroupBox50.Controls.Add(Me.Label52)
        Me.GroupBox50.Controls.Add(Me.DGcombo24)
        Me.GroupBox50.Location = New System.Drawing.Point(23, 96)
        Me.GroupBox50.Name = "GroupBox50"
        Me.GroupBox50.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox50.TabIndex = 11
        Me.GroupBox50.TabStop = False
        Me.GroupBox50.Text = "Konto"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(11, 50)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 6
        Me.Label51.Text = "Do:"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(11, 22)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(24, 13)
        Me.Label52.TabIndex = 5
        Me.Label52.Text = "Od:"
        '
        'TabPage9
        '
        Me.TabPage9.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage9.Controls.Add(Me.GroupBox51)
        Me.TabPage9.Controls.Add(Me.GroupBox52)
        Me.TabPage9.Controls.Add(Me.GroupBox53)
        Me.TabPage9.Controls.Add(Me.GroupBox54)
        Me.TabPage9.Controls.Add(Me.GroupBox55)
        Me.TabPage9.Controls.Add(Me.GroupBox56)
        Me.TabPage9.Location = New System.Drawing.Point(4, 22)
        Me.TabPage9.Name = "TabPage9"
        Me.TabPage9.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage9.Size = New System.Drawing.Size(565, 397)
        Me.TabPage9.TabIndex = 3
        Me.TabPage9.Text = " Temeljnice"
        '
        'GroupBox51
        '
        Me.GroupBox51.Controls.Add(Me.UCdate19)
        Me.GroupBox51.Controls.Add(Me.UCdate20)
        Me.GroupBox51.Controls.Add(Me.Label53)
        Me.GroupBox51.Controls.Add(Me.Label54)
        Me.GroupBox51.Location = New System.Drawing.Point(23, 20)
        Me.GroupBox51.Name = "GroupBox51"
        Me.GroupBox51.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox51.TabIndex = 9
        Me.GroupBox51.TabStop = False
        Me.GroupBox51.Text = "Obdobje"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(131, 22)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(24, 13)
        Me.Label53.TabIndex = 8
        Me.Label53.Text = "Do:"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 22)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(24, 13)
        Me.Label54.TabIndex = 7
        Me.Label54.Text = "Od:"
        '
        'GroupBox52
        '
        Me.GroupBox52.Controls.Add(Me.CheckBox13)
        Me.GroupBox52.Location = New System.Drawing.Point(373, 257)
        Me.GroupBox52.Name = "GroupBox52"
        Me.GroupBox52.Size = New System.Drawing.Size(123, 54)
        Me.GroupBox52.TabIndex = 69
        Me.GroupBox52.TabStop = False
        '
        'CheckBox13
        '
        Me.CheckBox13.AutoSize = True
        Me.CheckBox13.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox13.TabIndex = 0
        Me.CheckBox13.TabStop = False
        Me.CheckBox13.Text = "Na svojo stran"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'GroupBox53
        '
        Me.GroupBox53.Controls.Add(Me.RadioButton45)
        Me.GroupBox53.Controls.Add(Me.RadioButton46)
        Me.GroupBox53.Controls.Add(Me.RadioButton47)
        Me.GroupBox53.Controls.Add(Me.RadioButton48)
        Me.GroupBox53.Location = New System.Drawing.Point(23, 195)
        Me.GroupBox53.Name = "GroupBox53"
        Me.GroupBox53.Size = New System.Drawing.Size(202, 116)
        Me.GroupBox53.TabIndex = 18
        Me.GroupBox53.TabStop = False
        Me.GroupBox53.Text = "Vsebina izpisa:"
        '
        'RadioButton45
        '
        Me.RadioButton45.AutoSize = True
        Me.RadioButton45.Location = New System.Drawing.Point(14, 93)
        Me.RadioButton45.Name = "RadioButton45"
        Me.RadioButton45.Size = New System.Drawing.Size(166, 17)
        Me.RadioButton45.TabIndex = 69
        Me.RadioButton45.Text = "Seznam s saldom med meseci"
        Me.RadioButton45.UseVisualStyleBackColor = True
        '
        'RadioButton46
        '
        Me.RadioButton46.AutoSize = True
        Me.RadioButton46.Location = New System.Drawing.Point(13, 70)
        Me.RadioButton46.Name = "RadioButton46"
        Me.RadioButton46.Size = New System.Drawing.Size(177, 17)
        Me.RadioButton46.TabIndex = 69
        Me.RadioButton46.Text = "SeznamTemeljnic, ki imajo saldo"
        Me.RadioButton46.UseVisualStyleBackColor = True
        '
        'RadioButton47
        '
        Me.RadioButton47.AutoSize = True
        Me.RadioButton47.Location = New System.Drawing.Point(13, 47)
        Me.RadioButton47.Name = "RadioButton47"
        Me.RadioButton47.Size = New System.Drawing.Size(108, 17)
        Me.RadioButton47.TabIndex = 69
        Me.RadioButton47.Text = "SeznamTemeljnic"
        Me.RadioButton47.UseVisualStyleBackColor = True
        '
        'RadioButton48
        '
        Me.RadioButton48.AutoSize = True
        Me.RadioButton48.Checked = True
        Me.RadioButton48.Location = New System.Drawing.Point(13, 24)
        Me.RadioButton48.Name = "RadioButton48"
        Me.RadioButton48.Size = New System.Drawing.Size(114, 17)
        Me.RadioButton48.TabIndex = 69
        Me.RadioButton48.TabStop = True
        Me.RadioButton48.Text = "Knjižbe v temeljnici"
        Me.RadioButton48.UseVisualStyleBackColor = True
        '
        'GroupBox54
        '
        Me.GroupBox54.Controls.Add(Me.RadioButton49)
        Me.GroupBox54.Controls.Add(Me.CheckBox14)
        Me.GroupBox54.Controls.Add(Me.RadioButton50)
        Me.GroupBox54.Controls.Add(Me.RadioButton51)
        Me.GroupBox54.Location = New System.Drawing.Point(231, 195)
        Me.GroupBox54.Name = "GroupBox54"
        Me.GroupBox54.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox54.TabIndex = 17
        Me.GroupBox54.TabStop = False
        Me.GroupBox54.Text = "Sort"
        '
        'RadioButton49
        '
        Me.RadioButton49.AutoSize = True
        Me.RadioButton49.Location = New System.Drawing.Point(10, 68)
        Me.RadioButton49.Name = "RadioButton49"
        Me.RadioButton49.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton49.TabIndex = 69
        Me.RadioButton49.Text = "Zaporedje"
        Me.RadioButton49.UseVisualStyleBackColor = True
        '
        'CheckBox14
        '
        Me.CheckBox14.AutoSize = True
        Me.CheckBox14.Location = New System.Drawing.Point(10, 93)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox14.TabIndex = 69
        Me.CheckBox14.TabStop = False
        Me.CheckBox14.Text = "Padajoče"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'RadioButton50
        '
        Me.RadioButton50.AutoSize = True
        Me.RadioButton50.Location = New System.Drawing.Point(10, 45)
        Me.RadioButton50.Name = "RadioButton50"
        Me.RadioButton50.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton50.TabIndex = 69
        Me.RadioButton50.Text = "Številka"
        Me.RadioButton50.UseVisualStyleBackColor = True
        '
        'RadioButton51
        '
        Me.RadioButton51.AutoSize = True
        Me.RadioButton51.Checked = True
        Me.RadioButton51.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton51.Name = "RadioButton51"
        Me.RadioButton51.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton51.TabIndex = 69
        Me.RadioButton51.TabStop = True
        Me.RadioButton51.Text = "Datum"
        Me.RadioButton51.UseVisualStyleBackColor = True
        '
        'GroupBox55
        '
        Me.GroupBox55.Controls.Add(Me.RadioButton52)
        Me.GroupBox55.Controls.Add(Me.RadioButton53)
        Me.GroupBox55.Location = New System.Drawing.Point(373, 195)
        Me.GroupBox55.Name = "GroupBox55"
        Me.GroupBox55.Size = New System.Drawing.Size(123, 54)
        Me.GroupBox55.TabIndex = 16
        Me.GroupBox55.TabStop = False
        Me.GroupBox55.Text = "Postavke"
        '
        'RadioButton52
        '
        Me.RadioButton52.AutoSize = True
        Me.RadioButton52.Location = New System.Drawing.Point(60, 22)
        Me.RadioButton52.Name = "RadioButton52"
        Me.RadioButton52.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton52.TabIndex = 69
        Me.RadioButton52.Text = "Ne"
        Me.RadioButton52.UseVisualStyleBackColor = True
        '
        'RadioButton53
        '
        Me.RadioButton53.AutoSize = True
        Me.RadioButton53.Checked = True
        Me.RadioButton53.Location = New System.Drawing.Point(15, 22)
        Me.RadioButton53.Name = "RadioButton53"
        Me.RadioButton53.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton53.TabIndex = 69
        Me.RadioButton53.TabStop = True
        Me.RadioButton53.Text = "Da"
        Me.RadioButton53.UseVisualStyleBackColor = True
        '
        'GroupBox56
        '
        Me.GroupBox56.Controls.Add(Me.DGcombo25)
        Me.GroupBox56.Controls.Add(Me.Label55)
        Me.GroupBox56.Controls.Add(Me.Label56)
        Me.GroupBox56.Controls.Add(Me.DGcombo26)
        Me.GroupBox56.Location = New System.Drawing.Point(23, 92)
        Me.GroupBox56.Name = "GroupBox56"
        Me.GroupBox56.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox56.TabIndex = 13
        Me.GroupBox56.TabStop = False
        Me.GroupBox56.Text = "Temeljnica"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(11, 50)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(24, 13)
        Me.Label55.TabIndex = 6
        Me.Label55.Text = "Do:"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(11, 22)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(24, 13)
        Me.Label56.TabIndex = 5
        Me.Label56.Text = "Od:"
        '
        'TabPage10
        '
        Me.TabPage10.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage10.Controls.Add(Me.GroupBox57)
        Me.TabPage10.Controls.Add(Me.GroupBox58)
        Me.TabPage10.Controls.Add(Me.GroupBox59)
        Me.TabPage10.Controls.Add(Me.GroupBox60)
        Me.TabPage10.Controls.Add(Me.GroupBox61)
        Me.TabPage10.Controls.Add(Me.GroupBox62)
        Me.TabPage10.Location = New System.Drawing.Point(4, 22)
        Me.TabPage10.Name = "TabPage10"
        Me.TabPage10.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage10.Size = New System.Drawing.Size(565, 397)
        Me.TabPage10.TabIndex = 4
        Me.TabPage10.Text = "Stroški/prihodki"
        '
        'GroupBox57
        '
        Me.GroupBox57.Controls.Add(Me.UCdate21)
        Me.GroupBox57.Controls.Add(Me.UCdate22)
        Me.GroupBox57.Controls.Add(Me.Label57)
        Me.GroupBox57.Controls.Add(Me.Label58)
        Me.GroupBox57.Location = New System.Drawing.Point(23, 21)
        Me.GroupBox57.Name = "GroupBox57"
        Me.GroupBox57.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox57.TabIndex = 9
        Me.GroupBox57.TabStop = False
        Me.GroupBox57.Text = "Obdobje"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(131, 22)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(24, 13)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "Do:"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 22)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(24, 13)
        Me.Label58.TabIndex = 7
        Me.Label58.Text = "Od:"
        '
        'GroupBox58
        '
        Me.GroupBox58.Controls.Add(Me.CheckBox15)
        Me.GroupBox58.Location = New System.Drawing.Point(338, 266)
        Me.GroupBox58.Name = "GroupBox58"
        Me.GroupBox58.Size = New System.Drawing.Size(158, 54)
        Me.GroupBox58.TabIndex = 19
        Me.GroupBox58.TabStop = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox15.TabIndex = 89
        Me.CheckBox15.TabStop = False
        Me.CheckBox15.Text = "Na svojo stran"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'GroupBox59
        '
        Me.GroupBox59.Controls.Add(Me.RadioButton54)
        Me.GroupBox59.Controls.Add(Me.CheckBox16)
        Me.GroupBox59.Controls.Add(Me.RadioButton55)
        Me.GroupBox59.Controls.Add(Me.RadioButton56)
        Me.GroupBox59.Location = New System.Drawing.Point(23, 258)
        Me.GroupBox59.Name = "GroupBox59"
        Me.GroupBox59.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox59.TabIndex = 17
        Me.GroupBox59.TabStop = False
        Me.GroupBox59.Text = "Sort knjižb"
        '
        'RadioButton54
        '
        Me.RadioButton54.AutoSize = True
        Me.RadioButton54.Location = New System.Drawing.Point(11, 68)
        Me.RadioButton54.Name = "RadioButton54"
        Me.RadioButton54.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton54.TabIndex = 89
        Me.RadioButton54.Text = "Saldo"
        Me.RadioButton54.UseVisualStyleBackColor = True
        '
        'CheckBox16
        '
        Me.CheckBox16.AutoSize = True
        Me.CheckBox16.Location = New System.Drawing.Point(10, 91)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox16.TabIndex = 89
        Me.CheckBox16.TabStop = False
        Me.CheckBox16.Text = "Padajoče"
        Me.CheckBox16.UseVisualStyleBackColor = True
        '
        'RadioButton55
        '
        Me.RadioButton55.AutoSize = True
        Me.RadioButton55.Location = New System.Drawing.Point(11, 45)
        Me.RadioButton55.Name = "RadioButton55"
        Me.RadioButton55.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton55.TabIndex = 89
        Me.RadioButton55.Text = "Naziv"
        Me.RadioButton55.UseVisualStyleBackColor = True
        '
        'RadioButton56
        '
        Me.RadioButton56.AutoSize = True
        Me.RadioButton56.Checked = True
        Me.RadioButton56.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton56.Name = "RadioButton56"
        Me.RadioButton56.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton56.TabIndex = 89
        Me.RadioButton56.TabStop = True
        Me.RadioButton56.Text = "Konto"
        Me.RadioButton56.UseVisualStyleBackColor = True
        '
        'GroupBox60
        '
        Me.GroupBox60.Controls.Add(Me.RadioButton57)
        Me.GroupBox60.Controls.Add(Me.RadioButton58)
        Me.GroupBox60.Location = New System.Drawing.Point(165, 266)
        Me.GroupBox60.Name = "GroupBox60"
        Me.GroupBox60.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox60.TabIndex = 16
        Me.GroupBox60.TabStop = False
        Me.GroupBox60.Text = "Postavke"
        '
        'RadioButton57
        '
        Me.RadioButton57.AutoSize = True
        Me.RadioButton57.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton57.Name = "RadioButton57"
        Me.RadioButton57.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton57.TabIndex = 89
        Me.RadioButton57.Text = "Ne"
        Me.RadioButton57.UseVisualStyleBackColor = True
        '
        'RadioButton58
        '
        Me.RadioButton58.AutoSize = True
        Me.RadioButton58.Checked = True
        Me.RadioButton58.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton58.Name = "RadioButton58"
        Me.RadioButton58.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton58.TabIndex = 89
        Me.RadioButton58.TabStop = True
        Me.RadioButton58.Text = "Da"
        Me.RadioButton58.UseVisualStyleBackColor = True
        '
        'GroupBox61
        '
        Me.GroupBox61.Controls.Add(Me.DGcombo27)
        Me.GroupBox61.Controls.Add(Me.DGcombo28)
        Me.GroupBox61.Location = New System.Drawing.Point(23, 169)
        Me.GroupBox61.Name = "GroupBox61"
        Me.GroupBox61.Size = New System.Drawing.Size(473, 83)
        Me.GroupBox61.TabIndex = 15
        Me.GroupBox61.TabStop = False
        Me.GroupBox61.Text = "Stroškovni nosilec"
        '
        'GroupBox62
        '
        Me.GroupBox62.Controls.Add(Me.DGcombo29)
        Me.GroupBox62.Controls.Add(Me.Label59)
        Me.GroupBox62.Controls.Add(Me.Label60)
        Me.GroupBox62.Controls.Add(Me.DGcombo30)
        Me.GroupBox62.Location = New System.Drawing.Point(23, 84)
        Me.GroupBox62.Name = "GroupBox62"
        Me.GroupBox62.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox62.TabIndex = 13
        Me.GroupBox62.TabStop = False
        Me.GroupBox62.Text = "Konto"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(11, 50)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(24, 13)
        Me.Label59.TabIndex = 6
        Me.Label59.Text = "Do:"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(11, 22)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(24, 13)
        Me.Label60.TabIndex = 5
        Me.Label60.Text = "Od:"
        '
        'GroupBox63
        '
        Me.GroupBox63.Controls.Add(Me.CheckBox17)
        Me.GroupBox63.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox63.Name = "GroupBox63"
        Me.GroupBox63.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox63.TabIndex = 6
        Me.GroupBox63.TabStop = False
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox17.TabIndex = 9
        Me.CheckBox17.TabStop = False
        Me.CheckBox17.Text = "Na svojo stran"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'GroupBox64
        '
        Me.GroupBox64.Controls.Add(Me.CheckBox18)
        Me.GroupBox64.Controls.Add(Me.RadioButton59)
        Me.GroupBox64.Controls.Add(Me.RadioButton60)
        Me.GroupBox64.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox64.Name = "GroupBox64"
        Me.GroupBox64.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox64.TabIndex = 4
        Me.GroupBox64.TabStop = False
        Me.GroupBox64.Text = "Sort kartic"
        '
        'CheckBox18
        '
        Me.CheckBox18.AutoSize = True
        Me.CheckBox18.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox18.Name = "CheckBox18"
        Me.CheckBox18.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox18.TabIndex = 9
        Me.CheckBox18.TabStop = False
        Me.CheckBox18.Text = "Padajoče"
        Me.CheckBox18.UseVisualStyleBackColor = True
        '
        'RadioButton59
        '
        Me.RadioButton59.AutoSize = True
        Me.RadioButton59.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton59.Name = "RadioButton59"
        Me.RadioButton59.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton59.TabIndex = 9
        Me.RadioButton59.Text = "Naziv konta"
        Me.RadioButton59.UseVisualStyleBackColor = True
        '
        'RadioButton60
        '
        Me.RadioButton60.AutoSize = True
        Me.RadioButton60.Checked = True
        Me.RadioButton60.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton60.Name = "RadioButton60"
        Me.RadioButton60.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton60.TabIndex = 9
        Me.RadioButton60.TabStop = True
        Me.RadioButton60.Text = "Konto"
        Me.RadioButton60.UseVisualStyleBackColor = True
        '
        'GroupBox65
        '
        Me.GroupBox65.Controls.Add(Me.CheckBox19)
        Me.GroupBox65.Controls.Add(Me.RadioButton61)
        Me.GroupBox65.Controls.Add(Me.RadioButton62)
        Me.GroupBox65.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox65.Name = "GroupBox65"
        Me.GroupBox65.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox65.TabIndex = 3
        Me.GroupBox65.TabStop = False
        Me.GroupBox65.Text = "Sort knjižb"
        '
        'CheckBox19
        '
        Me.CheckBox19.AutoSize = True
        Me.CheckBox19.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox19.Name = "CheckBox19"
        Me.CheckBox19.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox19.TabIndex = 9
        Me.CheckBox19.TabStop = False
        Me.CheckBox19.Text = "Padajoče"
        Me.CheckBox19.UseVisualStyleBackColor = True
        '
        'RadioButton61
        '
        Me.RadioButton61.AutoSize = True
        Me.RadioButton61.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton61.Name = "RadioButton61"
        Me.RadioButton61.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton61.TabIndex = 9
        Me.RadioButton61.Text = "Številka"
        Me.RadioButton61.UseVisualStyleBackColor = True
        '
        'RadioButton62
        '
        Me.RadioButton62.AutoSize = True
        Me.RadioButton62.Checked = True
        Me.RadioButton62.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton62.Name = "RadioButton62"
        Me.RadioButton62.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton62.TabIndex = 9
        Me.RadioButton62.TabStop = True
        Me.RadioButton62.Text = "Datum"
        Me.RadioButton62.UseVisualStyleBackColor = True
        '
        'GroupBox66
        '
        Me.GroupBox66.Controls.Add(Me.RadioButton63)
        Me.GroupBox66.Controls.Add(Me.RadioButton64)
        Me.GroupBox66.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox66.Name = "GroupBox66"
        Me.GroupBox66.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox66.TabIndex = 5
        Me.GroupBox66.TabStop = False
        Me.GroupBox66.Text = "Postavke"
        '
        'RadioButton63
        '
        Me.RadioButton63.AutoSize = True
        Me.RadioButton63.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton63.Name = "RadioButton63"
        Me.RadioButton63.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton63.TabIndex = 9
        Me.RadioButton63.Text = "Ne"
        Me.RadioButton63.UseVisualStyleBackColor = True
        '
        'RadioButton64
        '
        Me.RadioButton64.AutoSize = True
        Me.RadioButton64.Checked = True
        Me.RadioButton64.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton64.Name = "RadioButton64"
        Me.RadioButton64.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton64.TabIndex = 9
        Me.RadioButton64.TabStop = True
        Me.RadioButton64.Text = "Da"
        Me.RadioButton64.UseVisualStyleBackColor = True
        '
        'GroupBox67
        '
        Me.GroupBox67.Controls.Add(Me.DGcombo31)
        Me.GroupBox67.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox67.Name = "GroupBox67"
        Me.GroupBox67.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox67.TabIndex = 2
        Me.GroupBox67.TabStop = False
        Me.GroupBox67.Text = "Stroškovni nosilec"
        '
        'GroupBox68
        '
        Me.GroupBox68.Controls.Add(Me.DGcombo32)
        Me.GroupBox68.Controls.Add(Me.Label61)
        Me.GroupBox68.Controls.Add(Me.Label62)
        Me.GroupBox68.Controls.Add(Me.DGcombo33)
        Me.GroupBox68.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox68.Name = "GroupBox68"
        Me.GroupBox68.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox68.TabIndex = 1
        Me.GroupBox68.TabStop = False
        Me.GroupBox68.Text = "Konto"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(11, 50)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(24, 13)
        Me.Label61.TabIndex = 6
        Me.Label61.Text = "Do:"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(11, 22)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(24, 13)
        Me.Label62.TabIndex = 5
        Me.Label62.Text = "Od:"
        '
        'GroupBox69
        '
        Me.GroupBox69.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox69.Controls.Add(Me.UCdate23)
        Me.GroupBox69.Controls.Add(Me.UCdate24)
        Me.GroupBox69.Controls.Add(Me.Label63)
        Me.GroupBox69.Controls.Add(Me.Label64)
        Me.GroupBox69.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox69.Name = "GroupBox69"
        Me.GroupBox69.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox69.TabIndex = 0
        Me.GroupBox69.TabStop = False
        Me.GroupBox69.Text = "Obdobje"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(131, 22)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(24, 13)
        Me.Label63.TabIndex = 8
        Me.Label63.Text = "Do:"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(6, 22)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(24, 13)
        Me.Label64.TabIndex = 7
        Me.Label64.Text = "Od:"
        '
        'GroupBox70
        '
        Me.GroupBox70.Controls.Add(Me.CheckBox20)
        Me.GroupBox70.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox70.Name = "GroupBox70"
        Me.GroupBox70.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox70.TabIndex = 6
        Me.GroupBox70.TabStop = False
        '
        'CheckBox20
        '
        Me.CheckBox20.AutoSize = True
    End Sub

End Class
