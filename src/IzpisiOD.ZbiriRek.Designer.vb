Partial Class IzpisiOD
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'RadioButtonIzplacilne
        '
        Me.RadioButtonIzplacilne.Size = New System.Drawing.Size(113, 17)
        Me.RadioButtonIzplacilne.TabIndex = 0
        Me.RadioButtonIzplacilne.TabStop = True
        Me.RadioButtonIzplacilne.Text = "Izpis izplačilne liste"
        Me.RadioButtonIzplacilne.UseVisualStyleBackColor = True
        '
        'GroupBoxObdobjeStroski
        '
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.UCDatumizpl)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.UCDatumOd)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Label19)
        Me.GroupBoxObdobjeStroski.Controls.Add(Me.Label20)
        Me.GroupBoxObdobjeStroski.Location = New System.Drawing.Point(13, 3)
        Me.GroupBoxObdobjeStroski.Name = "GroupBoxObdobjeStroski"
        Me.GroupBoxObdobjeStroski.Size = New System.Drawing.Size(369, 57)
        Me.GroupBoxObdobjeStroski.TabIndex = 0
        Me.GroupBoxObdobjeStroski.TabStop = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(190, 30)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(81, 13)
        Me.Label19.TabIndex = 8
        Me.Label19.Text = "Datum izplačila:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(8, 29)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(89, 13)
        Me.Label20.TabIndex = 7
        Me.Label20.Text = "Datum obračuna:"
        '
        'GroupBoxkontoStroski
        '
        Me.GroupBoxkontoStroski.Controls.Add(Me.Zap1)
        Me.GroupBoxkontoStroski.Controls.Add(Me.Label17)
        Me.GroupBoxkontoStroski.Controls.Add(Me.Label18)
        Me.GroupBoxkontoStroski.Controls.Add(Me.Zap0)
        Me.GroupBoxkontoStroski.Location = New System.Drawing.Point(13, 66)
        Me.GroupBoxkontoStroski.Name = "GroupBoxkontoStroski"
        Me.GroupBoxkontoStroski.Size = New System.Drawing.Size(473, 79)
        Me.GroupBoxkontoStroski.TabIndex = 1
        Me.GroupBoxkontoStroski.TabStop = False
        Me.GroupBoxkontoStroski.Text = "Zaposleni"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(11, 50)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 6
        Me.Label17.Text = "Do:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(11, 22)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(24, 13)
        Me.Label18.TabIndex = 5
        Me.Label18.Text = "Od:"
        '
        'GroupBoxStrmStroski
        '
        Me.GroupBoxStrmStroski.Controls.Add(Me.Label6)
        Me.GroupBoxStrmStroski.Controls.Add(Me.Label5)
        Me.GroupBoxStrmStroski.Controls.Add(Me.DGStrmDo)
        Me.GroupBoxStrmStroski.Controls.Add(Me.DGStrmOd)
        Me.GroupBoxStrmStroski.Location = New System.Drawing.Point(13, 151)
        Me.GroupBoxStrmStroski.Name = "GroupBoxStrmStroski"
        Me.GroupBoxStrmStroski.Size = New System.Drawing.Size(473, 83)
        Me.GroupBoxStrmStroski.TabIndex = 2
        Me.GroupBoxStrmStroski.TabStop = False
        Me.GroupBoxStrmStroski.Text = "Stroškovni nosilec"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(11, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Do:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(11, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Od:"
        '
        'GroupBoxSortKnjizbStroski
        '
        Me.GroupBoxSortKnjizbStroski.Controls.Add(Me.SortStrmStevilka)
        Me.GroupBoxSortKnjizbStroski.Controls.Add(Me.SortStrmPriimek)
        Me.GroupBoxSortKnjizbStroski.Controls.Add(Me.CheckBoxPadajoce)
        Me.GroupBoxSortKnjizbStroski.Controls.Add(Me.SortStevilka)
        Me.GroupBoxSortKnjizbStroski.Controls.Add(Me.SortPriimek)
        Me.GroupBoxSortKnjizbStroski.Location = New System.Drawing.Point(13, 240)
        Me.GroupBoxSortKnjizbStroski.Name = "GroupBoxSortKnjizbStroski"
        Me.GroupBoxSortKnjizbStroski.Size = New System.Drawing.Size(136, 142)
        Me.GroupBoxSortKnjizbStroski.TabIndex = 3
        Me.GroupBoxSortKnjizbStroski.TabStop = False
        Me.GroupBoxSortKnjizbStroski.Text = "Sort"
        '
        'SortStrmStevilka
        '
        Me.SortStrmStevilka.AutoSize = True
        Me.SortStrmStevilka.Location = New System.Drawing.Point(11, 91)
        Me.SortStrmStevilka.Name = "SortStrmStevilka"
        Me.SortStrmStevilka.Size = New System.Drawing.Size(87, 17)
        Me.SortStrmStevilka.TabIndex = 4
        Me.SortStrmStevilka.Text = "Strm,Številka"
        Me.SortStrmStevilka.UseVisualStyleBackColor = True
        '
        'SortStrmPriimek
        '
        Me.SortStrmPriimek.AutoSize = True
        Me.SortStrmPriimek.Location = New System.Drawing.Point(11, 68)
        Me.SortStrmPriimek.Name = "SortStrmPriimek"
        Me.SortStrmPriimek.Size = New System.Drawing.Size(83, 17)
        Me.SortStrmPriimek.TabIndex = 2
        Me.SortStrmPriimek.Text = "Strm,Priimek"
        Me.SortStrmPriimek.UseVisualStyleBackColor = True
        '
        'CheckBoxPadajoce
        '
        Me.CheckBoxPadajoce.AutoSize = True
        Me.CheckBoxPadajoce.Location = New System.Drawing.Point(11, 114)
        Me.CheckBoxPadajoce.Name = "CheckBoxPadajoce"
        Me.CheckBoxPadajoce.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxPadajoce.TabIndex = 3
        Me.CheckBoxPadajoce.TabStop = False
        Me.CheckBoxPadajoce.Text = "Padajoče"
        Me.CheckBoxPadajoce.UseVisualStyleBackColor = True
        '
        'SortStevilka
        '
        Me.SortStevilka.AutoSize = True
        Me.SortStevilka.Location = New System.Drawing.Point(11, 45)
        Me.SortStevilka.Name = "SortStevilka"
        Me.SortStevilka.Size = New System.Drawing.Size(63, 17)
        Me.SortStevilka.TabIndex = 1
        Me.SortStevilka.Text = "Številka"
        Me.SortStevilka.UseVisualStyleBackColor = True
        '
        'SortPriimek
        '
        Me.SortPriimek.AutoSize = True
        Me.SortPriimek.Checked = True
        Me.SortPriimek.Location = New System.Drawing.Point(10, 22)
        Me.SortPriimek.Name = "SortPriimek"
        Me.SortPriimek.Size = New System.Drawing.Size(59, 17)
        Me.SortPriimek.TabIndex = 0
        Me.SortPriimek.TabStop = True
        Me.SortPriimek.Text = "Priimek"
        Me.SortPriimek.UseVisualStyleBackColor = True
        '
        'TabPageZbir
        '
        Me.TabPageZbir.AutoScroll = True
        Me.TabPageZbir.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageZbir.Controls.Add(Me.Panel1)
        Me.TabPageZbir.Location = New System.Drawing.Point(4, 22)
        Me.TabPageZbir.Name = "TabPageZbir"
        Me.TabPageZbir.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZbir.Size = New System.Drawing.Size(647, 403)
        Me.TabPageZbir.TabIndex = 0
        Me.TabPageZbir.Text = " Zbiri "
        Me.TabPageZbir.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.GroupBox148)
        Me.Panel1.Controls.Add(Me.GroupBox126)
        Me.Panel1.Controls.Add(Me.GroupBox122)
        Me.Panel1.Controls.Add(Me.GroupBox123)
        Me.Panel1.Controls.Add(Me.GroupBox124)
        Me.Panel1.Controls.Add(Me.GroupBoxobdobje)
        Me.Panel1.Controls.Add(Me.GroupBoxNasvojostran)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(641, 397)
        Me.Panel1.TabIndex = 7
        '
        'GroupBox148
        '
        Me.GroupBox148.Controls.Add(Me.CheckBoxAktivni)
        Me.GroupBox148.Location = New System.Drawing.Point(159, 271)
        Me.GroupBox148.Name = "GroupBox148"
        Me.GroupBox148.Size = New System.Drawing.Size(122, 33)
        Me.GroupBox148.TabIndex = 6
        Me.GroupBox148.TabStop = False
        '
        'CheckBoxAktivni
        '
        Me.CheckBoxAktivni.AutoSize = True
        Me.CheckBoxAktivni.Location = New System.Drawing.Point(14, 12)
        Me.CheckBoxAktivni.Name = "CheckBoxAktivni"
        Me.CheckBoxAktivni.Size = New System.Drawing.Size(87, 17)
        Me.CheckBoxAktivni.TabIndex = 0
        Me.CheckBoxAktivni.TabStop = False
        Me.CheckBoxAktivni.Text = "Samo aktivni"
        Me.CheckBoxAktivni.UseVisualStyleBackColor = True
        '
        'GroupBox126
        '
        Me.GroupBox126.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox126.Controls.Add(Me.DGPRISP)
        Me.GroupBox126.Controls.Add(Me.RadioButtonPrispevki)
        Me.GroupBox126.Controls.Add(Me.RadioButtonPrijave)
        Me.GroupBox126.Controls.Add(Me.DGVP)
        Me.GroupBox126.Controls.Add(Me.RadioButtonDOD)
        Me.GroupBox126.Controls.Add(Me.RadioButtonstroskidela)
        Me.GroupBox126.Controls.Add(Me.RadioButtonDPZ)
        Me.GroupBox126.Controls.Add(Me.RadioButtonVppozaposlenih)
        Me.GroupBox126.Controls.Add(Me.RadioButtonRefundacije)
        Me.GroupBox126.Controls.Add(Me.RadioButtonZbirni)
        Me.GroupBox126.Controls.Add(Me.RadioButtonSeznam)
        Me.GroupBox126.Controls.Add(Me.RadioButtonRekapitulacija)
        Me.GroupBox126.Location = New System.Drawing.Point(422, 150)
        Me.GroupBox126.Name = "GroupBox126"
        Me.GroupBox126.Size = New System.Drawing.Size(213, 232)
        Me.GroupBox126.TabIndex = 4
        Me.GroupBox126.TabStop = False
        Me.GroupBox126.Text = "Izbira izpisa"
        '
        'RadioButtonPrispevki
        '
        Me.RadioButtonPrispevki.AutoSize = True
        Me.RadioButtonPrispevki.Location = New System.Drawing.Point(15, 140)
        Me.RadioButtonPrispevki.Name = "RadioButtonPrispevki"
        Me.RadioButtonPrispevki.Size = New System.Drawing.Size(136, 17)
        Me.RadioButtonPrispevki.TabIndex = 7
        Me.RadioButtonPrispevki.Text = "Prispevki po zaposlenih"
        Me.RadioButtonPrispevki.UseVisualStyleBackColor = True
        '
        'RadioButtonPrijave
        '
        Me.RadioButtonPrijave.AutoSize = True
        Me.RadioButtonPrijave.Location = New System.Drawing.Point(15, 204)
        Me.RadioButtonPrijave.Name = "RadioButtonPrijave"
        Me.RadioButtonPrijave.Size = New System.Drawing.Size(107, 17)
        Me.RadioButtonPrijave.TabIndex = 11
        Me.RadioButtonPrijave.Text = "Prijave v program"
        Me.RadioButtonPrijave.UseVisualStyleBackColor = True
        '
        'RadioButtonDOD
        '
        Me.RadioButtonDOD.AutoSize = True
        Me.RadioButtonDOD.Location = New System.Drawing.Point(15, 184)
        Me.RadioButtonDOD.Name = "RadioButtonDOD"
        Me.RadioButtonDOD.Size = New System.Drawing.Size(62, 17)
        Me.RadioButtonDOD.TabIndex = 10
        Me.RadioButtonDOD.Text = "Dodatki"
        Me.RadioButtonDOD.UseVisualStyleBackColor = True
        '
        'RadioButtonstroskidela
        '
        Me.RadioButtonstroskidela.AutoSize = True
        Me.RadioButtonstroskidela.Location = New System.Drawing.Point(15, 162)
        Me.RadioButtonstroskidela.Name = "RadioButtonstroskidela"
        Me.RadioButtonstroskidela.Size = New System.Drawing.Size(148, 17)
        Me.RadioButtonstroskidela.TabIndex = 9
        Me.RadioButtonstroskidela.Text = "Stroški dela po zaposlenih"
        Me.RadioButtonstroskidela.UseVisualStyleBackColor = True
        '
        'RadioButtonDPZ
        '
        Me.RadioButtonDPZ.AutoSize = True
        Me.RadioButtonDPZ.Location = New System.Drawing.Point(15, 55)
        Me.RadioButtonDPZ.Name = "RadioButtonDPZ"
        Me.RadioButtonDPZ.Size = New System.Drawing.Size(88, 17)
        Me.RadioButtonDPZ.TabIndex = 2
        Me.RadioButtonDPZ.Text = "Seznam DPZ"
        Me.RadioButtonDPZ.UseVisualStyleBackColor = True
        '
        'RadioButtonVppozaposlenih
        '
        Me.RadioButtonVppozaposlenih.AutoSize = True
        Me.RadioButtonVppozaposlenih.Location = New System.Drawing.Point(15, 119)
        Me.RadioButtonVppozaposlenih.Name = "RadioButtonVppozaposlenih"
        Me.RadioButtonVppozaposlenih.Size = New System.Drawing.Size(144, 17)
        Me.RadioButtonVppozaposlenih.TabIndex = 5
        Me.RadioButtonVppozaposlenih.Text = "Vrste plačil po zaposlenih"
        Me.RadioButtonVppozaposlenih.UseVisualStyleBackColor = True
        '
        'RadioButtonRefundacije
        '
        Me.RadioButtonRefundacije.AutoSize = True
        Me.RadioButtonRefundacije.Location = New System.Drawing.Point(15, 96)
        Me.RadioButtonRefundacije.Name = "RadioButtonRefundacije"
        Me.RadioButtonRefundacije.Size = New System.Drawing.Size(173, 17)
        Me.RadioButtonRefundacije.TabIndex = 4
        Me.RadioButtonRefundacije.Text = "Podatki za ZZZS - refunadacije"
        Me.RadioButtonRefundacije.UseVisualStyleBackColor = True
        '
        'RadioButtonZbirni
        '
        Me.RadioButtonZbirni.AutoSize = True
        Me.RadioButtonZbirni.Location = New System.Drawing.Point(15, 75)
        Me.RadioButtonZbirni.Name = "RadioButtonZbirni"
        Me.RadioButtonZbirni.Size = New System.Drawing.Size(142, 17)
        Me.RadioButtonZbirni.TabIndex = 3
        Me.RadioButtonZbirni.Text = "Zbirni podatki zaposlenih"
        Me.RadioButtonZbirni.UseVisualStyleBackColor = True
        '
        'RadioButtonSeznam
        '
        Me.RadioButtonSeznam.AutoSize = True
        Me.RadioButtonSeznam.Location = New System.Drawing.Point(15, 34)
        Me.RadioButtonSeznam.Name = "RadioButtonSeznam"
        Me.RadioButtonSeznam.Size = New System.Drawing.Size(168, 17)
        Me.RadioButtonSeznam.TabIndex = 1
        Me.RadioButtonSeznam.Text = "Seznam prejemkov po osebah"
        Me.RadioButtonSeznam.UseVisualStyleBackColor = True
        '
        'RadioButtonRekapitulacija
        '
        Me.RadioButtonRekapitulacija.AutoSize = True
        Me.RadioButtonRekapitulacija.Checked = True
        Me.RadioButtonRekapitulacija.Location = New System.Drawing.Point(15, 13)
        Me.RadioButtonRekapitulacija.Name = "RadioButtonRekapitulacija"
        Me.RadioButtonRekapitulacija.Size = New System.Drawing.Size(129, 17)
        Me.RadioButtonRekapitulacija.TabIndex = 0
        Me.RadioButtonRekapitulacija.TabStop = True
        Me.RadioButtonRekapitulacija.Text = "Zbirni podatki podjetja"
        Me.RadioButtonRekapitulacija.UseVisualStyleBackColor = True
        '
        'GroupBox122
        '
        Me.GroupBox122.Controls.Add(Me.Zap1Zbir)
        Me.GroupBox122.Controls.Add(Me.Label1)
        Me.GroupBox122.Controls.Add(Me.Label2)
        Me.GroupBox122.Controls.Add(Me.Zap0Zbir)
        Me.GroupBox122.Location = New System.Drawing.Point(9, 58)
        Me.GroupBox122.Name = "GroupBox122"
        Me.GroupBox122.Size = New System.Drawing.Size(397, 79)
        Me.GroupBox122.TabIndex = 1
        Me.GroupBox122.TabStop = False
        Me.GroupBox122.Text = "Zaposleni"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(24, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Do:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(24, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Od:"
        '
        'GroupBox123
        '
        Me.GroupBox123.Controls.Add(Me.Label7)
        Me.GroupBox123.Controls.Add(Me.Label8)
        Me.GroupBox123.Controls.Add(Me.StrmDoZbir)
        Me.GroupBox123.Controls.Add(Me.StrmodZbir)
        Me.GroupBox123.Location = New System.Drawing.Point(9, 143)
        Me.GroupBox123.Name = "GroupBox123"
        Me.GroupBox123.Size = New System.Drawing.Size(397, 83)
        Me.GroupBox123.TabIndex = 2
        Me.GroupBox123.TabStop = False
        Me.GroupBox123.Text = "Stroškovni nosilec"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(11, 53)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(24, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Do:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(11, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(24, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "Od:"
        '
        'GroupBox124
        '
        Me.GroupBox124.Controls.Add(Me.SortStrmStevilkaZbir)
        Me.GroupBox124.Controls.Add(Me.SortStrmPriimekZbir)
        Me.GroupBox124.Controls.Add(Me.CheckBoxPadajoceZbir)
        Me.GroupBox124.Controls.Add(Me.SortStevilkaZbir)
        Me.GroupBox124.Controls.Add(Me.SortPriimekZbir)
        Me.GroupBox124.Location = New System.Drawing.Point(9, 232)
        Me.GroupBox124.Name = "GroupBox124"
        Me.GroupBox124.Size = New System.Drawing.Size(136, 160)
        Me.GroupBox124.TabIndex = 3
        Me.GroupBox124.TabStop = False
        Me.GroupBox124.Text = "Sort"
        '
        'SortStrmStevilkaZbir
        '
        Me.SortStrmStevilkaZbir.AutoSize = True
        Me.SortStrmStevilkaZbir.Location = New System.Drawing.Point(11, 91)
        Me.SortStrmStevilkaZbir.Name = "SortStrmStevilkaZbir"
        Me.SortStrmStevilkaZbir.Size = New System.Drawing.Size(87, 17)
        Me.SortStrmStevilkaZbir.TabIndex = 3
        Me.SortStrmStevilkaZbir.Text = "Strm,Številka"
        Me.SortStrmStevilkaZbir.UseVisualStyleBackColor = True
        '
        'SortStrmPriimekZbir
        '
        Me.SortStrmPriimekZbir.AutoSize = True
        Me.SortStrmPriimekZbir.Location = New System.Drawing.Point(11, 68)
        Me.SortStrmPriimekZbir.Name = "SortStrmPriimekZbir"
        Me.SortStrmPriimekZbir.Size = New System.Drawing.Size(83, 17)
        Me.SortStrmPriimekZbir.TabIndex = 2
        Me.SortStrmPriimekZbir.Text = "Strm,Priimek"
        Me.SortStrmPriimekZbir.UseVisualStyleBackColor = True
        '
        'CheckBoxPadajoceZbir
        '
        Me.CheckBoxPadajoceZbir.AutoSize = True
        Me.CheckBoxPadajoceZbir.Location = New System.Drawing.Point(11, 122)
        Me.CheckBoxPadajoceZbir.Name = "CheckBoxPadajoceZbir"
        Me.CheckBoxPadajoceZbir.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxPadajoceZbir.TabIndex = 4
        Me.CheckBoxPadajoceZbir.TabStop = False
        Me.CheckBoxPadajoceZbir.Text = "Padajoče"
        Me.CheckBoxPadajoceZbir.UseVisualStyleBackColor = True
        '
        'SortStevilkaZbir
        '
        Me.SortStevilkaZbir.AutoSize = True
        Me.SortStevilkaZbir.Location = New System.Drawing.Point(11, 45)
        Me.SortStevilkaZbir.Name = "SortStevilkaZbir"
        Me.SortStevilkaZbir.Size = New System.Drawing.Size(63, 17)
        Me.SortStevilkaZbir.TabIndex = 1
        Me.SortStevilkaZbir.Text = "Številka"
        Me.SortStevilkaZbir.UseVisualStyleBackColor = True
        '
        'SortPriimekZbir
        '
        Me.SortPriimekZbir.AutoSize = True
        Me.SortPriimekZbir.Checked = True
        Me.SortPriimekZbir.Location = New System.Drawing.Point(10, 22)
        Me.SortPriimekZbir.Name = "SortPriimekZbir"
        Me.SortPriimekZbir.Size = New System.Drawing.Size(59, 17)
        Me.SortPriimekZbir.TabIndex = 0
        Me.SortPriimekZbir.TabStop = True
        Me.SortPriimekZbir.Text = "Priimek"
        Me.SortPriimekZbir.UseVisualStyleBackColor = True
        '
        'GroupBoxobdobje
        '
        Me.GroupBoxobdobje.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxobdobje.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBoxobdobje.Controls.Add(Me.UCDatumdoZbir)
        Me.GroupBoxobdobje.Controls.Add(Me.UCDatumodZbir)
        Me.GroupBoxobdobje.Controls.Add(Me.Label3)
        Me.GroupBoxobdobje.Controls.Add(Me.Label4)
        Me.GroupBoxobdobje.Location = New System.Drawing.Point(8, 0)
        Me.GroupBoxobdobje.Name = "GroupBoxobdobje"
        Me.GroupBoxobdobje.Size = New System.Drawing.Size(255, 51)
        Me.GroupBoxobdobje.TabIndex = 0
        Me.GroupBoxobdobje.TabStop = False
        Me.GroupBoxobdobje.Text = "Obdobje"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(131, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(24, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Do:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(24, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Od:"
        '
        'GroupBoxNasvojostran
        '
        Me.GroupBoxNasvojostran.Controls.Add(Me.CheckBoxNasvojostran)
        Me.GroupBoxNasvojostran.Location = New System.Drawing.Point(159, 236)
        Me.GroupBoxNasvojostran.Name = "GroupBoxNasvojostran"
        Me.GroupBoxNasvojostran.Size = New System.Drawing.Size(122, 35)
        Me.GroupBoxNasvojostran.TabIndex = 5
        Me.GroupBoxNasvojostran.TabStop = False
        '
        'CheckBoxNasvojostran
        '
        Me.CheckBoxNasvojostran.AutoSize = True
        Me.CheckBoxNasvojostran.Checked = True
        Me.CheckBoxNasvojostran.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxNasvojostran.Location = New System.Drawing.Point(14, 12)
        Me.CheckBoxNasvojostran.Name = "CheckBoxNasvojostran"
        Me.CheckBoxNasvojostran.Size = New System.Drawing.Size(94, 17)
        Me.CheckBoxNasvojostran.TabIndex = 0
        Me.CheckBoxNasvojostran.TabStop = False
        Me.CheckBoxNasvojostran.Text = "Na svojo stran"
        Me.CheckBoxNasvojostran.UseVisualStyleBackColor = True
        '
        'TabPageREK
        '
        Me.TabPageREK.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageREK.Controls.Add(Me.Panel3)
        Me.TabPageREK.Location = New System.Drawing.Point(4, 22)
        Me.TabPageREK.Name = "TabPageREK"
        Me.TabPageREK.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageREK.Size = New System.Drawing.Size(647, 403)
        Me.TabPageREK.TabIndex = 7
        Me.TabPageREK.Text = "Rek1 "
        Me.TabPageREK.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.CheckIzkljuciDodatkeREK)
        Me.Panel3.Controls.Add(Me.GroupBox149)
        Me.Panel3.Controls.Add(Me.GroupBox132)
        Me.Panel3.Controls.Add(Me.GroupBox131)
        Me.Panel3.Controls.Add(Me.GroupBox127)
        Me.Panel3.Controls.Add(Me.GroupBox128)
        Me.Panel3.Controls.Add(Me.GroupBox129)
        Me.Panel3.Controls.Add(Me.GroupBox130)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(641, 397)
        Me.Panel3.TabIndex = 6
        '
        'CheckIzkljuciDodatkeREK
        '
        Me.CheckIzkljuciDodatkeREK.AutoSize = True
        Me.CheckIzkljuciDodatkeREK.Location = New System.Drawing.Point(313, 363)
        Me.CheckIzkljuciDodatkeREK.Name = "CheckIzkljuciDodatkeREK"
        Me.CheckIzkljuciDodatkeREK.Size = New System.Drawing.Size(100, 17)
        Me.CheckIzkljuciDodatkeREK.TabIndex = 7
        Me.CheckIzkljuciDodatkeREK.TabStop = False
        Me.CheckIzkljuciDodatkeREK.Text = "Izključi dodatke"
        Me.CheckIzkljuciDodatkeREK.UseVisualStyleBackColor = True
        Me.CheckIzkljuciDodatkeREK.Visible = False
        '
        'GroupBox149
        '
        Me.GroupBox149.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox149.Controls.Add(Me.chkanalitika)
        Me.GroupBox149.Controls.Add(Me.chkrek)
        Me.GroupBox149.Location = New System.Drawing.Point(13, 343)
        Me.GroupBox149.Name = "GroupBox149"
        Me.GroupBox149.Size = New System.Drawing.Size(268, 46)
        Me.GroupBox149.TabIndex = 6
        Me.GroupBox149.TabStop = False
        '
        'chkanalitika
        '
        Me.chkanalitika.AutoSize = True
        Me.chkanalitika.Location = New System.Drawing.Point(132, 19)
        Me.chkanalitika.Name = "chkanalitika"
        Me.chkanalitika.Size = New System.Drawing.Size(124, 17)
        Me.chkanalitika.TabIndex = 1
        Me.chkanalitika.Text = "Izpis I-REK obrazcev"
        Me.chkanalitika.UseVisualStyleBackColor = True
        '
        'chkrek
        '
        Me.chkrek.AutoSize = True
        Me.chkrek.Checked = True
        Me.chkrek.Location = New System.Drawing.Point(12, 19)
        Me.chkrek.Name = "chkrek"
        Me.chkrek.Size = New System.Drawing.Size(118, 17)
        Me.chkrek.TabIndex = 0
        Me.chkrek.TabStop = True
        Me.chkrek.Text = "Izpis REK1 obrazca"
        Me.chkrek.UseVisualStyleBackColor = True
        '
        'GroupBox132
        '
        Me.GroupBox132.Controls.Add(Me.placilo)
        Me.GroupBox132.Controls.Add(Me.Procentprispevkov)
        Me.GroupBox132.Controls.Add(Me.Label100)
        Me.GroupBox132.Controls.Add(Me.Label98)
        Me.GroupBox132.Location = New System.Drawing.Point(415, 222)
        Me.GroupBox132.Name = "GroupBox132"
        Me.GroupBox132.Size = New System.Drawing.Size(213, 52)
        Me.GroupBox132.TabIndex = 4
        Me.GroupBox132.TabStop = False
        Me.GroupBox132.Text = "% plačila dajatev"
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(105, 28)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(41, 13)
        Me.Label100.TabIndex = 3
        Me.Label100.Text = "Plačilo:"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(62, 28)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(15, 13)
        Me.Label98.TabIndex = 2
        Me.Label98.Text = "%"
        '
        'GroupBox131
        '
        Me.GroupBox131.Controls.Add(Me.Label113)
        Me.GroupBox131.Controls.Add(Me.VD)
        Me.GroupBox131.Controls.Add(Me.XMLTip)
        Me.GroupBox131.Controls.Add(Me.Label103)
        Me.GroupBox131.Controls.Add(Me.Label102)
        Me.GroupBox131.Controls.Add(Me.XMLVdok)
        Me.GroupBox131.Controls.Add(Me.GumbPripraviXMLREK)
        Me.GroupBox131.Location = New System.Drawing.Point(13, 280)
        Me.GroupBox131.Name = "GroupBox131"
        Me.GroupBox131.Size = New System.Drawing.Size(615, 62)
        Me.GroupBox131.TabIndex = 5
        Me.GroupBox131.TabStop = False
        Me.GroupBox131.Text = "Izvoz v XML formatu za e-davke"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(11, 17)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(79, 13)
        Me.Label113.TabIndex = 96
        Me.Label113.Text = "Vrsta dohodka:"
        '
        'VD
        '
        Me.VD.FormattingEnabled = True
        Me.VD.ItemHeight = 13
        Me.VD.Location = New System.Drawing.Point(12, 32)
        Me.VD.Name = "VD"
        Me.VD.Size = New System.Drawing.Size(244, 21)
        Me.VD.TabIndex = 0
        Me.VD.Tag = ""
        '
        'XMLTip
        '
        Me.XMLTip.FormattingEnabled = True
        Me.XMLTip.ItemHeight = 13
        Me.XMLTip.Items.AddRange(New Object() {"O", "P", "A", "D"})
        Me.XMLTip.Location = New System.Drawing.Point(297, 32)
        Me.XMLTip.Name = "XMLTip"
        Me.XMLTip.Size = New System.Drawing.Size(32, 21)
        Me.XMLTip.TabIndex = 1
        Me.XMLTip.Tag = ""
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(257, 16)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(81, 13)
        Me.Label103.TabIndex = 94
        Me.Label103.Text = "Tip dokumenta:"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(345, 17)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(86, 13)
        Me.Label102.TabIndex = 93
        Me.Label102.Text = "Vezni dokument:"
        '
        'XMLVdok
        '
        Me.XMLVdok.Location = New System.Drawing.Point(347, 33)
        Me.XMLVdok.Name = "XMLVdok"
        Me.XMLVdok.Size = New System.Drawing.Size(100, 20)
        Me.XMLVdok.TabIndex = 2
        '
        'GumbPripraviXMLREK
        '
        Me.GumbPripraviXMLREK.Location = New System.Drawing.Point(520, 16)
        Me.GumbPripraviXMLREK.Name = "GumbPripraviXMLREK"
        Me.GumbPripraviXMLREK.Size = New System.Drawing.Size(89, 37)
        Me.GumbPripraviXMLREK.TabIndex = 92
        Me.GumbPripraviXMLREK.Text = "Pripravi XML"
        Me.GumbPripraviXMLREK.UseVisualStyleBackColor = True
        '
        'GroupBox127
        '
        Me.GroupBox127.Controls.Add(Me.Izplacilo)
        Me.GroupBox127.Controls.Add(Me.Label101)
        Me.GroupBox127.Controls.Add(Me.Datumdorek)
        Me.GroupBox127.Controls.Add(Me.Label16)
        Me.GroupBox127.Controls.Add(Me.datumodRek)
        Me.GroupBox127.Controls.Add(Me.Label97)
        Me.GroupBox127.Location = New System.Drawing.Point(13, 222)
        Me.GroupBox127.Name = "GroupBox127"
        Me.GroupBox127.Size = New System.Drawing.Size(396, 52)
        Me.GroupBox127.TabIndex = 3
        Me.GroupBox127.TabStop = False
        Me.GroupBox127.Text = "Izplačilo v več delih:"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(8, 24)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(102, 13)
        Me.Label101.TabIndex = 18
        Me.Label101.Text = "Zaporedno izplačilo:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(269, 24)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(24, 13)
        Me.Label16.TabIndex = 16
        Me.Label16.Text = "Do:"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(154, 25)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(24, 13)
        Me.Label97.TabIndex = 14
        Me.Label97.Text = "Od:"
        '
        'GroupBox128
        '
        Me.GroupBox128.Controls.Add(Me.ChkRekZbir)
        Me.GroupBox128.Controls.Add(Me.UCdateRekp)
        Me.GroupBox128.Controls.Add(Me.Label15)
        Me.GroupBox128.Controls.Add(Me.UCdateReki)
        Me.GroupBox128.Controls.Add(Me.UCdateReko)
        Me.GroupBox128.Controls.Add(Me.Label9)
        Me.GroupBox128.Controls.Add(Me.Label10)
        Me.GroupBox128.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox128.Name = "GroupBox128"
        Me.GroupBox128.Size = New System.Drawing.Size(615, 57)
        Me.GroupBox128.TabIndex = 0
        Me.GroupBox128.TabStop = False
        '
        'ChkRekZbir
        '
        Me.ChkRekZbir.Location = New System.Drawing.Point(548, 19)
        Me.ChkRekZbir.Name = "ChkRekZbir"
        Me.ChkRekZbir.Size = New System.Drawing.Size(61, 33)
        Me.ChkRekZbir.TabIndex = 13
        Me.ChkRekZbir.Text = "Zbir za mesec"
        Me.ChkRekZbir.UseVisualStyleBackColor = True
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(357, 31)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(96, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Text = "Datum prispevkov:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(187, 30)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(81, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Datum izplačila:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(8, 29)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 13)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Datum obračuna:"
        '
        'GroupBox129
        '
        Me.GroupBox129.Controls.Add(Me.Zap1rek)
        Me.GroupBox129.Controls.Add(Me.Label11)
        Me.GroupBox129.Controls.Add(Me.Label12)
        Me.GroupBox129.Controls.Add(Me.Zap0Rek)
        Me.GroupBox129.Location = New System.Drawing.Point(13, 64)
        Me.GroupBox129.Name = "GroupBox129"
        Me.GroupBox129.Size = New System.Drawing.Size(473, 76)
        Me.GroupBox129.TabIndex = 1
        Me.GroupBox129.TabStop = False
        Me.GroupBox129.Text = "Zaposleni"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 13)
        Me.Label11.TabIndex = 6
        Me.Label11.Text = "Do:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 5
        Me.Label12.Text = "Od:"
        '
        'GroupBox130
        '
        Me.GroupBox130.Controls.Add(Me.Label13)
        Me.GroupBox130.Controls.Add(Me.Label14)
        Me.GroupBox130.Controls.Add(Me.StrmDoRek)
        Me.GroupBox130.Controls.Add(Me.StrmOdRek)
        Me.GroupBox130.Location = New System.Drawing.Point(13, 142)
        Me.GroupBox130.Name = "GroupBox130"
        Me.GroupBox130.Size = New System.Drawing.Size(473, 74)
        Me.GroupBox130.TabIndex = 2
        Me.GroupBox130.TabStop = False
        Me.GroupBox130.Text = "Stroškovni nosilec"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(11, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "Do:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(11, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Od:"
        '
        'TabPageAjpes
        '
        Me.TabPageAjpes.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.TabPageAjpes.Controls.Add(Me.Panel4)
        Me.TabPageAjpes.Location = New System.Drawing.Point(4, 22)
        Me.TabPageAjpes.Name = "TabPageAjpes"
        Me.TabPageAjpes.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAjpes.Size = New System.Drawing.Size(647, 403)
        Me.TabPageAjpes.TabIndex = 8
        Me.TabPageAjpes.Text = "Ajpes"
        Me.TabPageAjpes.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.GroupBox174)
        Me.Panel4.Controls.Add(Me.GroupBox159)
        Me.Panel4.Controls.Add(Me.GroupBox138)
        Me.Panel4.Controls.Add(Me.GroupBox137)
        Me.Panel4.Controls.Add(Me.GroupBox133)
        Me.Panel4.Controls.Add(Me.GroupBox134)
        Me.Panel4.Controls.Add(Me.GroupBox135)
        Me.Panel4.Controls.Add(Me.GroupBox136)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(3, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(641, 397)
        Me.Panel4.TabIndex = 6
        '
        'GroupBox174
        '
        Me.GroupBox174.Controls.Add(Me.ChkAjpesZbir)
        Me.GroupBox174.Location = New System.Drawing.Point(492, 3)
        Me.GroupBox174.Name = "GroupBox174"
        Me.GroupBox174.Size = New System.Drawing.Size(126, 57)
        Me.GroupBox174.TabIndex = 1
        Me.GroupBox174.TabStop = False
        '
        'ChkAjpesZbir
        '
        Me.ChkAjpesZbir.Location = New System.Drawing.Point(21, 15)
        Me.ChkAjpesZbir.Name = "ChkAjpesZbir"
        Me.ChkAjpesZbir.Size = New System.Drawing.Size(95, 33)
        Me.ChkAjpesZbir.TabIndex = 0
        Me.ChkAjpesZbir.TabStop = False
        Me.ChkAjpesZbir.Text = "Zbir za mesec"
        Me.ChkAjpesZbir.UseVisualStyleBackColor = True
        '
        'GroupBox159
        '
        Me.GroupBox159.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox159.Controls.Add(Me.zapizplacila)
        Me.GroupBox159.Controls.Add(Me.Label141)
        Me.GroupBox159.Controls.Add(Me.skupstdeli)
        Me.GroupBox159.Controls.Add(Me.Skupstdelk)
        Me.GroupBox159.Controls.Add(Me.znesekreg)
        Me.GroupBox159.Controls.Add(Me.Label140)
        Me.GroupBox159.Controls.Add(Me.Label139)
        Me.GroupBox159.Controls.Add(Me.Label138)
        Me.GroupBox159.Location = New System.Drawing.Point(143, 280)
        Me.GroupBox159.Name = "GroupBox159"
        Me.GroupBox159.Size = New System.Drawing.Size(285, 105)
        Me.GroupBox159.TabIndex = 6
        Me.GroupBox159.TabStop = False
        Me.GroupBox159.Text = "REGRES"
        '
        'Label141
        '
        Me.Label141.AutoSize = True
        Me.Label141.Location = New System.Drawing.Point(12, 85)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(128, 13)
        Me.Label141.TabIndex = 3
        Me.Label141.Text = "Zaporedna štev. izplačila:"
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.Location = New System.Drawing.Point(12, 61)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(144, 13)
        Me.Label140.TabIndex = 2
        Me.Label140.Text = "Prejemnikov po ind. pogodbi:"
        '
        'Label139
        '
        Me.Label139.AutoSize = True
        Me.Label139.Location = New System.Drawing.Point(12, 38)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(144, 13)
        Me.Label139.TabIndex = 1
        Me.Label139.Text = "Prejemnikov po kol. pogodbi:"
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.Location = New System.Drawing.Point(12, 15)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(119, 13)
        Me.Label138.TabIndex = 0
        Me.Label138.Text = "Regres določen za leto:"
        '
        'GroupBox138
        '
        Me.GroupBox138.Controls.Add(Me.ChkPod)
        Me.GroupBox138.Controls.Add(Me.ButtonAjpesXML)
        Me.GroupBox138.Location = New System.Drawing.Point(434, 280)
        Me.GroupBox138.Name = "GroupBox138"
        Me.GroupBox138.Size = New System.Drawing.Size(107, 104)
        Me.GroupBox138.TabIndex = 7
        Me.GroupBox138.TabStop = False
        Me.GroupBox138.Text = "Izvoz "
        '
        'ChkPod
        '
        Me.ChkPod.AutoSize = True
        Me.ChkPod.Location = New System.Drawing.Point(9, 20)
        Me.ChkPod.Name = "ChkPod"
        Me.ChkPod.Size = New System.Drawing.Size(72, 17)
        Me.ChkPod.TabIndex = 0
        Me.ChkPod.TabStop = False
        Me.ChkPod.Text = "Podenote"
        Me.ChkPod.UseVisualStyleBackColor = True
        '
        'ButtonAjpesXML
        '
        Me.ButtonAjpesXML.Location = New System.Drawing.Point(9, 58)
        Me.ButtonAjpesXML.Name = "ButtonAjpesXML"
        Me.ButtonAjpesXML.Size = New System.Drawing.Size(89, 37)
        Me.ButtonAjpesXML.TabIndex = 1
        Me.ButtonAjpesXML.Text = "Pripravi XML "
        Me.ButtonAjpesXML.UseVisualStyleBackColor = True
        '
        'GroupBox137
        '
        Me.GroupBox137.BackColor = System.Drawing.Color.LightSteelBlue
        Me.GroupBox137.Controls.Add(Me.Stdel)
        Me.GroupBox137.Controls.Add(Me.Stur)
        Me.GroupBox137.Controls.Add(Me.minznesek)
        Me.GroupBox137.Controls.Add(Me.Label112)
        Me.GroupBox137.Controls.Add(Me.Label110)
        Me.GroupBox137.Controls.Add(Me.Label111)
        Me.GroupBox137.Location = New System.Drawing.Point(143, 219)
        Me.GroupBox137.Name = "GroupBox137"
        Me.GroupBox137.Size = New System.Drawing.Size(285, 57)
        Me.GroupBox137.TabIndex = 5
        Me.GroupBox137.TabStop = False
        Me.GroupBox137.Text = "PLAČA"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(66, 15)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(76, 13)
        Me.Label112.TabIndex = 4
        Me.Label112.Text = "Najnižja plača:"
        '
        'Label110
        '
        Me.Label110.Location = New System.Drawing.Point(162, 14)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(96, 14)
        Me.Label110.TabIndex = 3
        Me.Label110.Text = "Št.zap.z min.plačo:"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(6, 15)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(54, 13)
        Me.Label111.TabIndex = 2
        Me.Label111.Text = "Število ur:"
        '
        'GroupBox133
        '
        Me.GroupBox133.Controls.Add(Me.RadioButton4L)
        Me.GroupBox133.Controls.Add(Me.RadioButtonRegres)
        Me.GroupBox133.Controls.Add(Me.RadioButtonIzredna)
        Me.GroupBox133.Controls.Add(Me.RadioButtonZaostala)
        Me.GroupBox133.Controls.Add(Me.RadioButtonPlaca)
        Me.GroupBox133.Location = New System.Drawing.Point(13, 219)
        Me.GroupBox133.Name = "GroupBox133"
        Me.GroupBox133.Size = New System.Drawing.Size(128, 166)
        Me.GroupBox133.TabIndex = 4
        Me.GroupBox133.TabStop = False
        Me.GroupBox133.Text = "Vrsta poročila"
        '
        'RadioButton4L
        '
        Me.RadioButton4L.AutoSize = True
        Me.RadioButton4L.Location = New System.Drawing.Point(15, 130)
        Me.RadioButton4L.Name = "RadioButton4L"
        Me.RadioButton4L.Size = New System.Drawing.Size(80, 17)
        Me.RadioButton4L.TabIndex = 4
        Me.RadioButton4L.Text = "ZAP-SP/4L"
        Me.RadioButton4L.UseVisualStyleBackColor = True
        '
        'RadioButtonRegres
        '
        Me.RadioButtonRegres.AutoSize = True
        Me.RadioButtonRegres.Location = New System.Drawing.Point(15, 103)
        Me.RadioButtonRegres.Name = "RadioButtonRegres"
        Me.RadioButtonRegres.Size = New System.Drawing.Size(59, 17)
        Me.RadioButtonRegres.TabIndex = 3
        Me.RadioButtonRegres.Text = "Regres"
        Me.RadioButtonRegres.UseVisualStyleBackColor = True
        '
        'RadioButtonIzredna
        '
        Me.RadioButtonIzredna.AutoSize = True
        Me.RadioButtonIzredna.Location = New System.Drawing.Point(15, 79)
        Me.RadioButtonIzredna.Name = "RadioButtonIzredna"
        Me.RadioButtonIzredna.Size = New System.Drawing.Size(100, 17)
        Me.RadioButtonIzredna.TabIndex = 2
        Me.RadioButtonIzredna.Text = "Izredna izplačila"
        Me.RadioButtonIzredna.UseVisualStyleBackColor = True
        '
        'RadioButtonZaostala
        '
        Me.RadioButtonZaostala.AutoSize = True
        Me.RadioButtonZaostala.Location = New System.Drawing.Point(15, 52)
        Me.RadioButtonZaostala.Name = "RadioButtonZaostala"
        Me.RadioButtonZaostala.Size = New System.Drawing.Size(106, 17)
        Me.RadioButtonZaostala.TabIndex = 1
        Me.RadioButtonZaostala.Text = "Zaostala izplačila"
        Me.RadioButtonZaostala.UseVisualStyleBackColor = True
        '
        'RadioButtonPlaca
        '
        Me.RadioButtonPlaca.AutoSize = True
        Me.RadioButtonPlaca.Checked = True
        Me.RadioButtonPlaca.Location = New System.Drawing.Point(15, 28)
        Me.RadioButtonPlaca.Name = "RadioButtonPlaca"
        Me.RadioButtonPlaca.Size = New System.Drawing.Size(52, 17)
        Me.RadioButtonPlaca.TabIndex = 0
        Me.RadioButtonPlaca.TabStop = True
        Me.RadioButtonPlaca.Text = "Plača"
        Me.RadioButtonPlaca.UseVisualStyleBackColor = True
        '
        'GroupBox134
        '
        Me.GroupBox134.Controls.Add(Me.RegresPoIzplacilu)
        Me.GroupBox134.Controls.Add(Me.UCdateAjpesI)
        Me.GroupBox134.Controls.Add(Me.UCdateAjpesO)
        Me.GroupBox134.Controls.Add(Me.Label104)
        Me.GroupBox134.Controls.Add(Me.Label105)
        Me.GroupBox134.Location = New System.Drawing.Point(13, 3)
        Me.GroupBox134.Name = "GroupBox134"
        Me.GroupBox134.Size = New System.Drawing.Size(473, 57)
        Me.GroupBox134.TabIndex = 0
        Me.GroupBox134.TabStop = False
        '
        'RegresPoIzplacilu
        '
        Me.RegresPoIzplacilu.Location = New System.Drawing.Point(382, 10)
        Me.RegresPoIzplacilu.Name = "RegresPoIzplacilu"
        Me.RegresPoIzplacilu.Size = New System.Drawing.Size(85, 44)
        Me.RegresPoIzplacilu.TabIndex = 2
        Me.RegresPoIzplacilu.TabStop = False
        Me.RegresPoIzplacilu.Text = "Regres po datumu izplačila"
        Me.RegresPoIzplacilu.UseVisualStyleBackColor = True
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(190, 30)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(81, 13)
        Me.Label104.TabIndex = 8
        Me.Label104.Text = "Datum izplačila:"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(8, 29)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(89, 13)
        Me.Label105.TabIndex = 7
        Me.Label105.Text = "Datum obračuna:"
        '
        'GroupBox135
        '
        Me.GroupBox135.Controls.Add(Me.Zap1Ajpes)
        Me.GroupBox135.Controls.Add(Me.Label106)
        Me.GroupBox135.Controls.Add(Me.Label107)
        Me.GroupBox135.Controls.Add(Me.Zap0Ajpes)
        Me.GroupBox135.Location = New System.Drawing.Point(13, 66)
        Me.GroupBox135.Name = "GroupBox135"
        Me.GroupBox135.Size = New System.Drawing.Size(473, 71)
        Me.GroupBox135.TabIndex = 2
        Me.GroupBox135.TabStop = False
        Me.GroupBox135.Text = "Zaposleni"
        '
        'Label106
        '
        Me.Label106.AutoSize = True
        Me.Label106.Location = New System.Drawing.Point(11, 44)
        Me.Label106.Name = "Label106"
        Me.Label106.Size = New System.Drawing.Size(24, 13)
        Me.Label106.TabIndex = 6
        Me.Label106.Text = "Do:"
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(11, 17)
        Me.Label107.Name = "Label107"
    End Sub


End Class
