Partial Public Class Vkadri
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vkadri))
        Me.Label39.Text = "Splošna oljšava (rezidenti):"
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label40.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label40.Location = New System.Drawing.Point(110, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label40.Size = New System.Drawing.Size(94, 12)
        Me.Label40.TabIndex = 253
        Me.Label40.Text = "Osebna oljšava (starost):"
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label41.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label41.Location = New System.Drawing.Point(217, 0)
        Me.Label41.Name = "Label41"
        Me.Label41.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label41.Size = New System.Drawing.Size(94, 12)
        Me.Label41.TabIndex = 254
        Me.Label41.Text = "Posebna oljšava (otroci):"
        Me.solajsava.BackColor = System.Drawing.SystemColors.Window
        Me.solajsava.Bindtext = ""
        Me.solajsava.combobackcolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.solajsava.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.solajsava.DGcolsizes = "50,30,fill"
        Me.solajsava.DGwidth = 300.0!
        Me.solajsava.lblbackcolor = System.Drawing.SystemColors.Control
        Me.solajsava.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.solajsava.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.solajsava.lbltext = ""
        Me.solajsava.Location = New System.Drawing.Point(4, 16)
        Me.solajsava.Margin = New System.Windows.Forms.Padding(4)
        Me.solajsava.Name = "solajsava"
        Me.solajsava.Size = New System.Drawing.Size(74, 20)
        Me.solajsava.SQLcn = "OD"
        Me.solajsava.SQLdropdown = "select sifra as [Šifra],Tip,Opis from olajsave where tip='S'"
        Me.solajsava.SQLvalid = "Select sifra as [Šifra],Tip,Opis from olajsave where sifra='#Text#'  and tip='S'"
        Me.solajsava.SQLwherenum = "sifra>='#Text#' and tip='S'"
        Me.solajsava.sqlwherestring = "sifra>='#Text#' and tip='S'"
        Me.solajsava.sqlwherestringdo2 = "sifra>='#Text#' and tip='S'"
        Me.solajsava.TabIndex = 0
        Me.oolajsava.BackColor = System.Drawing.SystemColors.Window
        Me.oolajsava.Bindtext = ""
        Me.oolajsava.combobackcolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.oolajsava.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.oolajsava.DGcolsizes = "50,30,fill"
        Me.oolajsava.DGwidth = 300.0!
        Me.oolajsava.lblbackcolor = System.Drawing.SystemColors.Control
        Me.oolajsava.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.oolajsava.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.oolajsava.lbltext = ""
        Me.oolajsava.Location = New System.Drawing.Point(111, 16)
        Me.oolajsava.Margin = New System.Windows.Forms.Padding(4)
        Me.oolajsava.Name = "oolajsava"
        Me.oolajsava.Size = New System.Drawing.Size(83, 20)
        Me.oolajsava.SQLcn = "od"
        Me.oolajsava.SQLdropdown = "select sifra as [Šifra],Tip,Opis from olajsave where tip='O'"
        Me.oolajsava.SQLvalid = "Select sifra as [Šifra],Tip,Opis from olajsave where sifra='#Text#'  and tip='O'"
        Me.oolajsava.SQLwherenum = "sifra>='#Text#' and tip='O'"
        Me.oolajsava.sqlwherestring = "sifra>='#Text#' and tip='O'"
        Me.oolajsava.sqlwherestringdo2 = "sifra>='#Text#' and tip='O'"
        Me.oolajsava.TabIndex = 1
        Me.polajsava.BackColor = System.Drawing.SystemColors.Window
        Me.polajsava.Bindtext = ""
        Me.polajsava.combobackcolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.polajsava.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.polajsava.DGcolsizes = "50,30,fill"
        Me.polajsava.DGwidth = 300.0!
        Me.polajsava.lblbackcolor = System.Drawing.SystemColors.Control
        Me.polajsava.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.polajsava.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.polajsava.lbltext = ""
        Me.polajsava.Location = New System.Drawing.Point(218, 16)
        Me.polajsava.Margin = New System.Windows.Forms.Padding(4)
        Me.polajsava.Name = "polajsava"
        Me.polajsava.Size = New System.Drawing.Size(78, 20)
        Me.polajsava.SQLcn = "OD"
        Me.polajsava.SQLdropdown = "select sifra as [Šifra],Tip,Opis from olajsave where tip='P'"
        Me.polajsava.SQLvalid = "Select sifra as [Šifra],Tip,Opis from olajsave where sifra='#Text#'  and tip='P'"
        Me.polajsava.SQLwherenum = "sifra>='#Text#' and tip='P'"
        Me.polajsava.sqlwherestring = "sifra>='#Text#' and tip='P'"
        Me.polajsava.sqlwherestringdo2 = "sifra>='#Text#' and tip='P'"
        Me.polajsava.TabIndex = 2
        Me.TableLayoutPanel3.ColumnCount = 7
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel3.Controls.Add(Me.ButtonRazredi, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label32, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.pog, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.razred, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Label33, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label34, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label35, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label36, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.brutoura, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.brutolani, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.pokzneskep, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.letoosnove, 6, 1)
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(9, 19)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(685, 40)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'ButtonRazredi
        '
        Me.ButtonRazredi.Image = CType(resources.GetObject("ButtonRazredi.Image"), System.Drawing.Image)
        Me.ButtonRazredi.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonRazredi.Location = New System.Drawing.Point(218, 12)
        Me.ButtonRazredi.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonRazredi.Name = "ButtonRazredi"
        Me.ButtonRazredi.Size = New System.Drawing.Size(30, 22)
        Me.ButtonRazredi.TabIndex = 2
        Me.ButtonRazredi.TabStop = False
        Me.ButtonRazredi.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(3, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(103, 12)
        Me.Label5.TabIndex = 204
        Me.Label5.Text = "Kol./Indiv. pog.:"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label32.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label32.Location = New System.Drawing.Point(112, 0)
        Me.Label32.Name = "Label32"
        Me.Label32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label32.Size = New System.Drawing.Size(74, 12)
        Me.Label32.TabIndex = 234
        Me.Label32.Text = "Plačni razred :"
        '
        'pog
        '
        Me.pog.FormattingEnabled = True
        Me.pog.Items.AddRange(New Object() {"K", "I"})
        Me.pog.Location = New System.Drawing.Point(3, 15)
        Me.pog.Name = "pog"
        Me.pog.Size = New System.Drawing.Size(72, 21)
        Me.pog.TabIndex = 0
        '
        'razred
        '
        Me.razred.Bindtext = ""
        Me.razred.combobackcolor = System.Drawing.SystemColors.Window
        Me.razred.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.razred.DGwidth = 300.0!
        Me.razred.lblbackcolor = System.Drawing.SystemColors.Control
        Me.razred.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.razred.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.razred.lbltext = ""
        Me.razred.Location = New System.Drawing.Point(113, 16)
        Me.razred.Margin = New System.Windows.Forms.Padding(4)
        Me.razred.Name = "razred"
        Me.razred.Size = New System.Drawing.Size(101, 20)
        Me.razred.SQLcn = "OD"
        Me.razred.SQLdropdown = "select Razred, Opis from razredi "
        Me.razred.SQLvalid = "Select razred, opis from razredi where razred='#Text#'"
        Me.razred.SQLwherenum = "razred>='#Text#'"
        Me.razred.sqlwherestring = "razred>='#Text#'"
        Me.razred.sqlwherestringdo2 = "razred>='#Text#'"
        Me.razred.TabIndex = 1
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label33.Location = New System.Drawing.Point(251, 0)
        Me.Label33.Name = "Label33"
        Me.Label33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label33.Size = New System.Drawing.Size(55, 12)
        Me.Label33.TabIndex = 236
        Me.Label33.Text = "BOD/Uro:"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label34.Location = New System.Drawing.Point(360, 0)
        Me.Label34.Name = "Label34"
        Me.Label34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label34.Size = New System.Drawing.Size(91, 12)
        Me.Label34.TabIndex = 238
        Me.Label34.Text = "BOD/Uro-refund.:"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label35.Location = New System.Drawing.Point(469, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label35.Size = New System.Drawing.Size(74, 12)
        Me.Label35.TabIndex = 240
        Me.Label35.Text = "Indeks za ref.:"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label36.Location = New System.Drawing.Point(578, 0)
        Me.Label36.Name = "Label36"
        Me.Label36.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label36.Size = New System.Drawing.Size(69, 12)
        Me.Label36.TabIndex = 242
        Me.Label36.Text = "Leto osnove:"
        '
        'brutoura
        '
        Me.brutoura.Location = New System.Drawing.Point(251, 15)
        Me.brutoura.Name = "brutoura"
        Me.brutoura.Size = New System.Drawing.Size(88, 20)
        Me.brutoura.TabIndex = 3
        Me.brutoura.Text = "0,00"
        Me.brutoura.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.brutoura.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'brutolani
        '
        Me.brutolani.Location = New System.Drawing.Point(360, 15)
        Me.brutolani.Name = "brutolani"
        Me.brutolani.Size = New System.Drawing.Size(88, 20)
        Me.brutolani.TabIndex = 4
        Me.brutolani.Text = "0,00"
        Me.brutolani.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.brutolani.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'pokzneskep
        '
        Me.pokzneskep.Location = New System.Drawing.Point(469, 15)
        Me.pokzneskep.Name = "pokzneskep"
        Me.pokzneskep.Size = New System.Drawing.Size(88, 20)
        Me.pokzneskep.TabIndex = 5
        Me.pokzneskep.Text = "0,00"
        Me.pokzneskep.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.pokzneskep.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'letoosnove
        '
        Me.letoosnove.Location = New System.Drawing.Point(578, 15)
        Me.letoosnove.Name = "letoosnove"
        Me.letoosnove.NUMFormat = "####"
        Me.letoosnove.Size = New System.Drawing.Size(88, 20)
        Me.letoosnove.TabIndex = 6
        Me.letoosnove.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.letoosnove.Value = 0
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label27.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label27.Location = New System.Drawing.Point(588, 76)
        Me.Label27.Name = "Label27"
        Me.Label27.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label27.Size = New System.Drawing.Size(89, 13)
        Me.Label27.TabIndex = 225
        Me.Label27.Text = "Relacija - prevoz:"
        '
        'Label43
        '
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label43.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label43.Location = New System.Drawing.Point(515, 62)
        Me.Label43.Name = "Label43"
        Me.Label43.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label43.Size = New System.Drawing.Size(80, 27)
        Me.Label43.TabIndex = 260
        Me.Label43.Text = "Krajši čas - ur tedensko:"
        '
        'Label42
        '
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label42.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label42.Location = New System.Drawing.Point(437, 62)
        Me.Label42.Name = "Label42"
        Me.Label42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label42.Size = New System.Drawing.Size(94, 27)
        Me.Label42.TabIndex = 259
        Me.Label42.Text = "Fiksni procent dohodnine:"
        '
        'relacija
        '
        Me.relacija.Bindtext = ""
        Me.relacija.combobackcolor = System.Drawing.SystemColors.Window
        Me.relacija.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.relacija.DGcolsizes = "60,fill"
        Me.relacija.DGwidth = 300.0!
        Me.relacija.lblbackcolor = System.Drawing.SystemColors.Control
        Me.relacija.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.relacija.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.relacija.lbltext = ""
        Me.relacija.Location = New System.Drawing.Point(591, 90)
        Me.relacija.Name = "relacija"
        Me.relacija.Size = New System.Drawing.Size(68, 21)
        Me.relacija.SQLcn = "OD"
        Me.relacija.SQLdropdown = "Select Relacija,Opis from relacije"
        Me.relacija.SQLvalid = "Select Relacija, Opis from relacije where relacija='#Text#'"
        Me.relacija.SQLwherenum = "relacija>='#Text#'"
        Me.relacija.sqlwherestring = "opis like '%#Text#%' ORDER BY OPIS"
        Me.relacija.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY OPIS"
        Me.relacija.TabIndex = 5
        '
        'stopnjadohodnine
        '
        Me.stopnjadohodnine.Location = New System.Drawing.Point(440, 90)
        Me.stopnjadohodnine.Name = "stopnjadohodnine"
        Me.stopnjadohodnine.Size = New System.Drawing.Size(70, 20)
        Me.stopnjadohodnine.TabIndex = 3
        Me.stopnjadohodnine.Text = "0,00"
        Me.stopnjadohodnine.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.stopnjadohodnine.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'drugidelodajalec
        '
        Me.drugidelodajalec.BackColor = System.Drawing.Color.Transparent
        Me.drugidelodajalec.Cursor = System.Windows.Forms.Cursors.Default
        Me.drugidelodajalec.ForeColor = System.Drawing.SystemColors.ControlText
        Me.drugidelodajalec.Location = New System.Drawing.Point(337, 65)
        Me.drugidelodajalec.Name = "drugidelodajalec"
        Me.drugidelodajalec.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.drugidelodajalec.Size = New System.Drawing.Size(101, 41)
        Me.drugidelodajalec.TabIndex = 2
        Me.drugidelodajalec.TabStop = False
        Me.drugidelodajalec.Text = "Podjetje je drugi delodajalec"
        Me.drugidelodajalec.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Controls.Add(Me.razmerje)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.davcnajeidtujca)
        Me.GroupBox1.Controls.Add(Me.Nerezident)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(706, 164)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Osebni podatki, stalno prebivališče"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel7.ColumnCount = 5
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel7.Controls.Add(Me._lblLabels_8, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me._lblLabels_9, 1, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label26, 3, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Label9, 4, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.Ulica, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.ButtonPoste, 2, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Posta, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.kraj, 3, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.telefon, 4, 1)
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(5, 70)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(684, 40)
        Me.TableLayoutPanel7.TabIndex = 4
        '
        '_lblLabels_8
        '
        Me._lblLabels_8.AutoSize = True
        Me._lblLabels_8.BackColor = System.Drawing.Color.Transparent
        Me._lblLabels_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_8.Location = New System.Drawing.Point(3, 0)
        Me._lblLabels_8.Name = "_lblLabels_8"
        Me._lblLabels_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_8.Size = New System.Drawing.Size(34, 13)
        Me._lblLabels_8.TabIndex = 203
        Me._lblLabels_8.Text = "Ulica:"
        '
        '_lblLabels_9
        '
        Me._lblLabels_9.AutoSize = True
        Me._lblLabels_9.BackColor = System.Drawing.Color.Transparent
        Me._lblLabels_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_9.Location = New System.Drawing.Point(236, 0)
        Me._lblLabels_9.Name = "_lblLabels_9"
        Me._lblLabels_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_9.Size = New System.Drawing.Size(37, 13)
        Me._lblLabels_9.TabIndex = 205
        Me._lblLabels_9.Text = "Pošta:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label26.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label26.Location = New System.Drawing.Point(336, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label26.Size = New System.Drawing.Size(28, 13)
        Me.Label26.TabIndex = 224
        Me.Label26.Text = "Kraj:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(569, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label9.Size = New System.Drawing.Size(46, 13)
        Me.Label9.TabIndex = 226
        Me.Label9.Text = "Telefon:"
        '
        'Ulica
        '
        Me.Ulica.AcceptsReturn = True
        Me.Ulica.BackColor = System.Drawing.SystemColors.Window
        Me.Ulica.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Ulica.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Ulica.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Ulica.Location = New System.Drawing.Point(3, 16)
        Me.Ulica.MaxLength = 30
        Me.Ulica.Name = "Ulica"
        Me.Ulica.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Ulica.Size = New System.Drawing.Size(227, 20)
        Me.Ulica.TabIndex = 0
        '
        'ButtonPoste
        '
        Me.ButtonPoste.Image = CType(resources.GetObject("ButtonPoste.Image"), System.Drawing.Image)
        Me.ButtonPoste.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonPoste.Location = New System.Drawing.Point(303, 13)
        Me.ButtonPoste.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonPoste.Name = "ButtonPoste"
        Me.ButtonPoste.Size = New System.Drawing.Size(30, 22)
        Me.ButtonPoste.TabIndex = 2
        Me.ButtonPoste.TabStop = False
        Me.ButtonPoste.UseVisualStyleBackColor = True
        '
        'Posta
        '
        Me.Posta.BackColor = System.Drawing.SystemColors.Window
        Me.Posta.Bindtext = ""
        Me.Posta.combobackcolor = System.Drawing.SystemColors.Window
        Me.Posta.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Posta.DGcolsizes = "60,160"
        Me.Posta.DGwidth = 330.0!
        Me.Posta.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Posta.lblbackcolor = System.Drawing.SystemColors.Control
        Me.Posta.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Posta.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.Posta.lbltext = ""
        Me.Posta.Location = New System.Drawing.Point(236, 16)
        Me.Posta.Name = "Posta"
        Me.Posta.Size = New System.Drawing.Size(64, 21)
        Me.Posta.SQLdropdown = "Select posta as Pošta, Kraj  from kraji"
        Me.Posta.SQLvalid = "Select posta, kraj from kraji where posta='#Text#'"
        Me.Posta.SQLwherenum = "posta>='#Text#'"
        Me.Posta.sqlwherestring = "kraj like '%#Text#%' ORDER BY kraj"
        Me.Posta.sqlwherestringdo2 = "kraj >= '#Text#' ORDER BY kraj"
        Me.Posta.TabIndex = 1
        Me.Posta.Tag = "posta"
        '
        'kraj
        '
        Me.kraj.BackColor = System.Drawing.SystemColors.Window
        Me.kraj.Dock = System.Windows.Forms.DockStyle.Fill
        Me.kraj.Location = New System.Drawing.Point(336, 16)
        Me.kraj.Name = "kraj"
        Me.kraj.Size = New System.Drawing.Size(227, 20)
        Me.kraj.TabIndex = 3
        '
        'telefon
        '
        Me.telefon.AcceptsReturn = True
        Me.telefon.BackColor = System.Drawing.SystemColors.Window
        Me.telefon.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.telefon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.telefon.ForeColor = System.Drawing.SystemColors.ControlText
        Me.telefon.Location = New System.Drawing.Point(569, 16)
        Me.telefon.MaxLength = 25
        Me.telefon.Name = "telefon"
        Me.telefon.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.telefon.Size = New System.Drawing.Size(112, 20)
        Me.telefon.TabIndex = 4
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel6.ColumnCount = 5
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 31.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.ButtonObcine, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.ButtonDrzave, 3, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.drzavljanstvo, 4, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.Label31, 4, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label29, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.Label30, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.obcina, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.drzava, 2, 1)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(6, 113)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(684, 40)
        Me.TableLayoutPanel6.TabIndex = 5
        '
        'ButtonObcine
        '
        Me.ButtonObcine.Image = CType(resources.GetObject("ButtonObcine.Image"), System.Drawing.Image)
        Me.ButtonObcine.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonObcine.Location = New System.Drawing.Point(249, 13)
        Me.ButtonObcine.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonObcine.Name = "ButtonObcine"
        Me.ButtonObcine.Size = New System.Drawing.Size(30, 22)
        Me.ButtonObcine.TabIndex = 1
        Me.ButtonObcine.TabStop = False
        Me.ButtonObcine.UseVisualStyleBackColor = True
        '
        'ButtonDrzave
        '
        Me.ButtonDrzave.Image = CType(resources.GetObject("ButtonDrzave.Image"), System.Drawing.Image)
        Me.ButtonDrzave.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ButtonDrzave.Location = New System.Drawing.Point(528, 13)
        Me.ButtonDrzave.Margin = New System.Windows.Forms.Padding(0)
        Me.ButtonDrzave.Name = "ButtonDrzave"
        Me.ButtonDrzave.Size = New System.Drawing.Size(31, 22)
        Me.ButtonDrzave.TabIndex = 3
        Me.ButtonDrzave.TabStop = False
        Me.ButtonDrzave.UseVisualStyleBackColor = True
        '
        'drzavljanstvo
        '
        Me.drzavljanstvo.AcceptsReturn = True
        Me.drzavljanstvo.BackColor = System.Drawing.SystemColors.Window
        Me.drzavljanstvo.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.drzavljanstvo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.drzavljanstvo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.drzavljanstvo.Location = New System.Drawing.Point(562, 16)
        Me.drzavljanstvo.MaxLength = 30
        Me.drzavljanstvo.Name = "drzavljanstvo"
        Me.drzavljanstvo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.drzavljanstvo.Size = New System.Drawing.Size(119, 20)
        Me.drzavljanstvo.TabIndex = 4
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label31.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label31.Location = New System.Drawing.Point(562, 0)
        Me.Label31.Name = "Label31"
        Me.Label31.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label31.Size = New System.Drawing.Size(74, 13)
        Me.Label31.TabIndex = 234
        Me.Label31.Text = "Državljanstvo:"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label29.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label29.Location = New System.Drawing.Point(3, 0)
        Me.Label29.Name = "Label29"
        Me.Label29.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label29.Size = New System.Drawing.Size(44, 13)
        Me.Label29.TabIndex = 232
        Me.Label29.Text = "Občina:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label30.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label30.Location = New System.Drawing.Point(282, 0)
        Me.Label30.Name = "Label30"
        Me.Label30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label30.Size = New System.Drawing.Size(44, 13)
        Me.Label30.TabIndex = 233
        Me.Label30.Text = "Država:"
        '
        'obcina
        '
        Me.obcina.AutoSize = True
        Me.obcina.Bindtext = ""
        Me.obcina.combobackcolor = System.Drawing.SystemColors.Window
        Me.obcina.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.obcina.DGcolsizes = "60,fill"
        Me.obcina.DGwidth = 0.0!
        Me.obcina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.obcina.lblbackcolor = System.Drawing.SystemColors.GradientActiveCaption
        Me.obcina.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.obcina.lblforecolor = System.Drawing.Color.Blue
        Me.obcina.lbltext = ""
        Me.obcina.Location = New System.Drawing.Point(3, 16)
        Me.obcina.Name = "obcina"
        Me.obcina.Size = New System.Drawing.Size(243, 21)
        Me.obcina.SQLcn = "OD"
        Me.obcina.SQLdropdown = "Select sifra as [Občina], ime_obcine as [Ime]  from obcine"
        Me.obcina.SQLvalid = "Select sifra as [Občina], ime_obcine as [Ime]  from obcine where sifra='#Text#'"
        Me.obcina.SQLwherenum = "sifra>='#Text#'"
        Me.obcina.sqlwherestring = "ime_obcine like '%#Text#%' ORDER BY ime_obcine"
        Me.obcina.sqlwherestringdo2 = "ime_obcine >= '#Text#' ORDER BY ime_obcine"
        Me.obcina.TabIndex = 0
        Me.obcina.textsize = 60.0!
        '
        'drzava
        '
        Me.drzava.AutoSize = True
        Me.drzava.Bindtext = ""
        Me.drzava.combobackcolor = System.Drawing.SystemColors.Window
        Me.drzava.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.drzava.DGcolsizes = "60,fill"
        Me.drzava.DGwidth = 0.0!
        Me.drzava.Dock = System.Windows.Forms.DockStyle.Fill
        Me.drzava.lblbackcolor = System.Drawing.SystemColors.GradientActiveCaption
        Me.drzava.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.drzava.lblforecolor = System.Drawing.Color.Blue
        Me.drzava.lbltext = ""
        Me.drzava.Location = New System.Drawing.Point(282, 16)
        Me.drzava.Name = "drzava"
        Me.drzava.Size = New System.Drawing.Size(243, 21)
        Me.drzava.SQLcn = "OD"
        Me.drzava.SQLdropdown = "Select sifra as [Država], ime_drzave as [Ime]  from drzave"
        Me.drzava.SQLvalid = "Select sifra as [Država], ime_drzave as [Ime]  from drzave where sifra='#Text#'"
        Me.drzava.SQLwherenum = "sifra>='#Text#'"
        Me.drzava.sqlwherestring = "ime_drzave  like '%#Text#%' ORDER BY ime_drzave "
        Me.drzava.sqlwherestringdo2 = "ime_drzave >= '#Text#' order by ime_drzave "
        Me.drzava.TabIndex = 2
        Me.drzava.textsize = 60.0!
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 5
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me._lblLabels_17, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.oznaka, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.priimek, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.ime, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.emso, 3, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.davcna, 4, 1)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(6, 15)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(518, 49)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label1.Location = New System.Drawing.Point(3, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label1.Size = New System.Drawing.Size(64, 13)
        Me.Label1.TabIndex = 217
        Me.Label1.Text = "Številka:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label2.Location = New System.Drawing.Point(73, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label2.Size = New System.Drawing.Size(159, 13)
        Me.Label2.TabIndex = 199
        Me.Label2.Text = "Priimek:"
        '
        '_lblLabels_17
        '
        Me._lblLabels_17.AutoSize = True
        Me._lblLabels_17.BackColor = System.Drawing.Color.Transparent
        Me._lblLabels_17.Cursor = System.Windows.Forms.Cursors.Default
        Me._lblLabels_17.Dock = System.Windows.Forms.DockStyle.Bottom
        Me._lblLabels_17.ForeColor = System.Drawing.SystemColors.ControlText
        Me._lblLabels_17.Location = New System.Drawing.Point(238, 7)
        Me._lblLabels_17.Name = "_lblLabels_17"
        Me._lblLabels_17.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLabels_17.Size = New System.Drawing.Size(104, 13)
        Me._lblLabels_17.TabIndex = 200
        Me._lblLabels_17.Text = "Ime:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label25.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label25.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label25.Location = New System.Drawing.Point(348, 7)
        Me.Label25.Name = "Label25"
        Me.Label25.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label25.Size = New System.Drawing.Size(94, 13)
        Me.Label25.TabIndex = 215
        Me.Label25.Text = "Emšo:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label6.Location = New System.Drawing.Point(448, 7)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label6.Size = New System.Drawing.Size(67, 13)
        Me.Label6.TabIndex = 213
        Me.Label6.Text = "Davčna št.:"
        '
        'oznaka
        '
        Me.oznaka.AcceptsReturn = True
        Me.oznaka.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.oznaka.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.oznaka.Dock = System.Windows.Forms.DockStyle.Fill
        Me.oznaka.ForeColor = System.Drawing.SystemColors.ControlText
        Me.oznaka.Location = New System.Drawing.Point(3, 23)
        Me.oznaka.MaxLength = 0
        Me.oznaka.Name = "oznaka"
        Me.oznaka.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.oznaka.Size = New System.Drawing.Size(64, 20)
        Me.oznaka.TabIndex = 0
        Me.oznaka.Tag = ""
        '
        'priimek
        '
        Me.priimek.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.priimek.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.priimek.Dock = System.Windows.Forms.DockStyle.Fill
        Me.priimek.ForeColor = System.Drawing.SystemColors.ControlText
        Me.priimek.Location = New System.Drawing.Point(73, 23)
        Me.priimek.MaxLength = 40
        Me.priimek.Name = "priimek"
        Me.priimek.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.priimek.Size = New System.Drawing.Size(159, 20)
        Me.priimek.TabIndex = 1
        '
        'ime
        '
        Me.ime.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ime.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.ime.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ime.Location = New System.Drawing.Point(238, 23)
        Me.ime.MaxLength = 40
        Me.ime.Name = "ime"
        Me.ime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ime.Size = New System.Drawing.Size(104, 20)
        Me.ime.TabIndex = 2
        '
        'emso
        '
        Me.emso.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.emso.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.emso.Dock = System.Windows.Forms.DockStyle.Fill
        Me.emso.ForeColor = System.Drawing.SystemColors.ControlText
        Me.emso.Location = New System.Drawing.Point(348, 23)
        Me.emso.MaxLength = 40
        Me.emso.Name = "emso"
        Me.emso.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.emso.Size = New System.Drawing.Size(94, 20)
        Me.emso.TabIndex = 3
        '
        'davcna
        '
        Me.davcna.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.davcna.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.davcna.Dock = System.Windows.Forms.DockStyle.Fill
        Me.davcna.ForeColor = System.Drawing.SystemColors.ControlText
        Me.davcna.Location = New System.Drawing.Point(448, 23)
        Me.davcna.MaxLength = 40
        Me.davcna.Name = "davcna"
        Me.davcna.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.davcna.Size = New System.Drawing.Size(67, 20)
        Me.davcna.TabIndex = 4
        '
        'razmerje
        '
        Me.razmerje.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.razmerje.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.razmerje.FormattingEnabled = True
        Me.razmerje.Items.AddRange(New Object() {"D", "N", "P", "Z"})
        Me.razmerje.Location = New System.Drawing.Point(629, 37)
        Me.razmerje.Name = "razmerje"
        Me.razmerje.Size = New System.Drawing.Size(51, 21)
        Me.razmerje.TabIndex = 3
        '
        'Label24
        '
        Me.Label24.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label24.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label24.Location = New System.Drawing.Point(626, 24)
        Me.Label24.Name = "Label24"
        Me.Label24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label24.Size = New System.Drawing.Size(54, 13)
        Me.Label24.TabIndex = 222
        Me.Label24.Text = "Razmerje:"
        '
        'davcnajeidtujca
        '
        Me.davcnajeidtujca.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.davcnajeidtujca.BackColor = System.Drawing.Color.Transparent
        Me.davcnajeidtujca.Cursor = System.Windows.Forms.Cursors.Default
        Me.davcnajeidtujca.ForeColor = System.Drawing.SystemColors.ControlText
        Me.davcnajeidtujca.Location = New System.Drawing.Point(533, 23)
        Me.davcnajeidtujca.Name = "davcnajeidtujca"
        Me.davcnajeidtujca.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.davcnajeidtujca.Size = New System.Drawing.Size(93, 17)
        Me.davcnajeidtujca.TabIndex = 2
        Me.davcnajeidtujca.TabStop = False
        Me.davcnajeidtujca.Text = "DŠ je ID tujca"
        Me.davcnajeidtujca.UseVisualStyleBackColor = False
        Me.davcnajeidtujca.Visible = False
        '
        'Nerezident
        '
        Me.Nerezident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Nerezident.AutoSize = True
        Me.Nerezident.BackColor = System.Drawing.Color.Transparent
        Me.Nerezident.Cursor = System.Windows.Forms.Cursors.Default
        Me.Nerezident.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Nerezident.Location = New System.Drawing.Point(533, 41)
        Me.Nerezident.Name = "Nerezident"
        Me.Nerezident.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Nerezident.Size = New System.Drawing.Size(77, 17)
        Me.Nerezident.TabIndex = 1
        Me.Nerezident.TabStop = False
        Me.Nerezident.Text = "Nerezident"
        Me.Nerezident.UseVisualStyleBackColor = False
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.PanelPOGBOTTOM)
        Me.TabPage2.Controls.Add(Me.PanelPOGFILL)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(715, 528)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Dodatni podatki"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'PanelPOGBOTTOM
        '
        Me.PanelPOGBOTTOM.BackColor = System.Drawing.SystemColors.Control
        Me.PanelPOGBOTTOM.Controls.Add(Me.GroupBox12)
        Me.PanelPOGBOTTOM.Controls.Add(Me.GroupBox7)
        Me.PanelPOGBOTTOM.Controls.Add(Me.GroupBox6)
        Me.PanelPOGBOTTOM.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelPOGBOTTOM.Location = New System.Drawing.Point(3, 346)
        Me.PanelPOGBOTTOM.Name = "PanelPOGBOTTOM"
        Me.PanelPOGBOTTOM.Padding = New System.Windows.Forms.Padding(0, 10, 0, 0)
        Me.PanelPOGBOTTOM.Size = New System.Drawing.Size(709, 129)
        Me.PanelPOGBOTTOM.TabIndex = 1
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.RegstevVozila)
        Me.GroupBox12.Controls.Add(Me.Label121)
        Me.GroupBox12.Location = New System.Drawing.Point(550, 60)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(148, 61)
        Me.GroupBox12.TabIndex = 5
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Boniteta za osebno vozilo"
        '
        'RegstevVozila
        '
        Me.RegstevVozila.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.RegstevVozila.Location = New System.Drawing.Point(35, 35)
        Me.RegstevVozila.Name = "RegstevVozila"
        Me.RegstevVozila.Size = New System.Drawing.Size(100, 20)
        Me.RegstevVozila.TabIndex = 6
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(6, 16)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(72, 13)
        Me.Label121.TabIndex = 0
        Me.Label121.Text = "Reg. številka:"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel11)
        Me.GroupBox7.Location = New System.Drawing.Point(5, 58)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(364, 66)
        Me.GroupBox7.TabIndex = 4
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Dopust ( v urah)"
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel11.ColumnCount = 3
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel11.Controls.Add(Me.Label7, 1, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label8, 2, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.Label4, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.lanskidopust, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.letnidopust, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.dopust, 2, 1)
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(14, 19)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 32.03883!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 67.96117!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(344, 44)
        Me.TableLayoutPanel11.TabIndex = 263
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label7.Location = New System.Drawing.Point(117, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label7.Size = New System.Drawing.Size(108, 14)
        Me.Label7.TabIndex = 253
        Me.Label7.Text = "Redni letni dopust:"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(231, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.RightToLeft = System.Windows.Forms.RightToLeft.No
    End Sub

End Class
