Partial Class Vkadri
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer.
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label62)
        Me.GroupBox8.Controls.Add(Me.datumpogodbe)
        Me.GroupBox8.Controls.Add(Me.Label61)
        Me.GroupBox8.Controls.Add(Me.poklicnaziv)
        Me.GroupBox8.Controls.Add(Me.Label51)
        Me.GroupBox8.Controls.Add(Me.dm)
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel14)
        Me.GroupBox8.Controls.Add(Me.detasiran)
        Me.GroupBox8.Controls.Add(Me.Label47)
        Me.GroupBox8.Controls.Add(Me.del_mesto)
        Me.GroupBox8.Controls.Add(Me.Label28)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox8.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(5)
        Me.GroupBox8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBox8.Size = New System.Drawing.Size(709, 412)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Delovno mesto, izobrazba, drugi podatki o pogodbi"
        '
        'Pogodba
        '
        Me.Pogodba.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pogodba.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pogodba.Location = New System.Drawing.Point(532, 138)
        Me.Pogodba.Name = "Pogodba"
        Me.Pogodba.Size = New System.Drawing.Size(146, 20)
        Me.Pogodba.TabIndex = 8
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label95.Location = New System.Drawing.Point(433, 141)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(93, 13)
        Me.Label95.TabIndex = 281
        Me.Label95.Text = "Številka pogodbe:"
        '
        'usposobljenost
        '
        Me.usposobljenost.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.usposobljenost.Bindtext = ""
        Me.usposobljenost.combobackcolor = System.Drawing.SystemColors.Window
        Me.usposobljenost.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.usposobljenost.DGcolsizes = "60,fill"
        Me.usposobljenost.DGwidth = 330.0!
        Me.usposobljenost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usposobljenost.lblbackcolor = System.Drawing.SystemColors.Control
        Me.usposobljenost.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.usposobljenost.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.usposobljenost.lbltext = ""
        Me.usposobljenost.Location = New System.Drawing.Point(473, 24)
        Me.usposobljenost.Name = "usposobljenost"
        Me.usposobljenost.Size = New System.Drawing.Size(56, 21)
        Me.usposobljenost.SQLcn = "OD"
        Me.usposobljenost.SQLdropdown = "select sifra as [Šifra],Naziv from enote"
        Me.usposobljenost.SQLvalid = "select sifra,naziv from enote where sifra='#Text#'"
        Me.usposobljenost.SQLwherenum = "sifra>='#Text#'"
        Me.usposobljenost.sqlwherestring = "naziv like '%#Text#%' ORDER BY naziv"
        Me.usposobljenost.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY naziv"
        Me.usposobljenost.TabIndex = 2
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label72.Location = New System.Drawing.Point(168, 184)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(74, 13)
        Me.Label72.TabIndex = 280
        Me.Label72.Text = "2-določen čas"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label71.Location = New System.Drawing.Point(168, 171)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(89, 13)
        Me.Label71.TabIndex = 279
        Me.Label71.Text = "1- nedoločen čas"
        '
        'delovnorazmerje
        '
        Me.delovnorazmerje.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.delovnorazmerje.FormattingEnabled = True
        Me.delovnorazmerje.Items.AddRange(New Object() {"1", "2"})
        Me.delovnorazmerje.Location = New System.Drawing.Point(122, 173)
        Me.delovnorazmerje.Name = "delovnorazmerje"
        Me.delovnorazmerje.Size = New System.Drawing.Size(41, 21)
        Me.delovnorazmerje.TabIndex = 9
        '
        'GroupBox9
        '
        Me.GroupBox9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GroupBox9.Controls.Add(Me.A025)
        Me.GroupBox9.Controls.Add(Me.A024)
        Me.GroupBox9.Controls.Add(Me.datum_do30)
        Me.GroupBox9.Controls.Add(Me.Label119)
        Me.GroupBox9.Controls.Add(Me.Chk_do30)
        Me.GroupBox9.Controls.Add(Me.Label118)
        Me.GroupBox9.Controls.Add(Me.Label117)
        Me.GroupBox9.Controls.Add(Me.datum_0kratDO)
        Me.GroupBox9.Controls.Add(Me.datum_vraciloDO)
        Me.GroupBox9.Controls.Add(Me.Chk_0krat)
        Me.GroupBox9.Controls.Add(Me.Chk_5krat)
        Me.GroupBox9.Controls.Add(Me.Chk_vracilo)
        Me.GroupBox9.Controls.Add(Me.Chk_starost)
        Me.GroupBox9.Controls.Add(Me.Chk_nad60)
        Me.GroupBox9.Controls.Add(Me.posebni5)
        Me.GroupBox9.Controls.Add(Me.posebni4)
        Me.GroupBox9.Controls.Add(Me.posebni3)
        Me.GroupBox9.Controls.Add(Me.posebni2)
        Me.GroupBox9.Controls.Add(Me.posebni1)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(0, 300)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(709, 112)
        Me.GroupBox9.TabIndex = 13
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Posebni podatki"
        '
        'A025
        '
        Me.A025.AutoSize = True
        Me.A025.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.A025.Location = New System.Drawing.Point(165, 84)
        Me.A025.Name = "A025"
        Me.A025.Size = New System.Drawing.Size(147, 17)
        Me.A025.TabIndex = 15
        Me.A025.TabStop = False
        Me.A025.Text = "Po zak. druge članice EU"
        Me.A025.UseVisualStyleBackColor = True
        '
        'A024
        '
        Me.A024.AutoSize = True
        Me.A024.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.A024.Location = New System.Drawing.Point(6, 84)
        Me.A024.Name = "A024"
        Me.A024.Size = New System.Drawing.Size(146, 17)
        Me.A024.TabIndex = 14
        Me.A024.TabStop = False
        Me.A024.Text = "Ni zav.po 15. ali 20.členu"
        Me.A024.UseVisualStyleBackColor = True
        '
        'datum_do30
        '
        Me.datum_do30.Location = New System.Drawing.Point(204, 61)
        Me.datum_do30.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datum_do30.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datum_do30.Name = "datum_do30"
        Me.datum_do30.Size = New System.Drawing.Size(100, 21)
        Me.datum_do30.TabIndex = 11
        Me.datum_do30.textbackcolor = System.Drawing.SystemColors.Window
        Me.datum_do30.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datum_do30.Value = Nothing
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label119.Location = New System.Drawing.Point(125, 62)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(73, 13)
        Me.Label119.TabIndex = 271
        Me.Label119.Text = "Oprostitev do:"
        '
        'Chk_do30
        '
        Me.Chk_do30.AutoSize = True
        Me.Chk_do30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_do30.Location = New System.Drawing.Point(165, 42)
        Me.Chk_do30.Name = "Chk_do30"
        Me.Chk_do30.Size = New System.Drawing.Size(124, 17)
        Me.Chk_do30.TabIndex = 6
        Me.Chk_do30.TabStop = False
        Me.Chk_do30.Text = "Oprostitev (do 30 let)"
        Me.Chk_do30.UseVisualStyleBackColor = True
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label118.Location = New System.Drawing.Point(495, 65)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(105, 13)
        Me.Label118.TabIndex = 269
        Me.Label118.Text = "Oprostitev brezp. do:"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label117.Location = New System.Drawing.Point(311, 65)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(57, 13)
        Me.Label117.TabIndex = 268
        Me.Label117.Text = "Vračilo do:"
        '
        'datum_0kratDO
        '
        Me.datum_0kratDO.Location = New System.Drawing.Point(605, 62)
        Me.datum_0kratDO.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datum_0kratDO.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datum_0kratDO.Name = "datum_0kratDO"
        Me.datum_0kratDO.Size = New System.Drawing.Size(100, 21)
        Me.datum_0kratDO.TabIndex = 13
        Me.datum_0kratDO.textbackcolor = System.Drawing.SystemColors.Window
        Me.datum_0kratDO.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datum_0kratDO.Value = Nothing
        '
        'datum_vraciloDO
        '
        Me.datum_vraciloDO.Location = New System.Drawing.Point(374, 62)
        Me.datum_vraciloDO.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datum_vraciloDO.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datum_vraciloDO.Name = "datum_vraciloDO"
        Me.datum_vraciloDO.Size = New System.Drawing.Size(100, 21)
        Me.datum_vraciloDO.TabIndex = 12
        Me.datum_vraciloDO.textbackcolor = System.Drawing.SystemColors.Window
        Me.datum_vraciloDO.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datum_vraciloDO.Value = Nothing
        '
        'Chk_0krat
        '
        Me.Chk_0krat.AutoSize = True
        Me.Chk_0krat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_0krat.Location = New System.Drawing.Point(589, 42)
        Me.Chk_0krat.Name = "Chk_0krat"
        Me.Chk_0krat.Size = New System.Drawing.Size(120, 17)
        Me.Chk_0krat.TabIndex = 9
        Me.Chk_0krat.TabStop = False
        Me.Chk_0krat.Text = "Oprost. prisp. brezp."
        Me.Chk_0krat.UseVisualStyleBackColor = True
        '
        'Chk_5krat
        '
        Me.Chk_5krat.AutoSize = True
        Me.Chk_5krat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_5krat.Location = New System.Drawing.Point(453, 42)
        Me.Chk_5krat.Name = "Chk_5krat"
        Me.Chk_5krat.Size = New System.Drawing.Size(111, 17)
        Me.Chk_5krat.TabIndex = 8
        Me.Chk_5krat.TabStop = False
        Me.Chk_5krat.Text = "5x prisp. za brezp."
        Me.Chk_5krat.UseVisualStyleBackColor = True
        '
        'Chk_vracilo
        '
        Me.Chk_vracilo.AutoSize = True
        Me.Chk_vracilo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_vracilo.Location = New System.Drawing.Point(310, 42)
        Me.Chk_vracilo.Name = "Chk_vracilo"
        Me.Chk_vracilo.Size = New System.Drawing.Size(136, 17)
        Me.Chk_vracilo.TabIndex = 7
        Me.Chk_vracilo.TabStop = False
        Me.Chk_vracilo.Text = "Vračilo prisp. - 157.člen"
        Me.Chk_vracilo.UseVisualStyleBackColor = True
        '
        'Chk_starost
        '
        Me.Chk_starost.AutoSize = True
        Me.Chk_starost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_starost.Location = New System.Drawing.Point(6, 39)
        Me.Chk_starost.Name = "Chk_starost"
        Me.Chk_starost.Size = New System.Drawing.Size(146, 17)
        Me.Chk_starost.TabIndex = 5
        Me.Chk_starost.TabStop = False
        Me.Chk_starost.Text = "Pogoji za predčasno pok."
        Me.Chk_starost.UseVisualStyleBackColor = True
        '
        'Chk_nad60
        '
        Me.Chk_nad60.AutoSize = True
        Me.Chk_nad60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Chk_nad60.Location = New System.Drawing.Point(6, 61)
        Me.Chk_nad60.Name = "Chk_nad60"
        Me.Chk_nad60.Size = New System.Drawing.Size(93, 17)
        Me.Chk_nad60.TabIndex = 10
        Me.Chk_nad60.TabStop = False
        Me.Chk_nad60.Text = "Dopolnil 60 let"
        Me.Chk_nad60.UseVisualStyleBackColor = True
        '
        'posebni5
        '
        Me.posebni5.AutoSize = True
        Me.posebni5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.posebni5.Location = New System.Drawing.Point(589, 19)
        Me.posebni5.Name = "posebni5"
        Me.posebni5.Size = New System.Drawing.Size(104, 17)
        Me.posebni5.TabIndex = 4
        Me.posebni5.TabStop = False
        Me.posebni5.Text = "Po predpisih PIZ"
        Me.posebni5.UseVisualStyleBackColor = True
        '
        'posebni4
        '
        Me.posebni4.AutoSize = True
        Me.posebni4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.posebni4.Location = New System.Drawing.Point(453, 19)
        Me.posebni4.Name = "posebni4"
        Me.posebni4.Size = New System.Drawing.Size(130, 17)
        Me.posebni4.TabIndex = 3
        Me.posebni4.TabStop = False
        Me.posebni4.Text = "Sofinanciran (Vis.šola)"
        Me.posebni4.UseVisualStyleBackColor = True
        '
        'posebni3
        '
        Me.posebni3.AutoSize = True
        Me.posebni3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.posebni3.Location = New System.Drawing.Point(310, 19)
        Me.posebni3.Name = "posebni3"
        Me.posebni3.Size = New System.Drawing.Size(141, 17)
        Me.posebni3.TabIndex = 2
        Me.posebni3.TabStop = False
        Me.posebni3.Text = "Sofinanciran (nad 55 let)"
        Me.posebni3.UseVisualStyleBackColor = True
        '
        'posebni2
        '
        Me.posebni2.AutoSize = True
        Me.posebni2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.posebni2.Location = New System.Drawing.Point(165, 19)
        Me.posebni2.Name = "posebni2"
        Me.posebni2.Size = New System.Drawing.Size(125, 17)
        Me.posebni2.TabIndex = 1
        Me.posebni2.TabStop = False
        Me.posebni2.Text = "Na ladji dolge plovbe"
        Me.posebni2.UseVisualStyleBackColor = True
        '
        'posebni1
        '
        Me.posebni1.AutoSize = True
        Me.posebni1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.posebni1.Location = New System.Drawing.Point(6, 19)
        Me.posebni1.Name = "posebni1"
        Me.posebni1.Size = New System.Drawing.Size(153, 17)
        Me.posebni1.TabIndex = 0
        Me.posebni1.TabStop = False
        Me.posebni1.Text = "Detaširan javni uslužbenec"
        Me.posebni1.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 28.57143!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 71.42857!))
        Me.TableLayoutPanel16.Controls.Add(Me.Label68, 0, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Label69, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.vzrok_odhoda, 0, 1)
        Me.TableLayoutPanel16.Controls.Add(Me.nacinprenehanja, 1, 1)
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(11, 250)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 2
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(667, 44)
        Me.TableLayoutPanel16.TabIndex = 12
        '
        'Label68
        '
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label68.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label68.Location = New System.Drawing.Point(3, 0)
        Me.Label68.Name = "Label68"
        Me.Label68.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label68.Size = New System.Drawing.Size(94, 14)
        Me.Label68.TabIndex = 250
        Me.Label68.Text = "Vzrok odhoda:"
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label69.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label69.Location = New System.Drawing.Point(193, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label69.Size = New System.Drawing.Size(214, 14)
        Me.Label69.TabIndex = 253
        Me.Label69.Text = "Način prenehanja delovnega razmerja:"
        '
        'vzrok_odhoda
        '
        Me.vzrok_odhoda.Dock = System.Windows.Forms.DockStyle.Fill
        Me.vzrok_odhoda.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.vzrok_odhoda.Location = New System.Drawing.Point(3, 17)
        Me.vzrok_odhoda.Name = "vzrok_odhoda"
        Me.vzrok_odhoda.Size = New System.Drawing.Size(184, 20)
        Me.vzrok_odhoda.TabIndex = 0
        '
        'nacinprenehanja
        '
        Me.nacinprenehanja.Dock = System.Windows.Forms.DockStyle.Fill
        Me.nacinprenehanja.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.nacinprenehanja.Location = New System.Drawing.Point(193, 17)
        Me.nacinprenehanja.Name = "nacinprenehanja"
        Me.nacinprenehanja.Size = New System.Drawing.Size(471, 20)
        Me.nacinprenehanja.TabIndex = 1
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel15.ColumnCount = 5
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.prisotnost, 2, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label65, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label66, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Label67, 4, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.razporeditevdelcasa, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.krajdela, 4, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.urtedensko, 1, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label110, 3, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.Status_ident, 3, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.Label111, 2, 0)
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(11, 200)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 2
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(667, 44)
        Me.TableLayoutPanel15.TabIndex = 11
        '
        'prisotnost
        '
        Me.prisotnost.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.prisotnost.Location = New System.Drawing.Point(299, 17)
        Me.prisotnost.Name = "prisotnost"
        Me.prisotnost.Size = New System.Drawing.Size(69, 20)
        Me.prisotnost.TabIndex = 2
        Me.prisotnost.Text = "0,00"
        Me.prisotnost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.prisotnost.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label65.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label65.Location = New System.Drawing.Point(3, 0)
        Me.Label65.Name = "Label65"
        Me.Label65.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label65.Size = New System.Drawing.Size(170, 14)
        Me.Label65.TabIndex = 250
        Me.Label65.Text = "Razporeditev delovnega časa:"
        '
        'Label66
        '
        Me.Label66.BackColor = System.Drawing.Color.Transparent
        Me.Label66.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label66.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label66.Location = New System.Drawing.Point(224, 0)
        Me.Label66.Name = "Label66"
        Me.Label66.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label66.Size = New System.Drawing.Size(69, 14)
        Me.Label66.TabIndex = 253
        Me.Label66.Text = "Ur tedensko:"
        '
        'Label67
        '
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label67.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label67.Location = New System.Drawing.Point(449, 0)
        Me.Label67.Name = "Label67"
        Me.Label67.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label67.Size = New System.Drawing.Size(176, 14)
        Me.Label67.TabIndex = 254
        Me.Label67.Text = "Kraj dela:"
        '
        'razporeditevdelcasa
        '
        Me.razporeditevdelcasa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.razporeditevdelcasa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.razporeditevdelcasa.Location = New System.Drawing.Point(3, 17)
        Me.razporeditevdelcasa.Name = "razporeditevdelcasa"
        Me.razporeditevdelcasa.Size = New System.Drawing.Size(215, 20)
        Me.razporeditevdelcasa.TabIndex = 0
        '
        'krajdela
        '
        Me.krajdela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.krajdela.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.krajdela.Location = New System.Drawing.Point(449, 17)
        Me.krajdela.Name = "krajdela"
        Me.krajdela.Size = New System.Drawing.Size(215, 20)
        Me.krajdela.TabIndex = 4
        '
        'urtedensko
        '
        Me.urtedensko.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.urtedensko.Location = New System.Drawing.Point(224, 17)
        Me.urtedensko.Name = "urtedensko"
        Me.urtedensko.Size = New System.Drawing.Size(69, 20)
        Me.urtedensko.TabIndex = 1
        Me.urtedensko.Text = "0,00"
        Me.urtedensko.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.urtedensko.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label110
        '
        Me.Label110.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label110.Location = New System.Drawing.Point(374, 0)
        Me.Label110.Name = "Label110"
        Me.Label110.Size = New System.Drawing.Size(68, 13)
        Me.Label110.TabIndex = 255
        Me.Label110.Text = "% zaposlitve:"
        '
        'Status_ident
        '
        Me.Status_ident.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Status_ident.Location = New System.Drawing.Point(374, 17)
        Me.Status_ident.Name = "Status_ident"
        Me.Status_ident.Size = New System.Drawing.Size(69, 20)
        Me.Status_ident.TabIndex = 3
        Me.Status_ident.Text = "0,00"
        Me.Status_ident.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Status_ident.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label111
        '
        Me.Label111.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label111.Location = New System.Drawing.Point(299, 0)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(64, 13)
        Me.Label111.TabIndex = 256
        Me.Label111.Text = "Ur dnevno:"
        '
        'razlogzadolocencas
        '
        Me.razlogzadolocencas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.razlogzadolocencas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.razlogzadolocencas.Location = New System.Drawing.Point(436, 174)
        Me.razlogzadolocencas.Name = "razlogzadolocencas"
        Me.razlogzadolocencas.Size = New System.Drawing.Size(242, 20)
        Me.razlogzadolocencas.TabIndex = 10
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label64.Location = New System.Drawing.Point(312, 176)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(118, 13)
        Me.Label64.TabIndex = 274
        Me.Label64.Text = "Razlog za določen čas:"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label63.Location = New System.Drawing.Point(8, 176)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(92, 13)
        Me.Label63.TabIndex = 272
        Me.Label63.Text = "Delovno razmerje:"
        '
        'konkurencnaklavzula
        '
        Me.konkurencnaklavzula.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.konkurencnaklavzula.AutoSize = True
        Me.konkurencnaklavzula.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.konkurencnaklavzula.Location = New System.Drawing.Point(436, 112)
        Me.konkurencnaklavzula.Name = "konkurencnaklavzula"
        Me.konkurencnaklavzula.Size = New System.Drawing.Size(151, 17)
        Me.konkurencnaklavzula.TabIndex = 8
        Me.konkurencnaklavzula.TabStop = False
        Me.konkurencnaklavzula.Text = "Ima konkurenčno klavzulo"
        Me.konkurencnaklavzula.UseVisualStyleBackColor = True
        '
        'vrstapogodbe
        '
        Me.vrstapogodbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.vrstapogodbe.Location = New System.Drawing.Point(269, 138)
        Me.vrstapogodbe.Name = "vrstapogodbe"
        Me.vrstapogodbe.Size = New System.Drawing.Size(161, 20)
        Me.vrstapogodbe.TabIndex = 7
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label62.Location = New System.Drawing.Point(190, 143)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(79, 13)
        Me.Label62.TabIndex = 269
        Me.Label62.Text = "Vrsta pogodbe:"
        '
        'datumpogodbe
        '
        Me.datumpogodbe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.datumpogodbe.Location = New System.Drawing.Point(95, 138)
        Me.datumpogodbe.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datumpogodbe.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datumpogodbe.Name = "datumpogodbe"
        Me.datumpogodbe.Size = New System.Drawing.Size(89, 22)
        Me.datumpogodbe.TabIndex = 6
        Me.datumpogodbe.textbackcolor = System.Drawing.SystemColors.Window
        Me.datumpogodbe.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datumpogodbe.Value = Nothing
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label61.Location = New System.Drawing.Point(8, 143)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(86, 13)
        Me.Label61.TabIndex = 267
        Me.Label61.Text = "Datum pogodbe:"
        '
        'poklicnaziv
        '
        Me.poklicnaziv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.poklicnaziv.Location = New System.Drawing.Point(55, 108)
        Me.poklicnaziv.Name = "poklicnaziv"
        Me.poklicnaziv.Size = New System.Drawing.Size(375, 20)
        Me.poklicnaziv.TabIndex = 5
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label51.Location = New System.Drawing.Point(8, 115)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(39, 13)
        Me.Label51.TabIndex = 265
        Me.Label51.Text = "Poklic:"
        '
        'dm
        '
        Me.dm.Bindtext = ""
        Me.dm.combobackcolor = System.Drawing.SystemColors.Window
        Me.dm.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.dm.DGcolsizes = "60,fill"
        Me.dm.DGwidth = 350.0!
        Me.dm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dm.lblbackcolor = System.Drawing.SystemColors.Control
        Me.dm.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dm.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.dm.lbltext = ""
        Me.dm.Location = New System.Drawing.Point(95, 24)
        Me.dm.Name = "dm"
        Me.dm.Size = New System.Drawing.Size(82, 21)
        Me.dm.SQLcn = "WIS"
        Me.dm.SQLdropdown = "select dm as [Šifra],Opis from prodm "
        Me.dm.SQLvalid = "select dm,opis from prodm where dm='#Text#'"
        Me.dm.SQLwherenum = "dm>='#Text#'"
        Me.dm.sqlwherestring = "opis like '%#Text#%' ORDER BY OPIS"
        Me.dm.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY OPIS"
        Me.dm.TabIndex = 0
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel14.ColumnCount = 3
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.Label48, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label49, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.Label50, 2, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.izobrazba, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.izobrazbao, 1, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.stopnjastrokovneusposobljenosti, 2, 1)
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(11, 62)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 2
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(667, 44)
        Me.TableLayoutPanel14.TabIndex = 4
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Transparent
        Me.Label48.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label48.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label48.Location = New System.Drawing.Point(3, 0)
        Me.Label48.Name = "Label48"
        Me.Label48.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label48.Size = New System.Drawing.Size(94, 13)
        Me.Label48.TabIndex = 250
        Me.Label48.Text = "Stopnja izobrazbe:"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label49.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label49.Location = New System.Drawing.Point(136, 0)
        Me.Label49.Name = "Label49"
        Me.Label49.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label49.Size = New System.Drawing.Size(94, 13)
        Me.Label49.TabIndex = 253
        Me.Label49.Text = "Naziv izobrazbe:"
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Transparent
        Me.Label50.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label50.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label50.Location = New System.Drawing.Point(469, 0)
        Me.Label50.Name = "Label50"
        Me.Label50.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label50.Size = New System.Drawing.Size(176, 13)
        Me.Label50.TabIndex = 254
        Me.Label50.Text = "Stopnja strokovne usposobljenosti:"
        '
        'izobrazba
        '
        Me.izobrazba.Dock = System.Windows.Forms.DockStyle.Fill
        Me.izobrazba.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.izobrazba.Location = New System.Drawing.Point(3, 16)
        Me.izobrazba.Name = "izobrazba"
        Me.izobrazba.Size = New System.Drawing.Size(127, 20)
        Me.izobrazba.TabIndex = 0
        '
        'izobrazbao
        '
        Me.izobrazbao.Dock = System.Windows.Forms.DockStyle.Fill
        Me.izobrazbao.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.izobrazbao.Location = New System.Drawing.Point(136, 16)
        Me.izobrazbao.Name = "izobrazbao"
        Me.izobrazbao.Size = New System.Drawing.Size(327, 20)
        Me.izobrazbao.TabIndex = 1
        '
        'stopnjastrokovneusposobljenosti
        '
        Me.stopnjastrokovneusposobljenosti.Dock = System.Windows.Forms.DockStyle.Fill
        Me.stopnjastrokovneusposobljenosti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.stopnjastrokovneusposobljenosti.Location = New System.Drawing.Point(469, 16)
        Me.stopnjastrokovneusposobljenosti.Name = "stopnjastrokovneusposobljenosti"
        Me.stopnjastrokovneusposobljenosti.Size = New System.Drawing.Size(195, 20)
        Me.stopnjastrokovneusposobljenosti.TabIndex = 2
        '
        'detasiran
        '
        Me.detasiran.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.detasiran.AutoSize = True
        Me.detasiran.Location = New System.Drawing.Point(535, 27)
        Me.detasiran.Name = "detasiran"
        Me.detasiran.Size = New System.Drawing.Size(80, 17)
        Me.detasiran.TabIndex = 3
        Me.detasiran.TabStop = False
        Me.detasiran.Text = "Detaširan"
        Me.detasiran.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label47.Location = New System.Drawing.Point(436, 31)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(38, 13)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "Enota:"
        '
        'del_mesto
        '
        Me.del_mesto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.del_mesto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.del_mesto.Location = New System.Drawing.Point(183, 24)
        Me.del_mesto.Name = "del_mesto"
        Me.del_mesto.Size = New System.Drawing.Size(247, 20)
        Me.del_mesto.TabIndex = 1
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label28.Location = New System.Drawing.Point(8, 28)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(81, 13)
        Me.Label28.TabIndex = 0
        Me.Label28.Text = "Delovno mesto:"
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.Panel9)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(715, 528)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "DPZ, Tujci "
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel9.Controls.Add(Me.GroupBox22)
        Me.Panel9.Controls.Add(Me.GroupBox11)
        Me.Panel9.Controls.Add(Me.GroupBox10)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(715, 528)
        Me.Panel9.TabIndex = 0
        '
        'GroupBox22
        '
        Me.GroupBox22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox22.Controls.Add(Me.Label102)
        Me.GroupBox22.Controls.Add(Me.Pokznesekp)
        Me.GroupBox22.Controls.Add(Me.GroupBox23)
        Me.GroupBox22.Controls.Add(Me.Label107)
        Me.GroupBox22.Controls.Add(Me.Pokzavarovan)
        Me.GroupBox22.Controls.Add(Me.Pokracun)
        Me.GroupBox22.Controls.Add(Me.Pokpogodba)
        Me.GroupBox22.Controls.Add(Me.Pokdatumzac)
        Me.GroupBox22.Controls.Add(Me.Pokdatumkon)
        Me.GroupBox22.Controls.Add(Me.Label97)
        Me.GroupBox22.Controls.Add(Me.Label98)
        Me.GroupBox22.Controls.Add(Me.Label99)
        Me.GroupBox22.Controls.Add(Me.Label101)
        Me.GroupBox22.Location = New System.Drawing.Point(17, 14)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(685, 168)
        Me.GroupBox22.TabIndex = 2
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Text = "Dodatno pokojninsko zavarovanje:"
        '
        'Label102
        '
        Me.Label102.AutoSize = True
        Me.Label102.Location = New System.Drawing.Point(178, 25)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(130, 13)
        Me.Label102.TabIndex = 12
        Me.Label102.Text = "Znesek  v breme podjetja:"
        '
        'Pokznesekp
        '
        Me.Pokznesekp.Location = New System.Drawing.Point(316, 20)
        Me.Pokznesekp.Name = "Pokznesekp"
        Me.Pokznesekp.Size = New System.Drawing.Size(73, 20)
        Me.Pokznesekp.TabIndex = 1
        Me.Pokznesekp.Text = "0,00"
        Me.Pokznesekp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokznesekp.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.Label105)
        Me.GroupBox23.Controls.Add(Me.Pokprocentp)
        Me.GroupBox23.Controls.Add(Me.Label104)
        Me.GroupBox23.Controls.Add(Me.Pokprocentd)
        Me.GroupBox23.Controls.Add(Me.Label103)
        Me.GroupBox23.Controls.Add(Me.Pokzneseks)
        Me.GroupBox23.Controls.Add(Me.Label100)
        Me.GroupBox23.Controls.Add(Me.Pokznesekd)
        Me.GroupBox23.Location = New System.Drawing.Point(9, 52)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(664, 75)
        Me.GroupBox23.TabIndex = 2
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Text = "Izračunana premija ( z nižanjem bruta)  - vnesi največ en znesek ali procent !"
        '
        'Label105
        '
        Me.Label105.AutoSize = True
        Me.Label105.Location = New System.Drawing.Point(283, 49)
        Me.Label105.Name = "Label105"
        Me.Label105.Size = New System.Drawing.Size(60, 13)
        Me.Label105.TabIndex = 15
        Me.Label105.Text = "% od bruta:"
        '
        'Pokprocentp
        '
        Me.Pokprocentp.Location = New System.Drawing.Point(345, 46)
        Me.Pokprocentp.Name = "Pokprocentp"
        Me.Pokprocentp.Size = New System.Drawing.Size(73, 20)
        Me.Pokprocentp.TabIndex = 3
        Me.Pokprocentp.Text = "0,00"
        Me.Pokprocentp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokprocentp.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label104
        '
        Me.Label104.AutoSize = True
        Me.Label104.Location = New System.Drawing.Point(6, 49)
        Me.Label104.Name = "Label104"
        Me.Label104.Size = New System.Drawing.Size(99, 13)
        Me.Label104.TabIndex = 13
        Me.Label104.Text = "% od novega bruta:"
        '
        'Pokprocentd
        '
        Me.Pokprocentd.Location = New System.Drawing.Point(173, 46)
        Me.Pokprocentd.Name = "Pokprocentd"
        Me.Pokprocentd.Size = New System.Drawing.Size(73, 20)
        Me.Pokprocentd.TabIndex = 2
        Me.Pokprocentd.Text = "0,00"
        Me.Pokprocentd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokprocentd.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label103
        '
        Me.Label103.AutoSize = True
        Me.Label103.Location = New System.Drawing.Point(283, 22)
        Me.Label103.Name = "Label103"
        Me.Label103.Size = New System.Drawing.Size(275, 13)
        Me.Label103.TabIndex = 11
        Me.Label103.Text = "Skupni znesek premije  (v breme zaposlenega + podjeja):"
        '
        'Pokzneseks
        '
        Me.Pokzneseks.Location = New System.Drawing.Point(564, 19)
        Me.Pokzneseks.Name = "Pokzneseks"
        Me.Pokzneseks.Size = New System.Drawing.Size(73, 20)
        Me.Pokzneseks.TabIndex = 1
        Me.Pokzneseks.Text = "0,00"
        Me.Pokzneseks.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokzneseks.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(5, 22)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(153, 13)
        Me.Label100.TabIndex = 9
        Me.Label100.Text = "Znesek  v breme zaposlenega:"
        '
        'Pokznesekd
        '
        Me.Pokznesekd.Location = New System.Drawing.Point(172, 19)
        Me.Pokznesekd.Name = "Pokznesekd"
        Me.Pokznesekd.Size = New System.Drawing.Size(73, 20)
        Me.Pokznesekd.TabIndex = 0
        Me.Pokznesekd.Text = "0,00"
        Me.Pokznesekd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokznesekd.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label107
        '
        Me.Label107.AutoSize = True
        Me.Label107.Location = New System.Drawing.Point(6, 135)
        Me.Label107.Name = "Label107"
        Me.Label107.Size = New System.Drawing.Size(49, 13)
        Me.Label107.TabIndex = 8
        Me.Label107.Text = "Pričetek:"
        '
        'Pokzavarovan
        '
        Me.Pokzavarovan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Pokzavarovan.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Pokzavarovan.FormattingEnabled = True
        Me.Pokzavarovan.Items.AddRange(New Object() {"D", "N"})
        Me.Pokzavarovan.Location = New System.Drawing.Point(74, 19)
        Me.Pokzavarovan.Name = "Pokzavarovan"
        Me.Pokzavarovan.Size = New System.Drawing.Size(51, 21)
        Me.Pokzavarovan.TabIndex = 0
        '
        'Pokracun
        '
        Me.Pokracun.Location = New System.Drawing.Point(538, 135)
        Me.Pokracun.Name = "Pokracun"
    End Sub

End Class
