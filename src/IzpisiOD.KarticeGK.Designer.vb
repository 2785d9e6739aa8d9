Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.CheckBox20.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox20.Name = "CheckBox20"
        Me.CheckBox20.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox20.TabIndex = 9
        Me.CheckBox20.TabStop = False
        Me.CheckBox20.Text = "Na svojo stran"
        Me.CheckBox20.UseVisualStyleBackColor = True
        '
        'GroupBox71
        '
        Me.GroupBox71.Controls.Add(Me.CheckBox21)
        Me.GroupBox71.Controls.Add(Me.RadioButton65)
        Me.GroupBox71.Controls.Add(Me.RadioButton66)
        Me.GroupBox71.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox71.Name = "GroupBox71"
        Me.GroupBox71.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox71.TabIndex = 4
        Me.GroupBox71.TabStop = False
        Me.GroupBox71.Text = "Sort kartic"
        '
        'CheckBox21
        '
        Me.CheckBox21.AutoSize = True
        Me.CheckBox21.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox21.Name = "CheckBox21"
        Me.CheckBox21.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox21.TabIndex = 9
        Me.CheckBox21.TabStop = False
        Me.CheckBox21.Text = "Padajoče"
        Me.CheckBox21.UseVisualStyleBackColor = True
        '
        'RadioButton65
        '
        Me.RadioButton65.AutoSize = True
        Me.RadioButton65.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton65.Name = "RadioButton65"
        Me.RadioButton65.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton65.TabIndex = 9
        Me.RadioButton65.Text = "Naziv konta"
        Me.RadioButton65.UseVisualStyleBackColor = True
        '
        'RadioButton66
        '
        Me.RadioButton66.AutoSize = True
        Me.RadioButton66.Checked = True
        Me.RadioButton66.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton66.Name = "RadioButton66"
        Me.RadioButton66.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton66.TabIndex = 9
        Me.RadioButton66.TabStop = True
        Me.RadioButton66.Text = "Konto"
        Me.RadioButton66.UseVisualStyleBackColor = True
        '
        'GroupBox72
        '
        Me.GroupBox72.Controls.Add(Me.CheckBox22)
        Me.GroupBox72.Controls.Add(Me.RadioButton67)
        Me.GroupBox72.Controls.Add(Me.RadioButton68)
        Me.GroupBox72.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox72.Name = "GroupBox72"
        Me.GroupBox72.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox72.TabIndex = 3
        Me.GroupBox72.TabStop = False
        Me.GroupBox72.Text = "Sort knjižb"
        '
        'CheckBox22
        '
        Me.CheckBox22.AutoSize = True
        Me.CheckBox22.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox22.Name = "CheckBox22"
        Me.CheckBox22.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox22.TabIndex = 9
        Me.CheckBox22.TabStop = False
        Me.CheckBox22.Text = "Padajoče"
        Me.CheckBox22.UseVisualStyleBackColor = True
        '
        'RadioButton67
        '
        Me.RadioButton67.AutoSize = True
        Me.RadioButton67.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton67.Name = "RadioButton67"
        Me.RadioButton67.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton67.TabIndex = 9
        Me.RadioButton67.Text = "Številka"
        Me.RadioButton67.UseVisualStyleBackColor = True
        '
        'RadioButton68
        '
        Me.RadioButton68.AutoSize = True
        Me.RadioButton68.Checked = True
        Me.RadioButton68.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton68.Name = "RadioButton68"
        Me.RadioButton68.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton68.TabIndex = 9
        Me.RadioButton68.TabStop = True
        Me.RadioButton68.Text = "Datum"
        Me.RadioButton68.UseVisualStyleBackColor = True
        '
        'GroupBox73
        '
        Me.GroupBox73.Controls.Add(Me.RadioButton69)
        Me.GroupBox73.Controls.Add(Me.RadioButton70)
        Me.GroupBox73.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox73.Name = "GroupBox73"
        Me.GroupBox73.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox73.TabIndex = 5
        Me.GroupBox73.TabStop = False
        Me.GroupBox73.Text = "Postavke"
        '
        'RadioButton69
        '
        Me.RadioButton69.AutoSize = True
        Me.RadioButton69.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton69.Name = "RadioButton69"
        Me.RadioButton69.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton69.TabIndex = 9
        Me.RadioButton69.Text = "Ne"
        Me.RadioButton69.UseVisualStyleBackColor = True
        '
        'RadioButton70
        '
        Me.RadioButton70.AutoSize = True
        Me.RadioButton70.Checked = True
        Me.RadioButton70.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton70.Name = "RadioButton70"
        Me.RadioButton70.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton70.TabIndex = 9
        Me.RadioButton70.TabStop = True
        Me.RadioButton70.Text = "Da"
        Me.RadioButton70.UseVisualStyleBackColor = True
        '
        'GroupBox74
        '
        Me.GroupBox74.Controls.Add(Me.DGcombo34)
        Me.GroupBox74.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox74.Name = "GroupBox74"
        Me.GroupBox74.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox74.TabIndex = 2
        Me.GroupBox74.TabStop = False
        Me.GroupBox74.Text = "Stroškovni nosilec"
        '
        'GroupBox75
        '
        Me.GroupBox75.Controls.Add(Me.DGcombo35)
        Me.GroupBox75.Controls.Add(Me.Label65)
        Me.GroupBox75.Controls.Add(Me.Label66)
        Me.GroupBox75.Controls.Add(Me.DGcombo36)
        Me.GroupBox75.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox75.Name = "GroupBox75"
        Me.GroupBox75.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox75.TabIndex = 1
        Me.GroupBox75.TabStop = False
        Me.GroupBox75.Text = "Konto"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(11, 50)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(24, 13)
        Me.Label65.TabIndex = 6
        Me.Label65.Text = "Do:"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(11, 22)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(24, 13)
        Me.Label66.TabIndex = 5
        Me.Label66.Text = "Od:"
        '
        'GroupBox76
        '
        Me.GroupBox76.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox76.Controls.Add(Me.UCdate25)
        Me.GroupBox76.Controls.Add(Me.UCdate26)
        Me.GroupBox76.Controls.Add(Me.Label67)
        Me.GroupBox76.Controls.Add(Me.Label68)
        Me.GroupBox76.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox76.Name = "GroupBox76"
        Me.GroupBox76.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox76.TabIndex = 0
        Me.GroupBox76.TabStop = False
        Me.GroupBox76.Text = "Obdobje"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(131, 22)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(24, 13)
        Me.Label67.TabIndex = 8
        Me.Label67.Text = "Do:"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(6, 22)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(24, 13)
        Me.Label68.TabIndex = 7
        Me.Label68.Text = "Od:"
        '
        'GroupBox77
        '
        Me.GroupBox77.Controls.Add(Me.CheckBox23)
        Me.GroupBox77.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox77.Name = "GroupBox77"
        Me.GroupBox77.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox77.TabIndex = 6
        Me.GroupBox77.TabStop = False
        '
        'CheckBox23
        '
        Me.CheckBox23.AutoSize = True
        Me.CheckBox23.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox23.Name = "CheckBox23"
        Me.CheckBox23.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox23.TabIndex = 9
        Me.CheckBox23.TabStop = False
        Me.CheckBox23.Text = "Na svojo stran"
        Me.CheckBox23.UseVisualStyleBackColor = True
        '
        'GroupBox78
        '
        Me.GroupBox78.Controls.Add(Me.CheckBox24)
        Me.GroupBox78.Controls.Add(Me.RadioButton71)
        Me.GroupBox78.Controls.Add(Me.RadioButton72)
        Me.GroupBox78.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox78.Name = "GroupBox78"
        Me.GroupBox78.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox78.TabIndex = 4
        Me.GroupBox78.TabStop = False
        Me.GroupBox78.Text = "Sort kartic"
        '
        'CheckBox24
        '
        Me.CheckBox24.AutoSize = True
        Me.CheckBox24.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox24.Name = "CheckBox24"
        Me.CheckBox24.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox24.TabIndex = 9
        Me.CheckBox24.TabStop = False
        Me.CheckBox24.Text = "Padajoče"
        Me.CheckBox24.UseVisualStyleBackColor = True
        '
        'RadioButton71
        '
        Me.RadioButton71.AutoSize = True
        Me.RadioButton71.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton71.Name = "RadioButton71"
        Me.RadioButton71.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton71.TabIndex = 9
        Me.RadioButton71.Text = "Naziv konta"
        Me.RadioButton71.UseVisualStyleBackColor = True
        '
        'RadioButton72
        '
        Me.RadioButton72.AutoSize = True
        Me.RadioButton72.Checked = True
        Me.RadioButton72.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton72.Name = "RadioButton72"
        Me.RadioButton72.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton72.TabIndex = 9
        Me.RadioButton72.TabStop = True
        Me.RadioButton72.Text = "Konto"
        Me.RadioButton72.UseVisualStyleBackColor = True
        '
        'GroupBox79
        '
        Me.GroupBox79.Controls.Add(Me.CheckBox25)
        Me.GroupBox79.Controls.Add(Me.RadioButton73)
        Me.GroupBox79.Controls.Add(Me.RadioButton74)
        Me.GroupBox79.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox79.Name = "GroupBox79"
        Me.GroupBox79.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox79.TabIndex = 3
        Me.GroupBox79.TabStop = False
        Me.GroupBox79.Text = "Sort knjižb"
        '
        'CheckBox25
        '
        Me.CheckBox25.AutoSize = True
        Me.CheckBox25.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox25.Name = "CheckBox25"
        Me.CheckBox25.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox25.TabIndex = 9
        Me.CheckBox25.TabStop = False
        Me.CheckBox25.Text = "Padajoče"
        Me.CheckBox25.UseVisualStyleBackColor = True
        '
        'RadioButton73
        '
        Me.RadioButton73.AutoSize = True
        Me.RadioButton73.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton73.Name = "RadioButton73"
        Me.RadioButton73.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton73.TabIndex = 9
        Me.RadioButton73.Text = "Številka"
        Me.RadioButton73.UseVisualStyleBackColor = True
        '
        'RadioButton74
        '
        Me.RadioButton74.AutoSize = True
        Me.RadioButton74.Checked = True
        Me.RadioButton74.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton74.Name = "RadioButton74"
        Me.RadioButton74.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton74.TabIndex = 9
        Me.RadioButton74.TabStop = True
        Me.RadioButton74.Text = "Datum"
        Me.RadioButton74.UseVisualStyleBackColor = True
        '
        'GroupBox80
        '
        Me.GroupBox80.Controls.Add(Me.RadioButton75)
        Me.GroupBox80.Controls.Add(Me.RadioButton76)
        Me.GroupBox80.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox80.Name = "GroupBox80"
        Me.GroupBox80.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox80.TabIndex = 5
        Me.GroupBox80.TabStop = False
        Me.GroupBox80.Text = "Postavke"
        '
        'RadioButton75
        '
        Me.RadioButton75.AutoSize = True
        Me.RadioButton75.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton75.Name = "RadioButton75"
        Me.RadioButton75.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton75.TabIndex = 9
        Me.RadioButton75.Text = "Ne"
        Me.RadioButton75.UseVisualStyleBackColor = True
        '
        'RadioButton76
        '
        Me.RadioButton76.AutoSize = True
        Me.RadioButton76.Checked = True
        Me.RadioButton76.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton76.Name = "RadioButton76"
        Me.RadioButton76.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton76.TabIndex = 9
        Me.RadioButton76.TabStop = True
        Me.RadioButton76.Text = "Da"
        Me.RadioButton76.UseVisualStyleBackColor = True
        '
        'GroupBox81
        '
        Me.GroupBox81.Controls.Add(Me.DGcombo37)
        Me.GroupBox81.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox81.Name = "GroupBox81"
        Me.GroupBox81.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox81.TabIndex = 2
        Me.GroupBox81.TabStop = False
        Me.GroupBox81.Text = "Stroškovni nosilec"
        '
        'GroupBox82
        '
        Me.GroupBox82.Controls.Add(Me.DGcombo38)
        Me.GroupBox82.Controls.Add(Me.Label69)
        Me.GroupBox82.Controls.Add(Me.Label70)
        Me.GroupBox82.Controls.Add(Me.DGcombo39)
        Me.GroupBox82.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox82.Name = "GroupBox82"
        Me.GroupBox82.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox82.TabIndex = 1
        Me.GroupBox82.TabStop = False
        Me.GroupBox82.Text = "Konto"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(11, 50)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(24, 13)
        Me.Label69.TabIndex = 6
        Me.Label69.Text = "Do:"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(11, 22)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(24, 13)
        Me.Label70.TabIndex = 5
        Me.Label70.Text = "Od:"
        '
        'GroupBox83
        '
        Me.GroupBox83.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox83.Controls.Add(Me.UCdate27)
        Me.GroupBox83.Controls.Add(Me.UCdate28)
        Me.GroupBox83.Controls.Add(Me.Label71)
        Me.GroupBox83.Controls.Add(Me.Label72)
        Me.GroupBox83.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox83.Name = "GroupBox83"
        Me.GroupBox83.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox83.TabIndex = 0
        Me.GroupBox83.TabStop = False
        Me.GroupBox83.Text = "Obdobje"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(131, 22)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(24, 13)
        Me.Label71.TabIndex = 8
        Me.Label71.Text = "Do:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Location = New System.Drawing.Point(6, 22)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(24, 13)
        Me.Label72.TabIndex = 7
        Me.Label72.Text = "Od:"
        '
        'GroupBox84
        '
        Me.GroupBox84.Controls.Add(Me.CheckBox26)
        Me.GroupBox84.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox84.Name = "GroupBox84"
        Me.GroupBox84.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox84.TabIndex = 6
        Me.GroupBox84.TabStop = False
        '
        'CheckBox26
        '
        Me.CheckBox26.AutoSize = True
        Me.CheckBox26.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox26.Name = "CheckBox26"
        Me.CheckBox26.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox26.TabIndex = 9
        Me.CheckBox26.TabStop = False
        Me.CheckBox26.Text = "Na svojo stran"
        Me.CheckBox26.UseVisualStyleBackColor = True
        '
        'GroupBox85
        '
        Me.GroupBox85.Controls.Add(Me.CheckBox27)
        Me.GroupBox85.Controls.Add(Me.RadioButton77)
        Me.GroupBox85.Controls.Add(Me.RadioButton78)
        Me.GroupBox85.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox85.Name = "GroupBox85"
        Me.GroupBox85.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox85.TabIndex = 4
        Me.GroupBox85.TabStop = False
        Me.GroupBox85.Text = "Sort kartic"
        '
        'CheckBox27
        '
        Me.CheckBox27.AutoSize = True
        Me.CheckBox27.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox27.Name = "CheckBox27"
        Me.CheckBox27.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox27.TabIndex = 9
        Me.CheckBox27.TabStop = False
        Me.CheckBox27.Text = "Padajoče"
        Me.CheckBox27.UseVisualStyleBackColor = True
        '
        'RadioButton77
        '
        Me.RadioButton77.AutoSize = True
        Me.RadioButton77.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton77.Name = "RadioButton77"
        Me.RadioButton77.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton77.TabIndex = 9
        Me.RadioButton77.Text = "Naziv konta"
        Me.RadioButton77.UseVisualStyleBackColor = True
        '
        'RadioButton78
        '
        Me.RadioButton78.AutoSize = True
        Me.RadioButton78.Checked = True
        Me.RadioButton78.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton78.Name = "RadioButton78"
        Me.RadioButton78.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton78.TabIndex = 9
        Me.RadioButton78.TabStop = True
        Me.RadioButton78.Text = "Konto"
        Me.RadioButton78.UseVisualStyleBackColor = True
        '
        'GroupBox86
        '
        Me.GroupBox86.Controls.Add(Me.CheckBox28)
        Me.GroupBox86.Controls.Add(Me.RadioButton79)
        Me.GroupBox86.Controls.Add(Me.RadioButton80)
        Me.GroupBox86.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox86.Name = "GroupBox86"
        Me.GroupBox86.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox86.TabIndex = 3
        Me.GroupBox86.TabStop = False
        Me.GroupBox86.Text = "Sort knjižb"
        '
        'CheckBox28
        '
        Me.CheckBox28.AutoSize = True
        Me.CheckBox28.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox28.Name = "CheckBox28"
        Me.CheckBox28.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox28.TabIndex = 9
        Me.CheckBox28.TabStop = False
        Me.CheckBox28.Text = "Padajoče"
        Me.CheckBox28.UseVisualStyleBackColor = True
        '
        'RadioButton79
        '
        Me.RadioButton79.AutoSize = True
        Me.RadioButton79.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton79.Name = "RadioButton79"
        Me.RadioButton79.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton79.TabIndex = 9
        Me.RadioButton79.Text = "Številka"
        Me.RadioButton79.UseVisualStyleBackColor = True
        '
        'RadioButton80
        '
        Me.RadioButton80.AutoSize = True
        Me.RadioButton80.Checked = True
        Me.RadioButton80.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton80.Name = "RadioButton80"
        Me.RadioButton80.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton80.TabIndex = 9
        Me.RadioButton80.TabStop = True
        Me.RadioButton80.Text = "Datum"
        Me.RadioButton80.UseVisualStyleBackColor = True
        '
        'GroupBox87
        '
        Me.GroupBox87.Controls.Add(Me.RadioButton81)
        Me.GroupBox87.Controls.Add(Me.RadioButton82)
        Me.GroupBox87.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox87.Name = "GroupBox87"
        Me.GroupBox87.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox87.TabIndex = 5
        Me.GroupBox87.TabStop = False
        Me.GroupBox87.Text = "Postavke"
        '
        'RadioButton81
        '
        Me.RadioButton81.AutoSize = True
        Me.RadioButton81.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton81.Name = "RadioButton81"
        Me.RadioButton81.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton81.TabIndex = 9
        Me.RadioButton81.Text = "Ne"
        Me.RadioButton81.UseVisualStyleBackColor = True
        '
        'RadioButton82
        '
        Me.RadioButton82.AutoSize = True
        Me.RadioButton82.Checked = True
        Me.RadioButton82.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton82.Name = "RadioButton82"
        Me.RadioButton82.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton82.TabIndex = 9
        Me.RadioButton82.TabStop = True
        Me.RadioButton82.Text = "Da"
        Me.RadioButton82.UseVisualStyleBackColor = True
        '
        'GroupBox88
        '
        Me.GroupBox88.Controls.Add(Me.DGcombo40)
        Me.GroupBox88.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox88.Name = "GroupBox88"
        Me.GroupBox88.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox88.TabIndex = 2
        Me.GroupBox88.TabStop = False
        Me.GroupBox88.Text = "Stroškovni nosilec"
        '
        'GroupBox89
        '
        Me.GroupBox89.Controls.Add(Me.DGcombo41)
        Me.GroupBox89.Controls.Add(Me.Label73)
        Me.GroupBox89.Controls.Add(Me.Label74)
        Me.GroupBox89.Controls.Add(Me.DGcombo42)
        Me.GroupBox89.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox89.Name = "GroupBox89"
        Me.GroupBox89.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox89.TabIndex = 1
        Me.GroupBox89.TabStop = False
        Me.GroupBox89.Text = "Konto"
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(11, 50)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(24, 13)
        Me.Label73.TabIndex = 6
        Me.Label73.Text = "Do:"
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(11, 22)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(24, 13)
        Me.Label74.TabIndex = 5
        Me.Label74.Text = "Od:"
        '
        'GroupBox90
        '
        Me.GroupBox90.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox90.Controls.Add(Me.UCdate29)
        Me.GroupBox90.Controls.Add(Me.UCdate30)
        Me.GroupBox90.Controls.Add(Me.Label75)
        Me.GroupBox90.Controls.Add(Me.Label76)
        Me.GroupBox90.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox90.Name = "GroupBox90"
        Me.GroupBox90.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox90.TabIndex = 0
        Me.GroupBox90.TabStop = False
        Me.GroupBox90.Text = "Obdobje"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(131, 22)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(24, 13)
        Me.Label75.TabIndex = 8
        Me.Label75.Text = "Do:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(6, 22)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(24, 13)
        Me.Label76.TabIndex = 7
        Me.Label76.Text = "Od:"
        '
        'TabPage11
        '
        Me.TabPage11.AutoScroll = True
        Me.TabPage11.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage11.Controls.Add(Me.GroupBox91)
        Me.TabPage11.Controls.Add(Me.GroupBox92)
        Me.TabPage11.Controls.Add(Me.GroupBox93)
        Me.TabPage11.Controls.Add(Me.GroupBox94)
        Me.TabPage11.Controls.Add(Me.GroupBox95)
        Me.TabPage11.Controls.Add(Me.GroupBox96)
        Me.TabPage11.Controls.Add(Me.GroupBox97)
        Me.TabPage11.Location = New System.Drawing.Point(4, 22)
        Me.TabPage11.Name = "TabPage11"
        Me.TabPage11.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage11.Size = New System.Drawing.Size(565, 397)
        Me.TabPage11.TabIndex = 0
        Me.TabPage11.Text = " Kartica"
        '
        'GroupBox91
        '
        Me.GroupBox91.Controls.Add(Me.CheckBox29)
        Me.GroupBox91.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox91.Name = "GroupBox91"
        Me.GroupBox91.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox91.TabIndex = 6
        Me.GroupBox91.TabStop = False
        '
        'CheckBox29
        '
        Me.CheckBox29.AutoSize = True
        Me.CheckBox29.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox29.Name = "CheckBox29"
        Me.CheckBox29.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox29.TabIndex = 9
        Me.CheckBox29.TabStop = False
        Me.CheckBox29.Text = "Na svojo stran"
        Me.CheckBox29.UseVisualStyleBackColor = True
        '
        'GroupBox92
        '
        Me.GroupBox92.Controls.Add(Me.CheckBox30)
        Me.GroupBox92.Controls.Add(Me.RadioButton83)
        Me.GroupBox92.Controls.Add(Me.RadioButton84)
        Me.GroupBox92.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox92.Name = "GroupBox92"
        Me.GroupBox92.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox92.TabIndex = 4
        Me.GroupBox92.TabStop = False
        Me.GroupBox92.Text = "Sort kartic"
        '
        'CheckBox30
        '
        Me.CheckBox30.AutoSize = True
        Me.CheckBox30.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox30.Name = "CheckBox30"
        Me.CheckBox30.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox30.TabIndex = 9
        Me.CheckBox30.TabStop = False
        Me.CheckBox30.Text = "Padajoče"
        Me.CheckBox30.UseVisualStyleBackColor = True
        '
        'RadioButton83
        '
        Me.RadioButton83.AutoSize = True
        Me.RadioButton83.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton83.Name = "RadioButton83"
        Me.RadioButton83.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton83.TabIndex = 9
        Me.RadioButton83.Text = "Naziv konta"
        Me.RadioButton83.UseVisualStyleBackColor = True
        '
        'RadioButton84
        '
        Me.RadioButton84.AutoSize = True
        Me.RadioButton84.Checked = True
        Me.RadioButton84.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton84.Name = "RadioButton84"
        Me.RadioButton84.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton84.TabIndex = 9
        Me.RadioButton84.TabStop = True
        Me.RadioButton84.Text = "Konto"
        Me.RadioButton84.UseVisualStyleBackColor = True
        '
        'GroupBox93
        '
        Me.GroupBox93.Controls.Add(Me.CheckBox31)
        Me.GroupBox93.Controls.Add(Me.RadioButton85)
        Me.GroupBox93.Controls.Add(Me.RadioButton86)
        Me.GroupBox93.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox93.Name = "GroupBox93"
        Me.GroupBox93.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox93.TabIndex = 3
        Me.GroupBox93.TabStop = False
        Me.GroupBox93.Text = "Sort knjižb"
        '
        'CheckBox31
        '
        Me.CheckBox31.AutoSize = True
        Me.CheckBox31.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox31.Name = "CheckBox31"
        Me.CheckBox31.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox31.TabIndex = 9
        Me.CheckBox31.TabStop = False
        Me.CheckBox31.Text = "Padajoče"
        Me.CheckBox31.UseVisualStyleBackColor = True
        '
        'RadioButton85
        '
        Me.RadioButton85.AutoSize = True
        Me.RadioButton85.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton85.Name = "RadioButton85"
        Me.RadioButton85.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton85.TabIndex = 9
        Me.RadioButton85.Text = "Številka"
        Me.RadioButton85.UseVisualStyleBackColor = True
        '
        'RadioButton86
        '
        Me.RadioButton86.AutoSize = True
        Me.RadioButton86.Checked = True
        Me.RadioButton86.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton86.Name = "RadioButton86"
        Me.RadioButton86.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton86.TabIndex = 9
        Me.RadioButton86.TabStop = True
        Me.RadioButton86.Text = "Datum"
        Me.RadioButton86.UseVisualStyleBackColor = True
        '
        'GroupBox94
        '
        Me.GroupBox94.Controls.Add(Me.RadioButton87)
        Me.GroupBox94.Controls.Add(Me.RadioButton88)
        Me.GroupBox94.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox94.Name = "GroupBox94"
        Me.GroupBox94.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox94.TabIndex = 5
        Me.GroupBox94.TabStop = False
        Me.GroupBox94.Text = "Postavke"
        '
        'RadioButton87
        '
        Me.RadioButton87.AutoSize = True
        Me.RadioButton87.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton87.Name = "RadioButton87"
        Me.RadioButton87.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton87.TabIndex = 9
        Me.RadioButton87.Text = "Ne"
        Me.RadioButton87.UseVisualStyleBackColor = True
        '
        'RadioButton88
        '
        Me.RadioButton88.AutoSize = True
        Me.RadioButton88.Checked = True
        Me.RadioButton88.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton88.Name = "RadioButton88"
        Me.RadioButton88.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton88.TabIndex = 9
        Me.RadioButton88.TabStop = True
        Me.RadioButton88.Text = "Da"
        Me.RadioButton88.UseVisualStyleBackColor = True
        '
        'GroupBox95
        '
        Me.GroupBox95.Controls.Add(Me.DGcombo43)
        Me.GroupBox95.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox95.Name = "GroupBox95"
        Me.GroupBox95.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox95.TabIndex = 2
        Me.GroupBox95.TabStop = False
        Me.GroupBox95.Text = "Stroškovni nosilec"
        '
        'GroupBox96
        '
        Me.GroupBox96.Controls.Add(Me.DGcombo44)
        Me.GroupBox96.Controls.Add(Me.Label77)
        Me.GroupBox96.Controls.Add(Me.Label78)
        Me.GroupBox96.Controls.Add(Me.DGcombo45)
        Me.GroupBox96.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox96.Name = "GroupBox96"
        Me.GroupBox96.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox96.TabIndex = 1
        Me.GroupBox96.TabStop = False
        Me.GroupBox96.Text = "Konto"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(11, 50)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(24, 13)
        Me.Label77.TabIndex = 6
        Me.Label77.Text = "Do:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(11, 22)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(24, 13)
        Me.Label78.TabIndex = 5
        Me.Label78.Text = "Od:"
        '
        'GroupBox97
        '
        Me.GroupBox97.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox97.Controls.Add(Me.UCdate31)
        Me.GroupBox97.Controls.Add(Me.UCdate32)
        Me.GroupBox97.Controls.Add(Me.Label79)
        Me.GroupBox97.Controls.Add(Me.Label80)
        Me.GroupBox97.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox97.Name = "GroupBox97"
        Me.GroupBox97.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox97.TabIndex = 0
        Me.GroupBox97.TabStop = False
        Me.GroupBox97.Text = "Obdobje"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(131, 22)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(24, 13)
        Me.Label79.TabIndex = 8
        Me.Label79.Text = "Do:"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(6, 22)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(24, 13)
        Me.Label80.TabIndex = 7
        Me.Label80.Text = "Od:"
        '
        'TabPage12
        '
        Me.TabPage12.AutoScroll = True
        Me.TabPage12.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage12.Controls.Add(Me.GroupBox98)
        Me.TabPage12.Controls.Add(Me.GroupBox99)
        Me.TabPage12.Controls.Add(Me.GroupBox100)
        Me.TabPage12.Controls.Add(Me.GroupBox101)
        Me.TabPage12.Controls.Add(Me.GroupBox102)
        Me.TabPage12.Controls.Add(Me.GroupBox103)
        Me.TabPage12.Location = New System.Drawing.Point(4, 22)
        Me.TabPage12.Name = "TabPage12"
        Me.TabPage12.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage12.Size = New System.Drawing.Size(565, 397)
        Me.TabPage12.TabIndex = 1
        Me.TabPage12.Text = "Bilanca"
        '
        'GroupBox98
        '
        Me.GroupBox98.Controls.Add(Me.UCdate33)
        Me.GroupBox98.Controls.Add(Me.UCdate34)
        Me.GroupBox98.Controls.Add(Me.Label81)
        Me.GroupBox98.Controls.Add(Me.Label82)
        Me.GroupBox98.Location = New System.Drawing.Point(23, 27)
        Me.GroupBox98.Name = "GroupBox98"
        Me.GroupBox98.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox98.TabIndex = 8
        Me.GroupBox98.TabStop = False
        Me.GroupBox98.Text = "Obdobje"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(131, 22)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(24, 13)
        Me.Label81.TabIndex = 8
        Me.Label81.Text = "Do:"
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(6, 22)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(24, 13)
        Me.Label82.TabIndex = 7
        Me.Label82.Text = "Od:"
        '
        'GroupBox99
        '
        Me.GroupBox99.Controls.Add(Me.TextBox3)
        Me.GroupBox99.Location = New System.Drawing.Point(315, 259)
        Me.GroupBox99.Name = "GroupBox99"
        Me.GroupBox99.Size = New System.Drawing.Size(70, 57)
        Me.GroupBox99.TabIndex = 14
        Me.GroupBox99.TabStop = False
        Me.GroupBox99.Text = "Sektor"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(6, 22)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(53, 20)
        Me.TextBox3.TabIndex = 26
        Me.TextBox3.Tag = "Sektor"
        '
        'GroupBox100
        '
        Me.GroupBox100.Controls.Add(Me.RadioButton89)
        Me.GroupBox100.Controls.Add(Me.RadioButton90)
        Me.GroupBox100.Controls.Add(Me.RadioButton91)
        Me.GroupBox100.Location = New System.Drawing.Point(23, 259)
        Me.GroupBox100.Name = "GroupBox100"
        Me.GroupBox100.Size = New System.Drawing.Size(286, 59)
        Me.GroupBox100.TabIndex = 13
        Me.GroupBox100.TabStop = False
        Me.GroupBox100.Text = "Vsebina bilance"
        '
        'RadioButton89
        '
        Me.RadioButton89.AutoSize = True
        Me.RadioButton89.Location = New System.Drawing.Point(194, 22)
        Me.RadioButton89.Name = "RadioButton89"
        Me.RadioButton89.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton89.TabIndex = 29
        Me.RadioButton89.Tag = "Razredi"
        Me.RadioButton89.Text = "RadioButton89"
        Me.RadioButton89.UseVisualStyleBackColor = True
        '
        'RadioButton90
        '
        Me.RadioButton90.AutoSize = True
        Me.RadioButton90.Location = New System.Drawing.Point(106, 22)
        Me.RadioButton90.Name = "RadioButton90"
        Me.RadioButton90.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton90.TabIndex = 29
        Me.RadioButton90.Tag = "Sintetika"
        Me.RadioButton90.Text = "RadioButton90"
        Me.RadioButton90.UseVisualStyleBackColor = True
        '
        'RadioButton91
        '
        Me.RadioButton91.AutoSize = True
        Me.RadioButton91.Checked = True
        Me.RadioButton91.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton91.Name = "RadioButton91"
        Me.RadioButton91.Size = New System.Drawing.Size(96, 17)
        Me.RadioButton91.TabIndex = 29
        Me.RadioButton91.TabStop = True
        Me.RadioButton91.Tag = "Analitika"
        Me.RadioButton91.Text = "RadioButton91"
        Me.RadioButton91.UseVisualStyleBackColor = True
        '
        'GroupBox101
        '
        Me.GroupBox101.Controls.Add(Me.DGcombo46)
        Me.GroupBox101.Location = New System.Drawing.Point(23, 185)
        Me.GroupBox101.Name = "GroupBox101"
        Me.GroupBox101.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox101.TabIndex = 12
        Me.GroupBox101.TabStop = False
        Me.GroupBox101.Text = "Stroškovni nosilec"
        '
        'GroupBox102
        '
        Me.GroupBox102.Controls.Add(Me.DGcombo47)
        Me.GroupBox102.Controls.Add(Me.Label83)
        Me.GroupBox102.Controls.Add(Me.Label84)
        Me.GroupBox102.Controls.Add(Me.DGcombo48)
        Me.GroupBox102.Location = New System.Drawing.Point(23, 90)
        Me.GroupBox102.Name = "GroupBox102"
        Me.GroupBox102.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox102.TabIndex = 11
        Me.GroupBox102.TabStop = False
        Me.GroupBox102.Text = "Konto"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(11, 50)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(24, 13)
        Me.Label83.TabIndex = 6
        Me.Label83.Text = "Do:"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(11, 22)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(24, 13)
        Me.Label84.TabIndex = 5
        Me.Label84.Text = "Od:"
        '
        'GroupBox103
        '
        Me.GroupBox103.Controls.Add(Me.UCdate35)
        Me.GroupBox103.Location = New System.Drawing.Point(294, 27)
        Me.GroupBox103.Name = "GroupBox103"
        Me.GroupBox103.Size = New System.Drawing.Size(136, 57)
        Me.GroupBox103.TabIndex = 9
        Me.GroupBox103.TabStop = False
        Me.GroupBox103.Text = "Začetno stanje na dan "
        '
        'TabPage13
        '
        Me.TabPage13.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage13.Controls.Add(Me.GroupBox104)
        Me.TabPage13.Controls.Add(Me.GroupBox105)
        Me.TabPage13.Controls.Add(Me.GroupBox106)
        Me.TabPage13.Controls.Add(Me.GroupBox107)
        Me.TabPage13.Controls.Add(Me.GroupBox108)
        Me.TabPage13.Controls.Add(Me.GroupBox109)
        Me.TabPage13.Location = New System.Drawing.Point(4, 22)
        Me.TabPage13.Name = "TabPage13"
        Me.TabPage13.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage13.Size = New System.Drawing.Size(565, 397)
        Me.TabPage13.TabIndex = 2
        Me.TabPage13.Text = "Dnevnik knjižb"
        '
        'GroupBox104
        '
        Me.GroupBox104.Controls.Add(Me.RadioButton92)
        Me.GroupBox104.Controls.Add(Me.RadioButton93)
        Me.GroupBox104.Location = New System.Drawing.Point(154, 311)
        Me.GroupBox104.Name = "GroupBox104"
        Me.GroupBox104.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox104.TabIndex = 16
        Me.GroupBox104.TabStop = False
        Me.GroupBox104.Text = "Glede na Datum "
        '
        'RadioButton92
        '
        Me.RadioButton92.AutoSize = True
        Me.RadioButton92.Location = New System.Drawing.Point(62, 22)
        Me.RadioButton92.Name = "RadioButton92"
        Me.RadioButton92.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton92.TabIndex = 49
        Me.RadioButton92.Text = "Datum knjiženja"
        Me.RadioButton92.UseVisualStyleBackColor = True
        '
        'RadioButton93
        '
        Me.RadioButton93.AutoSize = True
        Me.RadioButton93.Checked = True
        Me.RadioButton93.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton93.Name = "RadioButton93"
        Me.RadioButton93.Size = New System.Drawing.Size(42, 17)
        Me.RadioButton93.TabIndex = 49
        Me.RadioButton93.TabStop = True
        Me.RadioButton93.Text = "Dur"
        Me.RadioButton93.UseVisualStyleBackColor = True
        '
        'GroupBox105
        '
        Me.GroupBox105.Controls.Add(Me.UCdate36)
        Me.GroupBox105.Controls.Add(Me.UCdate37)
        Me.GroupBox105.Controls.Add(Me.Label85)
        Me.GroupBox105.Controls.Add(Me.Label86)
        Me.GroupBox105.Location = New System.Drawing.Point(23, 24)
        Me.GroupBox105.Name = "GroupBox105"
        Me.GroupBox105.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox105.TabIndex = 9
        Me.GroupBox105.TabStop = False
        Me.GroupBox105.Text = "Obdobje"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(131, 22)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(24, 13)
        Me.Label85.TabIndex = 8
        Me.Label85.Text = "Do:"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(6, 22)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(24, 13)
        Me.Label86.TabIndex = 7
        Me.Label86.Text = "Od:"
        '
        'GroupBox106
        '
        Me.GroupBox106.Controls.Add(Me.CheckBox32)
        Me.GroupBox106.Controls.Add(Me.RadioButton94)
        Me.GroupBox106.Controls.Add(Me.RadioButton95)
        Me.GroupBox106.Location = New System.Drawing.Point(360, 251)
        Me.GroupBox106.Name = "GroupBox106"
        Me.GroupBox106.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox106.TabIndex = 15
        Me.GroupBox106.TabStop = False
        Me.GroupBox106.Text = "Sort knjižb"
        '
        'CheckBox32
        '
        Me.CheckBox32.AutoSize = True
        Me.CheckBox32.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox32.Name = "CheckBox32"
        Me.CheckBox32.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox32.TabIndex = 49
        Me.CheckBox32.TabStop = False
        Me.CheckBox32.Text = "Padajoče"
        Me.CheckBox32.UseVisualStyleBackColor = True
        '
        'RadioButton94
        '
        Me.RadioButton94.AutoSize = True
        Me.RadioButton94.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton94.Name = "RadioButton94"
        Me.RadioButton94.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton94.TabIndex = 49
        Me.RadioButton94.Text = "Konto"
        Me.RadioButton94.UseVisualStyleBackColor = True
        '
        'RadioButton95
        '
        Me.RadioButton95.AutoSize = True
        Me.RadioButton95.Checked = True
        Me.RadioButton95.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton95.Name = "RadioButton95"
        Me.RadioButton95.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton95.TabIndex = 49
        Me.RadioButton95.TabStop = True
        Me.RadioButton95.Text = "Datum"
        Me.RadioButton95.UseVisualStyleBackColor = True
        '
        'GroupBox107
        '
        Me.GroupBox107.Controls.Add(Me.RadioButton96)
        Me.GroupBox107.Controls.Add(Me.RadioButton97)
        Me.GroupBox107.Location = New System.Drawing.Point(154, 251)
        Me.GroupBox107.Name = "GroupBox107"
        Me.GroupBox107.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox107.TabIndex = 14
        Me.GroupBox107.TabStop = False
        Me.GroupBox107.Text = "Postavke"
        '
        'RadioButton96
        '
        Me.RadioButton96.AutoSize = True
        Me.RadioButton96.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton96.Name = "RadioButton96"
        Me.RadioButton96.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton96.TabIndex = 49
        Me.RadioButton96.Text = "Ne"
        Me.RadioButton96.UseVisualStyleBackColor = True
        '
        'RadioButton97
        '
        Me.RadioButton97.AutoSize = True
        Me.RadioButton97.Checked = True
        Me.RadioButton97.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton97.Name = "RadioButton97"
        Me.RadioButton97.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton97.TabIndex = 49
        Me.RadioButton97.TabStop = True
        Me.RadioButton97.Text = "Da"
        Me.RadioButton97.UseVisualStyleBackColor = True
        '
        'GroupBox108
        '
        Me.GroupBox108.Controls.Add(Me.DGcombo49)
        Me.GroupBox108.Location = New System.Drawing.Point(23, 193)
        Me.GroupBox108.Name = "GroupBox108"
        Me.GroupBox108.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox108.TabIndex = 13
        Me.GroupBox108.TabStop = False
        Me.GroupBox108.Text = "Stroškovni nosilec"
        '
        'GroupBox109
        '
        Me.GroupBox109.Controls.Add(Me.DGcombo50)
        Me.GroupBox109.Controls.Add(Me.Label87)
        Me.GroupBox109.Controls.Add(Me.Label88)
        Me.GroupBox109.Controls.Add(Me.DGcombo51)
        Me.GroupBox109.Location = New System.Drawing.Point(23, 96)
        Me.GroupBox109.Name = "GroupBox109"
        Me.GroupBox109.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox109.TabIndex = 11
        Me.GroupBox109.TabStop = False
        Me.GroupBox109.Text = "Konto"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(11, 50)
        Me.Label87.Name = "Label87"
    End Sub
End Class
