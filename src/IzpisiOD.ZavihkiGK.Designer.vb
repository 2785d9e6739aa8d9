Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'Panel9
        '
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(3, 3)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(641, 397)
        Me.Panel9.TabIndex = 6
        '
        'GroupBox175
        '
        Me.GroupBox175.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox175.Controls.Add(Me.StevilkapaketaDPZ)
        Me.GroupBox175.Controls.Add(Me.Label162)
        Me.GroupBox175.Controls.Add(Me.Label164)
        Me.GroupBox175.Controls.Add(Me.imeDPZ)
        Me.GroupBox175.Controls.Add(Me.gumbpripraviDPZ)
        Me.GroupBox175.Location = New System.Drawing.Point(13, 70)
        Me.GroupBox175.Name = "GroupBox175"
        Me.GroupBox175.Size = New System.Drawing.Size(555, 67)
        Me.GroupBox175.TabIndex = 2
        Me.GroupBox175.TabStop = False
        Me.GroupBox175.Text = "Priprava elektronskih podatkov za pokojninsko družbo"
        '
        'StevilkapaketaDPZ
        '
        Me.StevilkapaketaDPZ.Location = New System.Drawing.Point(377, 24)
        Me.StevilkapaketaDPZ.Name = "StevilkapaketaDPZ"
        Me.StevilkapaketaDPZ.Size = New System.Drawing.Size(50, 20)
        Me.StevilkapaketaDPZ.TabIndex = 1
        '
        'Label162
        '
        Me.Label162.AutoSize = True
        Me.Label162.Location = New System.Drawing.Point(292, 26)
        Me.Label162.Name = "Label162"
        Me.Label162.Size = New System.Drawing.Size(84, 13)
        Me.Label162.TabIndex = 97
        Me.Label162.Text = "Številka paketa:"
        '
        'Label164
        '
        Me.Label164.AutoSize = True
        Me.Label164.Location = New System.Drawing.Point(5, 26)
        Me.Label164.Name = "Label164"
        Me.Label164.Size = New System.Drawing.Size(72, 13)
        Me.Label164.TabIndex = 94
        Me.Label164.Text = "Ime datoteke:"
        '
        'imeDPZ
        '
        Me.imeDPZ.Location = New System.Drawing.Point(77, 23)
        Me.imeDPZ.Name = "imeDPZ"
        Me.imeDPZ.Size = New System.Drawing.Size(202, 20)
        Me.imeDPZ.TabIndex = 0
        '
        'gumbpripraviDPZ
        '
        Me.gumbpripraviDPZ.Location = New System.Drawing.Point(439, 20)
        Me.gumbpripraviDPZ.Name = "gumbpripraviDPZ"
        Me.gumbpripraviDPZ.Size = New System.Drawing.Size(110, 37)
        Me.gumbpripraviDPZ.TabIndex = 2
        Me.gumbpripraviDPZ.Text = "PRIPRAVI DATOTEKO DPZ"
        Me.gumbpripraviDPZ.UseVisualStyleBackColor = True
        '
        'GroupBox178
        '
        Me.GroupBox178.Controls.Add(Me.UCdatumiDPZ)
        Me.GroupBox178.Controls.Add(Me.UCdatumoDPZ)
        Me.GroupBox178.Controls.Add(Me.Label167)
        Me.GroupBox178.Controls.Add(Me.Label168)
        Me.GroupBox178.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox178.Name = "GroupBox178"
        Me.GroupBox178.Size = New System.Drawing.Size(371, 57)
        Me.GroupBox178.TabIndex = 0
        Me.GroupBox178.TabStop = False
        '
        'Label167
        '
        Me.Label167.AutoSize = True
        Me.Label167.Location = New System.Drawing.Point(187, 30)
        Me.Label167.Name = "Label167"
        Me.Label167.Size = New System.Drawing.Size(81, 13)
        Me.Label167.TabIndex = 8
        Me.Label167.Text = "Datum izplačila:"
        '
        'Label168
        '
        Me.Label168.AutoSize = True
        Me.Label168.Location = New System.Drawing.Point(8, 29)
        Me.Label168.Name = "Label168"
        Me.Label168.Size = New System.Drawing.Size(89, 13)
        Me.Label168.TabIndex = 7
        Me.Label168.Text = "Datum obračuna:"
        '
        'GumbVredu
        '
        Me.GumbVredu.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GumbVredu.Location = New System.Drawing.Point(545, 6)
        Me.GumbVredu.Name = "GumbVredu"
        Me.GumbVredu.Size = New System.Drawing.Size(89, 37)
        Me.GumbVredu.TabIndex = 90
        Me.GumbVredu.Text = "V redu"
        Me.GumbVredu.UseVisualStyleBackColor = True
        '
        'GumbPreklici
        '
        Me.GumbPreklici.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GumbPreklici.Location = New System.Drawing.Point(449, 6)
        Me.GumbPreklici.Name = "GumbPreklici"
        Me.GumbPreklici.Size = New System.Drawing.Size(89, 37)
        Me.GumbPreklici.TabIndex = 91
        Me.GumbPreklici.Text = "Prekliči"
        Me.GumbPreklici.UseVisualStyleBackColor = True
        '
        'PanelGumbi
        '
        Me.PanelGumbi.AutoScroll = True
        Me.PanelGumbi.Controls.Add(Me.GumbPreklici)
        Me.PanelGumbi.Controls.Add(Me.GumbVredu)
        Me.PanelGumbi.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelGumbi.Location = New System.Drawing.Point(0, 429)
        Me.PanelGumbi.Name = "PanelGumbi"
        Me.PanelGumbi.Size = New System.Drawing.Size(655, 47)
        Me.PanelGumbi.TabIndex = 3
        '
        'PanelTab
        '
        Me.PanelTab.Controls.Add(Me.TabIzpisi)
        Me.PanelTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelTab.Location = New System.Drawing.Point(0, 0)
        Me.PanelTab.Name = "PanelTab"
        Me.PanelTab.Size = New System.Drawing.Size(655, 429)
        Me.PanelTab.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.AutoScroll = True
        Me.TabPage1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox5)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox7)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(565, 397)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = " Kartica"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox1.TabIndex = 9
        Me.CheckBox1.TabStop = False
        Me.CheckBox1.Text = "Na svojo stran"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sort kartic"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox2.TabIndex = 9
        Me.CheckBox2.TabStop = False
        Me.CheckBox2.Text = "Padajoče"
        Me.CheckBox2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(82, 17)
        Me.RadioButton1.TabIndex = 9
        Me.RadioButton1.Text = "Naziv konta"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton2.TabIndex = 9
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "Konto"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox3)
        Me.GroupBox3.Controls.Add(Me.RadioButton3)
        Me.GroupBox3.Controls.Add(Me.RadioButton4)
        Me.GroupBox3.Location = New System.Drawing.Point(23, 256)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Sort knjižb"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox3.TabIndex = 9
        Me.CheckBox3.TabStop = False
        Me.CheckBox3.Text = "Padajoče"
        Me.CheckBox3.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton3.TabIndex = 9
        Me.RadioButton3.Text = "Številka"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'RadioButton4
        '
        Me.RadioButton4.AutoSize = True
        Me.RadioButton4.Checked = True
        Me.RadioButton4.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton4.Name = "RadioButton4"
        Me.RadioButton4.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton4.TabIndex = 9
        Me.RadioButton4.TabStop = True
        Me.RadioButton4.Text = "Datum"
        Me.RadioButton4.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.RadioButton5)
        Me.GroupBox4.Controls.Add(Me.RadioButton6)
        Me.GroupBox4.Location = New System.Drawing.Point(326, 256)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Postavke"
        '
        'RadioButton5
        '
        Me.RadioButton5.AutoSize = True
        Me.RadioButton5.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton5.Name = "RadioButton5"
        Me.RadioButton5.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton5.TabIndex = 9
        Me.RadioButton5.Text = "Ne"
        Me.RadioButton5.UseVisualStyleBackColor = True
        '
        'RadioButton6
        '
        Me.RadioButton6.AutoSize = True
        Me.RadioButton6.Checked = True
        Me.RadioButton6.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton6.Name = "RadioButton6"
        Me.RadioButton6.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton6.TabIndex = 9
        Me.RadioButton6.TabStop = True
        Me.RadioButton6.Text = "Da"
        Me.RadioButton6.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.DGcombo1)
        Me.GroupBox5.Location = New System.Drawing.Point(23, 188)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Stroškovni nosilec"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.DGcombo2)
        Me.GroupBox6.Controls.Add(Me.Label21)
        Me.GroupBox6.Controls.Add(Me.Label22)
        Me.GroupBox6.Controls.Add(Me.DGcombo3)
        Me.GroupBox6.Location = New System.Drawing.Point(23, 91)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Konto"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(11, 50)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(24, 13)
        Me.Label21.TabIndex = 6
        Me.Label21.Text = "Do:"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(11, 22)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(24, 13)
        Me.Label22.TabIndex = 5
        Me.Label22.Text = "Od:"
        '
        'GroupBox7
        '
        Me.GroupBox7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox7.Controls.Add(Me.UCdate1)
        Me.GroupBox7.Controls.Add(Me.UCdate2)
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label24)
        Me.GroupBox7.Location = New System.Drawing.Point(23, 25)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(255, 51)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Obdobje"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(131, 22)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(24, 13)
        Me.Label23.TabIndex = 8
        Me.Label23.Text = "Do:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(6, 22)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(24, 13)
        Me.Label24.TabIndex = 7
        Me.Label24.Text = "Od:"
        '
        'TabPage2
        '
        Me.TabPage2.AutoScroll = True
        Me.TabPage2.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage2.Controls.Add(Me.GroupBox8)
        Me.TabPage2.Controls.Add(Me.GroupBox9)
        Me.TabPage2.Controls.Add(Me.GroupBox10)
        Me.TabPage2.Controls.Add(Me.GroupBox11)
        Me.TabPage2.Controls.Add(Me.GroupBox12)
        Me.TabPage2.Controls.Add(Me.GroupBox13)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(565, 397)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Bilanca"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.UCdate3)
        Me.GroupBox8.Controls.Add(Me.UCdate4)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label26)
        Me.GroupBox8.Location = New System.Drawing.Point(23, 27)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox8.TabIndex = 8
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Obdobje"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(131, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(24, 13)
        Me.Label25.TabIndex = 8
        Me.Label25.Text = "Do:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(24, 13)
        Me.Label26.TabIndex = 7
        Me.Label26.Text = "Od:"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TextBox1)
        Me.GroupBox9.Location = New System.Drawing.Point(315, 259)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(70, 57)
        Me.GroupBox9.TabIndex = 14
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Sektor"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(6, 22)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(53, 20)
        Me.TextBox1.TabIndex = 26
        Me.TextBox1.Tag = "Sektor"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.RadioButton7)
        Me.GroupBox10.Controls.Add(Me.RadioButton8)
        Me.GroupBox10.Controls.Add(Me.RadioButton9)
        Me.GroupBox10.Location = New System.Drawing.Point(23, 259)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(286, 59)
        Me.GroupBox10.TabIndex = 13
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Vsebina bilance"
        '
        'RadioButton7
        '
        Me.RadioButton7.AutoSize = True
        Me.RadioButton7.Location = New System.Drawing.Point(194, 22)
        Me.RadioButton7.Name = "RadioButton7"
        Me.RadioButton7.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton7.TabIndex = 29
        Me.RadioButton7.Tag = "Razredi"
        Me.RadioButton7.Text = "RadioButton7"
        Me.RadioButton7.UseVisualStyleBackColor = True
        '
        'RadioButton8
        '
        Me.RadioButton8.AutoSize = True
        Me.RadioButton8.Location = New System.Drawing.Point(106, 22)
        Me.RadioButton8.Name = "RadioButton8"
        Me.RadioButton8.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton8.TabIndex = 29
        Me.RadioButton8.Tag = "Sintetika"
        Me.RadioButton8.Text = "RadioButton8"
        Me.RadioButton8.UseVisualStyleBackColor = True
        '
        'RadioButton9
        '
        Me.RadioButton9.AutoSize = True
        Me.RadioButton9.Checked = True
        Me.RadioButton9.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton9.Name = "RadioButton9"
        Me.RadioButton9.Size = New System.Drawing.Size(90, 17)
        Me.RadioButton9.TabIndex = 29
        Me.RadioButton9.TabStop = True
        Me.RadioButton9.Tag = "Analitika"
        Me.RadioButton9.Text = "RadioButton9"
        Me.RadioButton9.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.DGcombo4)
        Me.GroupBox11.Location = New System.Drawing.Point(23, 185)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox11.TabIndex = 12
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Stroškovni nosilec"
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.DGcombo5)
        Me.GroupBox12.Controls.Add(Me.Label27)
        Me.GroupBox12.Controls.Add(Me.Label28)
        Me.GroupBox12.Controls.Add(Me.DGcombo6)
        Me.GroupBox12.Location = New System.Drawing.Point(23, 90)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox12.TabIndex = 11
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Konto"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(11, 50)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(24, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "Do:"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(11, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(24, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "Od:"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.UCdate5)
        Me.GroupBox13.Location = New System.Drawing.Point(294, 27)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(136, 57)
        Me.GroupBox13.TabIndex = 9
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Začetno stanje na dan "
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(565, 397)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Dnevnik knjižb"
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.RadioButton10)
        Me.GroupBox14.Controls.Add(Me.RadioButton11)
        Me.GroupBox14.Location = New System.Drawing.Point(154, 311)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox14.TabIndex = 16
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Glede na Datum "
        '
        'RadioButton10
        '
        Me.RadioButton10.AutoSize = True
        Me.RadioButton10.Location = New System.Drawing.Point(62, 22)
        Me.RadioButton10.Name = "RadioButton10"
        Me.RadioButton10.Size = New System.Drawing.Size(100, 17)
        Me.RadioButton10.TabIndex = 49
        Me.RadioButton10.Text = "Datum knjiženja"
        Me.RadioButton10.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.AutoSize = True
        Me.RadioButton11.Checked = True
        Me.RadioButton11.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(42, 17)
        Me.RadioButton11.TabIndex = 49
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "Dur"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.UCdate6)
        Me.GroupBox15.Controls.Add(Me.UCdate7)
        Me.GroupBox15.Controls.Add(Me.Label29)
        Me.GroupBox15.Controls.Add(Me.Label30)
        Me.GroupBox15.Location = New System.Drawing.Point(23, 24)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox15.TabIndex = 9
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Obdobje"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(131, 22)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 13)
        Me.Label29.TabIndex = 8
        Me.Label29.Text = "Do:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(6, 22)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(24, 13)
        Me.Label30.TabIndex = 7
        Me.Label30.Text = "Od:"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.CheckBox4)
        Me.GroupBox16.Controls.Add(Me.RadioButton12)
        Me.GroupBox16.Controls.Add(Me.RadioButton13)
        Me.GroupBox16.Location = New System.Drawing.Point(360, 251)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox16.TabIndex = 15
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Text = "Sort knjižb"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Location = New System.Drawing.Point(11, 86)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox4.TabIndex = 49
        Me.CheckBox4.TabStop = False
        Me.CheckBox4.Text = "Padajoče"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'RadioButton12
        '
        Me.RadioButton12.AutoSize = True
        Me.RadioButton12.Location = New System.Drawing.Point(10, 54)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton12.TabIndex = 49
        Me.RadioButton12.Text = "Konto"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'RadioButton13
        '
        Me.RadioButton13.AutoSize = True
        Me.RadioButton13.Checked = True
        Me.RadioButton13.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton13.Name = "RadioButton13"
        Me.RadioButton13.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton13.TabIndex = 49
        Me.RadioButton13.TabStop = True
        Me.RadioButton13.Text = "Datum"
        Me.RadioButton13.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.RadioButton14)
        Me.GroupBox17.Controls.Add(Me.RadioButton15)
        Me.GroupBox17.Location = New System.Drawing.Point(154, 251)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox17.TabIndex = 14
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Postavke"
        '
        'RadioButton14
        '
        Me.RadioButton14.AutoSize = True
        Me.RadioButton14.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton14.Name = "RadioButton14"
        Me.RadioButton14.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton14.TabIndex = 49
        Me.RadioButton14.Text = "Ne"
        Me.RadioButton14.UseVisualStyleBackColor = True
        '
        'RadioButton15
        '
        Me.RadioButton15.AutoSize = True
        Me.RadioButton15.Checked = True
        Me.RadioButton15.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton15.Name = "RadioButton15"
        Me.RadioButton15.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton15.TabIndex = 49
        Me.RadioButton15.TabStop = True
        Me.RadioButton15.Text = "Da"
        Me.RadioButton15.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.DGcombo7)
        Me.GroupBox18.Location = New System.Drawing.Point(23, 193)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(473, 52)
        Me.GroupBox18.TabIndex = 13
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Stroškovni nosilec"
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.DGcombo8)
        Me.GroupBox19.Controls.Add(Me.Label31)
        Me.GroupBox19.Controls.Add(Me.Label32)
        Me.GroupBox19.Controls.Add(Me.DGcombo9)
        Me.GroupBox19.Location = New System.Drawing.Point(23, 96)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox19.TabIndex = 11
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Konto"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(11, 50)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(24, 13)
        Me.Label31.TabIndex = 6
        Me.Label31.Text = "Do:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(11, 22)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(24, 13)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "Od:"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage4.Controls.Add(Me.GroupBox20)
        Me.TabPage4.Controls.Add(Me.GroupBox21)
        Me.TabPage4.Controls.Add(Me.GroupBox22)
        Me.TabPage4.Controls.Add(Me.GroupBox23)
        Me.TabPage4.Controls.Add(Me.GroupBox24)
        Me.TabPage4.Controls.Add(Me.GroupBox25)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(565, 397)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = " Temeljnice"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.UCdate8)
        Me.GroupBox20.Controls.Add(Me.UCdate9)
        Me.GroupBox20.Controls.Add(Me.Label33)
        Me.GroupBox20.Controls.Add(Me.Label34)
        Me.GroupBox20.Location = New System.Drawing.Point(23, 20)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox20.TabIndex = 9
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Obdobje"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(131, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 8
        Me.Label33.Text = "Do:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(6, 22)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(24, 13)
        Me.Label34.TabIndex = 7
        Me.Label34.Text = "Od:"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.CheckBox5)
        Me.GroupBox21.Location = New System.Drawing.Point(373, 257)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(123, 54)
        Me.GroupBox21.TabIndex = 69
        Me.GroupBox21.TabStop = False
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox5.TabIndex = 0
        Me.CheckBox5.TabStop = False
        Me.CheckBox5.Text = "Na svojo stran"
        Me.CheckBox5.UseVisualStyleBackColor = True
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.RadioButton16)
        Me.GroupBox22.Controls.Add(Me.RadioButton17)
        Me.GroupBox22.Controls.Add(Me.RadioButton18)
        Me.GroupBox22.Controls.Add(Me.RadioButton19)
        Me.GroupBox22.Location = New System.Drawing.Point(23, 195)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(202, 116)
        Me.GroupBox22.TabIndex = 18
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Vsebina izpisa:"
        '
        'RadioButton16
        '
        Me.RadioButton16.AutoSize = True
        Me.RadioButton16.Location = New System.Drawing.Point(14, 93)
        Me.RadioButton16.Name = "RadioButton16"
        Me.RadioButton16.Size = New System.Drawing.Size(166, 17)
        Me.RadioButton16.TabIndex = 69
        Me.RadioButton16.Text = "Seznam s saldom med meseci"
        Me.RadioButton16.UseVisualStyleBackColor = True
        '
        'RadioButton17
        '
        Me.RadioButton17.AutoSize = True
        Me.RadioButton17.Location = New System.Drawing.Point(13, 70)
        Me.RadioButton17.Name = "RadioButton17"
        Me.RadioButton17.Size = New System.Drawing.Size(177, 17)
        Me.RadioButton17.TabIndex = 69
        Me.RadioButton17.Text = "SeznamTemeljnic, ki imajo saldo"
        Me.RadioButton17.UseVisualStyleBackColor = True
        '
        'RadioButton18
        '
        Me.RadioButton18.AutoSize = True
        Me.RadioButton18.Location = New System.Drawing.Point(13, 47)
        Me.RadioButton18.Name = "RadioButton18"
        Me.RadioButton18.Size = New System.Drawing.Size(108, 17)
        Me.RadioButton18.TabIndex = 69
        Me.RadioButton18.Text = "SeznamTemeljnic"
        Me.RadioButton18.UseVisualStyleBackColor = True
        '
        'RadioButton19
        '
        Me.RadioButton19.AutoSize = True
        Me.RadioButton19.Checked = True
        Me.RadioButton19.Location = New System.Drawing.Point(13, 24)
        Me.RadioButton19.Name = "RadioButton19"
        Me.RadioButton19.Size = New System.Drawing.Size(114, 17)
        Me.RadioButton19.TabIndex = 69
        Me.RadioButton19.TabStop = True
        Me.RadioButton19.Text = "Knjižbe v temeljnici"
        Me.RadioButton19.UseVisualStyleBackColor = True
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.RadioButton20)
        Me.GroupBox23.Controls.Add(Me.CheckBox6)
        Me.GroupBox23.Controls.Add(Me.RadioButton21)
        Me.GroupBox23.Controls.Add(Me.RadioButton22)
        Me.GroupBox23.Location = New System.Drawing.Point(231, 195)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox23.TabIndex = 17
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Sort"
        '
        'RadioButton20
        '
        Me.RadioButton20.AutoSize = True
        Me.RadioButton20.Location = New System.Drawing.Point(10, 68)
        Me.RadioButton20.Name = "RadioButton20"
        Me.RadioButton20.Size = New System.Drawing.Size(73, 17)
        Me.RadioButton20.TabIndex = 69
        Me.RadioButton20.Text = "Zaporedje"
        Me.RadioButton20.UseVisualStyleBackColor = True
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Location = New System.Drawing.Point(10, 93)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox6.TabIndex = 69
        Me.CheckBox6.TabStop = False
        Me.CheckBox6.Text = "Padajoče"
        Me.CheckBox6.UseVisualStyleBackColor = True
        '
        'RadioButton21
        '
        Me.RadioButton21.AutoSize = True
        Me.RadioButton21.Location = New System.Drawing.Point(10, 45)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(63, 17)
        Me.RadioButton21.TabIndex = 69
        Me.RadioButton21.Text = "Številka"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton22
        '
        Me.RadioButton22.AutoSize = True
        Me.RadioButton22.Checked = True
        Me.RadioButton22.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(56, 17)
        Me.RadioButton22.TabIndex = 69
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "Datum"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.RadioButton23)
        Me.GroupBox24.Controls.Add(Me.RadioButton24)
        Me.GroupBox24.Location = New System.Drawing.Point(373, 195)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(123, 54)
        Me.GroupBox24.TabIndex = 16
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Postavke"
        '
        'RadioButton23
        '
        Me.RadioButton23.AutoSize = True
        Me.RadioButton23.Location = New System.Drawing.Point(60, 22)
        Me.RadioButton23.Name = "RadioButton23"
        Me.RadioButton23.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton23.TabIndex = 69
        Me.RadioButton23.Text = "Ne"
        Me.RadioButton23.UseVisualStyleBackColor = True
        '
        'RadioButton24
        '
        Me.RadioButton24.AutoSize = True
        Me.RadioButton24.Checked = True
        Me.RadioButton24.Location = New System.Drawing.Point(15, 22)
        Me.RadioButton24.Name = "RadioButton24"
        Me.RadioButton24.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton24.TabIndex = 69
        Me.RadioButton24.TabStop = True
        Me.RadioButton24.Text = "Da"
        Me.RadioButton24.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.DGcombo10)
        Me.GroupBox25.Controls.Add(Me.Label35)
        Me.GroupBox25.Controls.Add(Me.Label36)
        Me.GroupBox25.Controls.Add(Me.DGcombo11)
        Me.GroupBox25.Location = New System.Drawing.Point(23, 92)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox25.TabIndex = 13
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Temeljnica"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(11, 50)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(24, 13)
        Me.Label35.TabIndex = 6
        Me.Label35.Text = "Do:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(11, 22)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(24, 13)
        Me.Label36.TabIndex = 5
        Me.Label36.Text = "Od:"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage5.Controls.Add(Me.GroupBox26)
        Me.TabPage5.Controls.Add(Me.GroupBox27)
        Me.TabPage5.Controls.Add(Me.GroupBox28)
        Me.TabPage5.Controls.Add(Me.GroupBox29)
        Me.TabPage5.Controls.Add(Me.GroupBox30)
        Me.TabPage5.Controls.Add(Me.GroupBox31)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(565, 397)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Stroški/prihodki"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.UCdate10)
        Me.GroupBox26.Controls.Add(Me.UCdate11)
        Me.GroupBox26.Controls.Add(Me.Label37)
        Me.GroupBox26.Controls.Add(Me.Label38)
        Me.GroupBox26.Location = New System.Drawing.Point(23, 21)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(255, 57)
        Me.GroupBox26.TabIndex = 9
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Obdobje"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(131, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(24, 13)
        Me.Label37.TabIndex = 8
        Me.Label37.Text = "Do:"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(6, 22)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(24, 13)
        Me.Label38.TabIndex = 7
        Me.Label38.Text = "Od:"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.CheckBox7)
        Me.GroupBox27.Location = New System.Drawing.Point(338, 266)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(158, 54)
        Me.GroupBox27.TabIndex = 19
        Me.GroupBox27.TabStop = False
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox7.TabIndex = 89
        Me.CheckBox7.TabStop = False
        Me.CheckBox7.Text = "Na svojo stran"
        Me.CheckBox7.UseVisualStyleBackColor = True
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.RadioButton25)
        Me.GroupBox28.Controls.Add(Me.CheckBox8)
        Me.GroupBox28.Controls.Add(Me.RadioButton26)
        Me.GroupBox28.Controls.Add(Me.RadioButton27)
        Me.GroupBox28.Location = New System.Drawing.Point(23, 258)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(136, 116)
        Me.GroupBox28.TabIndex = 17
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Sort knjižb"
        '
        'RadioButton25
        '
        Me.RadioButton25.AutoSize = True
        Me.RadioButton25.Location = New System.Drawing.Point(11, 68)
        Me.RadioButton25.Name = "RadioButton25"
        Me.RadioButton25.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton25.TabIndex = 89
        Me.RadioButton25.Text = "Saldo"
        Me.RadioButton25.UseVisualStyleBackColor = True
        '
        'CheckBox8
        '
        Me.CheckBox8.AutoSize = True
        Me.CheckBox8.Location = New System.Drawing.Point(10, 91)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(71, 17)
        Me.CheckBox8.TabIndex = 89
        Me.CheckBox8.TabStop = False
        Me.CheckBox8.Text = "Padajoče"
        Me.CheckBox8.UseVisualStyleBackColor = True
        '
        'RadioButton26
        '
        Me.RadioButton26.AutoSize = True
        Me.RadioButton26.Location = New System.Drawing.Point(11, 45)
        Me.RadioButton26.Name = "RadioButton26"
        Me.RadioButton26.Size = New System.Drawing.Size(52, 17)
        Me.RadioButton26.TabIndex = 89
        Me.RadioButton26.Text = "Naziv"
        Me.RadioButton26.UseVisualStyleBackColor = True
        '
        'RadioButton27
        '
        Me.RadioButton27.AutoSize = True
        Me.RadioButton27.Checked = True
        Me.RadioButton27.Location = New System.Drawing.Point(10, 22)
        Me.RadioButton27.Name = "RadioButton27"
        Me.RadioButton27.Size = New System.Drawing.Size(53, 17)
        Me.RadioButton27.TabIndex = 89
        Me.RadioButton27.TabStop = True
        Me.RadioButton27.Text = "Konto"
        Me.RadioButton27.UseVisualStyleBackColor = True
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.RadioButton28)
        Me.GroupBox29.Controls.Add(Me.RadioButton29)
        Me.GroupBox29.Location = New System.Drawing.Point(165, 266)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox29.TabIndex = 16
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Postavke"
        '
        'RadioButton28
        '
        Me.RadioButton28.AutoSize = True
        Me.RadioButton28.Location = New System.Drawing.Point(80, 22)
        Me.RadioButton28.Name = "RadioButton28"
        Me.RadioButton28.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton28.TabIndex = 89
        Me.RadioButton28.Text = "Ne"
        Me.RadioButton28.UseVisualStyleBackColor = True
        '
        'RadioButton29
        '
        Me.RadioButton29.AutoSize = True
        Me.RadioButton29.Checked = True
        Me.RadioButton29.Location = New System.Drawing.Point(14, 22)
        Me.RadioButton29.Name = "RadioButton29"
        Me.RadioButton29.Size = New System.Drawing.Size(39, 17)
        Me.RadioButton29.TabIndex = 89
        Me.RadioButton29.TabStop = True
        Me.RadioButton29.Text = "Da"
        Me.RadioButton29.UseVisualStyleBackColor = True
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.DGcombo12)
        Me.GroupBox30.Controls.Add(Me.DGcombo13)
        Me.GroupBox30.Location = New System.Drawing.Point(23, 169)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(473, 83)
        Me.GroupBox30.TabIndex = 15
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Stroškovni nosilec"
        '
        'GroupBox31
        '
        Me.GroupBox31.Controls.Add(Me.DGcombo14)
        Me.GroupBox31.Controls.Add(Me.Label39)
        Me.GroupBox31.Controls.Add(Me.Label40)
        Me.GroupBox31.Controls.Add(Me.DGcombo15)
        Me.GroupBox31.Location = New System.Drawing.Point(23, 84)
        Me.GroupBox31.Name = "GroupBox31"
        Me.GroupBox31.Size = New System.Drawing.Size(473, 79)
        Me.GroupBox31.TabIndex = 13
        Me.GroupBox31.TabStop = False
        Me.GroupBox31.Text = "Konto"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(11, 50)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 13)
        Me.Label39.TabIndex = 6
        Me.Label39.Text = "Do:"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(11, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(24, 13)
        Me.Label40.TabIndex = 5
        Me.Label40.Text = "Od:"
        '
        'TabPage6
        '
        Me.TabPage6.AutoScroll = True
        Me.TabPage6.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPage6.Controls.Add(Me.GroupBox32)
        Me.TabPage6.Controls.Add(Me.GroupBox33)
        Me.TabPage6.Controls.Add(Me.GroupBox34)
        Me.TabPage6.Controls.Add(Me.GroupBox35)
        Me.TabPage6.Controls.Add(Me.GroupBox36)
        Me.TabPage6.Controls.Add(Me.GroupBox37)
        Me.TabPage6.Controls.Add(Me.GroupBox38)
        Me.TabPage6.Location = New System.Drawing.Point(4, 22)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(565, 397)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = " Kartica"
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.CheckBox9)
        Me.GroupBox32.Location = New System.Drawing.Point(326, 316)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(167, 54)
        Me.GroupBox32.TabIndex = 6
        Me.GroupBox32.TabStop = False
        '
        'CheckBox9
        '
        Me.CheckBox9.AutoSize = True
        Me.CheckBox9.Location = New System.Drawing.Point(15, 21)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(94, 17)
        Me.CheckBox9.TabIndex = 9
        Me.CheckBox9.TabStop = False
        Me.CheckBox9.Text = "Na svojo stran"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'GroupBox33
        '
        Me.GroupBox33.Controls.Add(Me.CheckBox10)
        Me.GroupBox33.Controls.Add(Me.RadioButton30)
        Me.GroupBox33.Controls.Add(Me.RadioButton31)
        Me.GroupBox33.Location = New System.Drawing.Point(171, 256)
        Me.GroupBox33.Name = "GroupBox33"
    End Sub
End Class
