Partial Class Vkadri
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vkadri))
        '
        'Pokracun
        '
        Me.Pokracun.Size = New System.Drawing.Size(135, 20)
        Me.Pokracun.TabIndex = 6
        '
        'Pokpogodba
        '
        Me.Pokpogodba.Location = New System.Drawing.Point(354, 135)
        Me.Pokpogodba.Name = "Pokpogodba"
        Me.Pokpogodba.Size = New System.Drawing.Size(130, 20)
        Me.Pokpogodba.TabIndex = 5
        '
        'Pokdatumzac
        '
        Me.Pokdatumzac.Location = New System.Drawing.Point(59, 133)
        Me.Pokdatumzac.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Pokdatumzac.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Pokdatumzac.Name = "Pokdatumzac"
        Me.Pokdatumzac.Size = New System.Drawing.Size(89, 22)
        Me.Pokdatumzac.TabIndex = 3
        Me.Pokdatumzac.textbackcolor = System.Drawing.SystemColors.Window
        Me.Pokdatumzac.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Pokdatumzac.Value = Nothing
        '
        'Pokdatumkon
        '
        Me.Pokdatumkon.Location = New System.Drawing.Point(200, 133)
        Me.Pokdatumkon.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Pokdatumkon.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Pokdatumkon.Name = "Pokdatumkon"
        Me.Pokdatumkon.Size = New System.Drawing.Size(89, 22)
        Me.Pokdatumkon.TabIndex = 4
        Me.Pokdatumkon.textbackcolor = System.Drawing.SystemColors.Window
        Me.Pokdatumkon.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Pokdatumkon.Value = Nothing
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Location = New System.Drawing.Point(490, 135)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(42, 13)
        Me.Label97.TabIndex = 4
        Me.Label97.Text = "Račun:"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Location = New System.Drawing.Point(295, 135)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(53, 13)
        Me.Label98.TabIndex = 3
        Me.Label98.Text = "Pogodba:"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(161, 135)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(33, 13)
        Me.Label99.TabIndex = 2
        Me.Label99.Text = "Iztek:"
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Location = New System.Drawing.Point(6, 25)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(62, 13)
        Me.Label101.TabIndex = 0
        Me.Label101.Text = "Zavarovan:"
        '
        'GroupBox11
        '
        Me.GroupBox11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox11.Controls.Add(Me.TableLayoutPanel17)
        Me.GroupBox11.Location = New System.Drawing.Point(17, 357)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(685, 88)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Uveljavljanje davčnih ugodnosti po mednarodni pogodbi:"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel17.ColumnCount = 3
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.Label70, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label73, 1, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label74, 2, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.mednarodnaodlocba, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.drugapogodba, 2, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.datumodlocbe, 1, 1)
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(6, 28)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 2
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 66.66666!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(673, 54)
        Me.TableLayoutPanel17.TabIndex = 0
        '
        'Label70
        '
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label70.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label70.Location = New System.Drawing.Point(3, 0)
        Me.Label70.Name = "Label70"
        Me.Label70.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label70.Size = New System.Drawing.Size(170, 17)
        Me.Label70.TabIndex = 250
        Me.Label70.Text = "Številka mednarodne pogodbe:"
        '
        'Label73
        '
        Me.Label73.BackColor = System.Drawing.Color.Transparent
        Me.Label73.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label73.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label73.Location = New System.Drawing.Point(289, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label73.Size = New System.Drawing.Size(94, 17)
        Me.Label73.TabIndex = 253
        Me.Label73.Text = "Datum pogodbe:"
        '
        'Label74
        '
        Me.Label74.BackColor = System.Drawing.Color.Transparent
        Me.Label74.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label74.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label74.Location = New System.Drawing.Point(389, 0)
        Me.Label74.Name = "Label74"
        Me.Label74.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label74.Size = New System.Drawing.Size(176, 17)
        Me.Label74.TabIndex = 254
        Me.Label74.Text = "Druga pogodba:"
        '
        'mednarodnaodlocba
        '
        Me.mednarodnaodlocba.Dock = System.Windows.Forms.DockStyle.Fill
        Me.mednarodnaodlocba.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.mednarodnaodlocba.Location = New System.Drawing.Point(3, 21)
        Me.mednarodnaodlocba.Name = "mednarodnaodlocba"
        Me.mednarodnaodlocba.Size = New System.Drawing.Size(280, 20)
        Me.mednarodnaodlocba.TabIndex = 0
        '
        'drugapogodba
        '
        Me.drugapogodba.Dock = System.Windows.Forms.DockStyle.Fill
        Me.drugapogodba.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.drugapogodba.Location = New System.Drawing.Point(389, 21)
        Me.drugapogodba.Name = "drugapogodba"
        Me.drugapogodba.Size = New System.Drawing.Size(281, 20)
        Me.drugapogodba.TabIndex = 2
        '
        'datumodlocbe
        '
        Me.datumodlocbe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.datumodlocbe.Location = New System.Drawing.Point(289, 21)
        Me.datumodlocbe.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datumodlocbe.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datumodlocbe.Name = "datumodlocbe"
        Me.datumodlocbe.Size = New System.Drawing.Size(94, 30)
        Me.datumodlocbe.TabIndex = 1
        Me.datumodlocbe.textbackcolor = System.Drawing.SystemColors.Window
        Me.datumodlocbe.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datumodlocbe.Value = Nothing
        '
        'GroupBox10
        '
        Me.GroupBox10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox10.Controls.Add(Me.organizdajedovoljenja)
        Me.GroupBox10.Controls.Add(Me.stevilkadeldovoljenja)
        Me.GroupBox10.Controls.Add(Me.vrstadeldovoljenja)
        Me.GroupBox10.Controls.Add(Me.datumiztekadeldovoljenja)
        Me.GroupBox10.Controls.Add(Me.datumizdajedeldovoljenja)
        Me.GroupBox10.Controls.Add(Me.Label79)
        Me.GroupBox10.Controls.Add(Me.Label78)
        Me.GroupBox10.Controls.Add(Me.Label77)
        Me.GroupBox10.Controls.Add(Me.Label76)
        Me.GroupBox10.Controls.Add(Me.Label75)
        Me.GroupBox10.Location = New System.Drawing.Point(17, 200)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(685, 139)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "TUJCI - Delovno dovoljenje:"
        '
        'organizdajedovoljenja
        '
        Me.organizdajedovoljenja.Location = New System.Drawing.Point(181, 115)
        Me.organizdajedovoljenja.Name = "organizdajedovoljenja"
        Me.organizdajedovoljenja.Size = New System.Drawing.Size(229, 20)
        Me.organizdajedovoljenja.TabIndex = 4
        '
        'stevilkadeldovoljenja
        '
        Me.stevilkadeldovoljenja.Location = New System.Drawing.Point(181, 89)
        Me.stevilkadeldovoljenja.Name = "stevilkadeldovoljenja"
        Me.stevilkadeldovoljenja.Size = New System.Drawing.Size(229, 20)
        Me.stevilkadeldovoljenja.TabIndex = 3
        '
        'vrstadeldovoljenja
        '
        Me.vrstadeldovoljenja.Location = New System.Drawing.Point(181, 25)
        Me.vrstadeldovoljenja.Name = "vrstadeldovoljenja"
        Me.vrstadeldovoljenja.Size = New System.Drawing.Size(338, 20)
        Me.vrstadeldovoljenja.TabIndex = 0
        '
        'datumiztekadeldovoljenja
        '
        Me.datumiztekadeldovoljenja.Location = New System.Drawing.Point(416, 61)
        Me.datumiztekadeldovoljenja.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datumiztekadeldovoljenja.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datumiztekadeldovoljenja.Name = "datumiztekadeldovoljenja"
        Me.datumiztekadeldovoljenja.Size = New System.Drawing.Size(89, 22)
        Me.datumiztekadeldovoljenja.TabIndex = 2
        Me.datumiztekadeldovoljenja.textbackcolor = System.Drawing.SystemColors.Window
        Me.datumiztekadeldovoljenja.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datumiztekadeldovoljenja.Value = Nothing
        '
        'datumizdajedeldovoljenja
        '
        Me.datumizdajedeldovoljenja.Location = New System.Drawing.Point(181, 61)
        Me.datumizdajedeldovoljenja.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.datumizdajedeldovoljenja.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.datumizdajedeldovoljenja.Name = "datumizdajedeldovoljenja"
        Me.datumizdajedeldovoljenja.Size = New System.Drawing.Size(89, 22)
        Me.datumizdajedeldovoljenja.TabIndex = 1
        Me.datumizdajedeldovoljenja.textbackcolor = System.Drawing.SystemColors.Window
        Me.datumizdajedeldovoljenja.textforecolor = System.Drawing.SystemColors.WindowText
        Me.datumizdajedeldovoljenja.Value = Nothing
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(23, 118)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(120, 13)
        Me.Label79.TabIndex = 4
        Me.Label79.Text = "Organ izdaje dovoljenja:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(23, 92)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(152, 13)
        Me.Label78.TabIndex = 3
        Me.Label78.Text = "Številka delovnega dovoljenja:"
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(287, 66)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(123, 13)
        Me.Label77.TabIndex = 2
        Me.Label77.Text = "Datum izteka dovoljenja:"
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(23, 66)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(142, 13)
        Me.Label76.TabIndex = 1
        Me.Label76.Text = "Datum izdaje del. dovoljenja:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(23, 25)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(138, 13)
        Me.Label75.TabIndex = 0
        Me.Label75.Text = "Vrsta delovnega dovoljenja:"
        '
        'TabPage5
        '
        Me.TabPage5.Controls.Add(Me.Panel4)
        Me.TabPage5.Controls.Add(Me.GroupBox13)
        Me.TabPage5.Location = New System.Drawing.Point(4, 22)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(715, 528)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Javni sektor - dodatno"
        Me.TabPage5.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Panel4.Controls.Add(Me.gbFIN)
        Me.Panel4.Controls.Add(Me.GroupBox21)
        Me.Panel4.Controls.Add(Me.GroupBox20)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(0, 265)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(715, 263)
        Me.Panel4.TabIndex = 2
        '
        'gbFIN
        '
        Me.gbFIN.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.gbFIN.Controls.Add(Me.TableLayoutPanel18)
        Me.gbFIN.Location = New System.Drawing.Point(3, 113)
        Me.gbFIN.Name = "gbFIN"
        Me.gbFIN.Size = New System.Drawing.Size(704, 112)
        Me.gbFIN.TabIndex = 3
        Me.gbFIN.TabStop = False
        Me.gbFIN.Text = "% Financiranja"
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel18.ColumnCount = 6
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel18.Controls.Add(Me.FP9, 5, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.Label130, 4, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.FP8, 3, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.Label129, 2, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.FP7, 1, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.Label128, 0, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.FP6, 5, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.Label127, 4, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.FP5, 3, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.Label126, 2, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.FP4, 1, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.Label125, 0, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.FP3, 5, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Label124, 4, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.FP2, 3, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Label123, 2, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.Label122, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.FP1, 1, 0)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 3
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(698, 93)
        Me.TableLayoutPanel18.TabIndex = 0
        '
        'FP9
        '
        Me.FP9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP9.Location = New System.Drawing.Point(631, 65)
        Me.FP9.Name = "FP9"
        Me.FP9.Size = New System.Drawing.Size(62, 20)
        Me.FP9.TabIndex = 17
        Me.FP9.Text = "0,00"
        Me.FP9.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP9.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label130
        '
        Me.Label130.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label130.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label130.Location = New System.Drawing.Point(469, 62)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(154, 29)
        Me.Label130.TabIndex = 16
        Me.Label130.Text = "Z629 Namenska sredstva (mladi raz., zdravstevni prip. ):"
        Me.Label130.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP8
        '
        Me.FP8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP8.Location = New System.Drawing.Point(399, 65)
        Me.FP8.Name = "FP8"
        Me.FP8.Size = New System.Drawing.Size(62, 20)
        Me.FP8.TabIndex = 15
        Me.FP8.Text = "0,00"
        Me.FP8.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP8.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label129
        '
        Me.Label129.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label129.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label129.Location = New System.Drawing.Point(237, 62)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(154, 29)
        Me.Label129.TabIndex = 14
        Me.Label129.Text = "Z628 Sredstva namenjena opravljanju javnih del:"
        Me.Label129.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP7
        '
        Me.FP7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP7.Location = New System.Drawing.Point(167, 65)
        Me.FP7.Name = "FP7"
        Me.FP7.Size = New System.Drawing.Size(62, 20)
        Me.FP7.TabIndex = 13
        Me.FP7.Text = "0,00"
        Me.FP7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP7.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label128
        '
        Me.Label128.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label128.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label128.Location = New System.Drawing.Point(5, 62)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(154, 29)
        Me.Label128.TabIndex = 12
        Me.Label128.Text = "Z627 Nejavna sredstva za opr.  javne službe:"
        Me.Label128.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP6
        '
        Me.FP6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP6.Location = New System.Drawing.Point(631, 35)
        Me.FP6.Name = "FP6"
        Me.FP6.Size = New System.Drawing.Size(62, 20)
        Me.FP6.TabIndex = 11
        Me.FP6.Text = "0,00"
        Me.FP6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP6.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label127
        '
        Me.Label127.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label127.Location = New System.Drawing.Point(469, 32)
        Me.Label127.Name = "Label127"
        Me.Label127.Size = New System.Drawing.Size(154, 28)
        Me.Label127.TabIndex = 10
        Me.Label127.Text = "Z626 Prodaja blaga in storitev na trgu:"
        Me.Label127.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP5
        '
        Me.FP5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP5.Location = New System.Drawing.Point(399, 35)
        Me.FP5.Name = "FP5"
        Me.FP5.Size = New System.Drawing.Size(62, 20)
        Me.FP5.TabIndex = 9
        Me.FP5.Text = "0,00"
        Me.FP5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP5.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label126
        '
        Me.Label126.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label126.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label126.Location = New System.Drawing.Point(237, 32)
        Me.Label126.Name = "Label126"
        Me.Label126.Size = New System.Drawing.Size(154, 28)
        Me.Label126.TabIndex = 8
        Me.Label126.Text = "Z625 Javna sredstva (konces.,  pristojbine, takse, RTV):"
        Me.Label126.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP4
        '
        Me.FP4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP4.Location = New System.Drawing.Point(167, 35)
        Me.FP4.Name = "FP4"
        Me.FP4.Size = New System.Drawing.Size(62, 20)
        Me.FP4.TabIndex = 7
        Me.FP4.Text = "0,00"
        Me.FP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP4.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label125
        '
        Me.Label125.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label125.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label125.Location = New System.Drawing.Point(5, 32)
        Me.Label125.Name = "Label125"
        Me.Label125.Size = New System.Drawing.Size(154, 28)
        Me.Label125.TabIndex = 6
        Me.Label125.Text = "Z624 Proračun EU, vključno s  sofinanciranjem iz države:"
        Me.Label125.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP3
        '
        Me.FP3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP3.Location = New System.Drawing.Point(631, 5)
        Me.FP3.Name = "FP3"
        Me.FP3.Size = New System.Drawing.Size(62, 20)
        Me.FP3.TabIndex = 5
        Me.FP3.Text = "0,00"
        Me.FP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP3.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label124
        '
        Me.Label124.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label124.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label124.Location = New System.Drawing.Point(469, 2)
        Me.Label124.Name = "Label124"
        Me.Label124.Size = New System.Drawing.Size(154, 28)
        Me.Label124.TabIndex = 4
        Me.Label124.Text = "Z623  ZZZS, ZPIZ:"
        Me.Label124.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP2
        '
        Me.FP2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP2.Location = New System.Drawing.Point(399, 5)
        Me.FP2.Name = "FP2"
        Me.FP2.Size = New System.Drawing.Size(62, 20)
        Me.FP2.TabIndex = 3
        Me.FP2.Text = "0,00"
        Me.FP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP2.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label123
        '
        Me.Label123.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label123.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label123.Location = New System.Drawing.Point(237, 2)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(154, 28)
        Me.Label123.TabIndex = 1
        Me.Label123.Text = "Z622 Proračun občine:"
        Me.Label123.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label122
        '
        Me.Label122.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label122.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Label122.Location = New System.Drawing.Point(5, 2)
        Me.Label122.Name = "Label122"
        Me.Label122.Size = New System.Drawing.Size(154, 28)
        Me.Label122.TabIndex = 0
        Me.Label122.Text = "Z621 Državni proračun:"
        Me.Label122.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FP1
        '
        Me.FP1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FP1.Location = New System.Drawing.Point(167, 5)
        Me.FP1.Name = "FP1"
        Me.FP1.Size = New System.Drawing.Size(62, 20)
        Me.FP1.TabIndex = 2
        Me.FP1.Text = "0,00"
        Me.FP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FP1.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'GroupBox21
        '
        Me.GroupBox21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox21.Controls.Add(Me.PogodbaJS)
        Me.GroupBox21.Controls.Add(Me.Label96)
        Me.GroupBox21.Location = New System.Drawing.Point(390, 6)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(317, 105)
        Me.GroupBox21.TabIndex = 2
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Pogodba o zaposlitvi"
        '
        'PogodbaJS
        '
        Me.PogodbaJS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PogodbaJS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PogodbaJS.Location = New System.Drawing.Point(105, 29)
        Me.PogodbaJS.Name = "PogodbaJS"
        Me.PogodbaJS.Size = New System.Drawing.Size(205, 20)
        Me.PogodbaJS.TabIndex = 9
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(6, 31)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(93, 13)
        Me.Label96.TabIndex = 0
        Me.Label96.Text = "Številka pogodbe:"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Button3)
        Me.GroupBox20.Controls.Add(Me.Label94)
        Me.GroupBox20.Controls.Add(Me.Label93)
        Me.GroupBox20.Controls.Add(Me.Label92)
        Me.GroupBox20.Controls.Add(Me.Label91)
        Me.GroupBox20.Controls.Add(Me.Pokprocent)
        Me.GroupBox20.Controls.Add(Me.Label90)
        Me.GroupBox20.Controls.Add(Me.Pokfinancer3)
        Me.GroupBox20.Controls.Add(Me.pokfinancer2)
        Me.GroupBox20.Controls.Add(Me.pokfinancer1)
        Me.GroupBox20.Controls.Add(Me.Label89)
        Me.GroupBox20.Controls.Add(Me.Pokrazred)
        Me.GroupBox20.Location = New System.Drawing.Point(3, 6)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(382, 105)
        Me.GroupBox20.TabIndex = 1
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Dodatno pokojninsko zavarovanje"
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.Location = New System.Drawing.Point(81, 34)
        Me.Button3.Margin = New System.Windows.Forms.Padding(0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(30, 22)
        Me.Button3.TabIndex = 240
        Me.Button3.TabStop = False
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(214, 81)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(46, 13)
        Me.Label94.TabIndex = 11
        Me.Label94.Text = "Drugi %:"
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(214, 58)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(55, 13)
        Me.Label93.TabIndex = 10
        Me.Label93.Text = "Občina %:"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(214, 32)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(71, 13)
        Me.Label92.TabIndex = 9
        Me.Label92.Text = "Ministrstvo %:"
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(5, 60)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(54, 13)
        Me.Label91.TabIndex = 8
        Me.Label91.Text = "% premije:"
        '
        'Pokprocent
        '
        Me.Pokprocent.Location = New System.Drawing.Point(8, 74)
        Me.Pokprocent.Name = "Pokprocent"
        Me.Pokprocent.Size = New System.Drawing.Size(79, 20)
        Me.Pokprocent.TabIndex = 7
        Me.Pokprocent.Text = "0,00"
        Me.Pokprocent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokprocent.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(4, 17)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(83, 13)
        Me.Label90.TabIndex = 6
        Me.Label90.Text = "Premijski razred:"
        '
        'Pokfinancer3
        '
        Me.Pokfinancer3.Location = New System.Drawing.Point(287, 81)
        Me.Pokfinancer3.Name = "Pokfinancer3"
        Me.Pokfinancer3.Size = New System.Drawing.Size(79, 20)
        Me.Pokfinancer3.TabIndex = 5
        Me.Pokfinancer3.Text = "0,00"
        Me.Pokfinancer3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.Pokfinancer3.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'pokfinancer2
        '
        Me.pokfinancer2.Location = New System.Drawing.Point(287, 55)
        Me.pokfinancer2.Name = "pokfinancer2"
        Me.pokfinancer2.Size = New System.Drawing.Size(79, 20)
        Me.pokfinancer2.TabIndex = 4
        Me.pokfinancer2.Text = "0,00"
        Me.pokfinancer2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.pokfinancer2.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'pokfinancer1
        '
        Me.pokfinancer1.Location = New System.Drawing.Point(287, 29)
        Me.pokfinancer1.Name = "pokfinancer1"
        Me.pokfinancer1.Size = New System.Drawing.Size(79, 20)
        Me.pokfinancer1.TabIndex = 3
        Me.pokfinancer1.Text = "0,00"
        Me.pokfinancer1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.pokfinancer1.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(284, 13)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(87, 13)
        Me.Label89.TabIndex = 2
        Me.Label89.Text = "Financiranje v %:"
        '
        'Pokrazred
        '
        Me.Pokrazred.Bindtext = ""
        Me.Pokrazred.combobackcolor = System.Drawing.SystemColors.Window
        Me.Pokrazred.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Pokrazred.DGwidth = 300.0!
        Me.Pokrazred.lblbackcolor = System.Drawing.SystemColors.Control
        Me.Pokrazred.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Pokrazred.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.Pokrazred.lbltext = ""
        Me.Pokrazred.Location = New System.Drawing.Point(7, 34)
        Me.Pokrazred.Margin = New System.Windows.Forms.Padding(4)
        Me.Pokrazred.Name = "Pokrazred"
        Me.Pokrazred.Size = New System.Drawing.Size(70, 20)
        Me.Pokrazred.SQLcn = "OD"
        Me.Pokrazred.SQLdropdown = "select  Sifra, Opis,vrednost from pokrazredi"
        Me.Pokrazred.SQLvalid = "Select Sifra, opis ,vrednost from pokrazredi where sifra='#Text#'"
        Me.Pokrazred.SQLwherenum = "sifra>='#Text#'"
        Me.Pokrazred.sqlwherestring = "sifra>='#Text#'"
        Me.Pokrazred.sqlwherestringdo2 = "sifra>='#Text#'"
        Me.Pokrazred.TabIndex = 1
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.DMdelmesto)
        Me.GroupBox13.Controls.Add(Me.Panel2)
        Me.GroupBox13.Controls.Add(Me.DMBN)
        Me.GroupBox13.Controls.Add(Me.Label80)
        Me.GroupBox13.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox13.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(715, 265)
        Me.GroupBox13.TabIndex = 0
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Delovna mesta"
        '
        'DMdelmesto
        '
        Me.DMdelmesto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DMdelmesto.AutoSize = True
        Me.DMdelmesto.Bindtext = ""
        Me.DMdelmesto.combobackcolor = System.Drawing.SystemColors.Window
        Me.DMdelmesto.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DMdelmesto.DGcolsizes = "80,FILL"
        Me.DMdelmesto.DGwidth = 0.0!
        Me.DMdelmesto.lblbackcolor = System.Drawing.SystemColors.Control
        Me.DMdelmesto.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DMdelmesto.lblforecolor = System.Drawing.Color.Blue
        Me.DMdelmesto.lbltext = ""
        Me.DMdelmesto.Location = New System.Drawing.Point(352, 14)
        Me.DMdelmesto.Name = "DMdelmesto"
        Me.DMdelmesto.Size = New System.Drawing.Size(348, 21)
        Me.DMdelmesto.SQLcn = "WIS"
        Me.DMdelmesto.SQLdropdown = "select dm as [Šifra],Opis from prodm "
        Me.DMdelmesto.SQLvalid = "select dm,opis from prodm where dm='#Text#'"
        Me.DMdelmesto.SQLwherenum = "dm>='#Text#'"
        Me.DMdelmesto.sqlwherestring = "opis like '%#Text#%' ORDER BY OPIS"
        Me.DMdelmesto.sqlwherestringdo2 = "opis >= '#Text#' ORDER BY OPIS"
        Me.DMdelmesto.TabIndex = 240
        Me.DMdelmesto.textsize = 80.0!
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel2.Controls.Add(Me.GroupBox14)
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Controls.Add(Me.GroupBox18)
        Me.Panel2.Controls.Add(Me.GroupBox17)
        Me.Panel2.Controls.Add(Me.GroupBox16)
        Me.Panel2.Controls.Add(Me.GroupBox15)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 41)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(709, 221)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Button4)
        Me.GroupBox14.Controls.Add(Me.DMPlacaosnovnaFDMN)
        Me.GroupBox14.Controls.Add(Me.Label114)
        Me.GroupBox14.Controls.Add(Me.DMPlacarazredFDMN)
        Me.GroupBox14.Controls.Add(Me.DMRazredFDMN)
        Me.GroupBox14.Controls.Add(Me.Label115)
        Me.GroupBox14.Location = New System.Drawing.Point(6, 117)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(346, 62)
        Me.GroupBox14.TabIndex = 3
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Tarifni razred - FDMN"
        '
        'Button4
        '
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button4.Location = New System.Drawing.Point(85, 30)
        Me.Button4.Margin = New System.Windows.Forms.Padding(0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(30, 22)
        Me.Button4.TabIndex = 239
        Me.Button4.TabStop = False
        Me.Button4.UseVisualStyleBackColor = True
        '
        'DMPlacaosnovnaFDMN
        '
        Me.DMPlacaosnovnaFDMN.Location = New System.Drawing.Point(256, 32)
        Me.DMPlacaosnovnaFDMN.Name = "DMPlacaosnovnaFDMN"
        Me.DMPlacaosnovnaFDMN.Size = New System.Drawing.Size(79, 20)
        Me.DMPlacaosnovnaFDMN.TabIndex = 2
        Me.DMPlacaosnovnaFDMN.Text = "0,00"
        Me.DMPlacaosnovnaFDMN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMPlacaosnovnaFDMN.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label114
        '
        Me.Label114.AutoSize = True
        Me.Label114.BackColor = System.Drawing.Color.Transparent
        Me.Label114.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label114.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label114.Location = New System.Drawing.Point(252, 16)
        Me.Label114.Name = "Label114"
        Me.Label114.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label114.Size = New System.Drawing.Size(82, 13)
        Me.Label114.TabIndex = 238
        Me.Label114.Text = "Osnovna plača:"
        '
        'DMPlacarazredFDMN
        '
        Me.DMPlacarazredFDMN.Location = New System.Drawing.Point(126, 32)
        Me.DMPlacarazredFDMN.Name = "DMPlacarazredFDMN"
        Me.DMPlacarazredFDMN.Size = New System.Drawing.Size(101, 20)
        Me.DMPlacarazredFDMN.TabIndex = 1
        Me.DMPlacarazredFDMN.Text = "0,00"
        Me.DMPlacarazredFDMN.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMPlacarazredFDMN.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'DMRazredFDMN
        '
        Me.DMRazredFDMN.Bindtext = ""
        Me.DMRazredFDMN.combobackcolor = System.Drawing.SystemColors.Window
        Me.DMRazredFDMN.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DMRazredFDMN.DGwidth = 300.0!
        Me.DMRazredFDMN.lblbackcolor = System.Drawing.SystemColors.Control
        Me.DMRazredFDMN.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DMRazredFDMN.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.DMRazredFDMN.lbltext = ""
        Me.DMRazredFDMN.Location = New System.Drawing.Point(11, 32)
        Me.DMRazredFDMN.Margin = New System.Windows.Forms.Padding(4)
        Me.DMRazredFDMN.Name = "DMRazredFDMN"
        Me.DMRazredFDMN.Size = New System.Drawing.Size(70, 20)
        Me.DMRazredFDMN.SQLcn = "OD"
        Me.DMRazredFDMN.SQLdropdown = "select Razred, Opis from razredi "
        Me.DMRazredFDMN.SQLvalid = "Select razred, opis ,vrednost from razredi where razred='#Text#'"
        Me.DMRazredFDMN.SQLwherenum = "razred>='#Text#'"
        Me.DMRazredFDMN.sqlwherestring = "razred>='#Text#'"
        Me.DMRazredFDMN.sqlwherestringdo2 = "razred>='#Text#'"
        Me.DMRazredFDMN.TabIndex = 0
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.BackColor = System.Drawing.Color.Transparent
        Me.Label115.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label115.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label115.Location = New System.Drawing.Point(123, 16)
        Me.Label115.Name = "Label115"
        Me.Label115.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label115.Size = New System.Drawing.Size(120, 13)
        Me.Label115.TabIndex = 236
        Me.Label115.Text = "Osnovna plača razreda:"
        '
        'Button2
        '
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(603, 13)
        Me.Button2.Margin = New System.Windows.Forms.Padding(0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(101, 36)
        Me.Button2.TabIndex = 240
        Me.Button2.TabStop = False
        Me.Button2.Text = "Delovna mesta"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.Control
        Me.Panel3.Controls.Add(Me.DMGumbPreklici)
        Me.Panel3.Controls.Add(Me.DMGumbShrani)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 181)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(709, 40)
        Me.Panel3.TabIndex = 18
        '
        'DMGumbPreklici
        '
        Me.DMGumbPreklici.BackColor = System.Drawing.SystemColors.Control
        Me.DMGumbPreklici.Cursor = System.Windows.Forms.Cursors.Default
        Me.DMGumbPreklici.Dock = System.Windows.Forms.DockStyle.Right
        Me.DMGumbPreklici.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DMGumbPreklici.Location = New System.Drawing.Point(509, 0)
        Me.DMGumbPreklici.Margin = New System.Windows.Forms.Padding(20, 20, 50, 20)
        Me.DMGumbPreklici.Name = "DMGumbPreklici"
        Me.DMGumbPreklici.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DMGumbPreklici.Size = New System.Drawing.Size(100, 40)
        Me.DMGumbPreklici.TabIndex = 1
        Me.DMGumbPreklici.Text = "&Prekliči"
        Me.DMGumbPreklici.UseVisualStyleBackColor = False
        '
        'DMGumbShrani
        '
        Me.DMGumbShrani.BackColor = System.Drawing.SystemColors.Control
        Me.DMGumbShrani.Cursor = System.Windows.Forms.Cursors.Default
        Me.DMGumbShrani.Dock = System.Windows.Forms.DockStyle.Right
        Me.DMGumbShrani.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DMGumbShrani.Location = New System.Drawing.Point(609, 0)
        Me.DMGumbShrani.Margin = New System.Windows.Forms.Padding(50, 20, 20, 20)
        Me.DMGumbShrani.Name = "DMGumbShrani"
        Me.DMGumbShrani.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DMGumbShrani.Size = New System.Drawing.Size(100, 40)
        Me.DMGumbShrani.TabIndex = 0
        Me.DMGumbShrani.Text = "&Shrani"
        Me.DMGumbShrani.UseVisualStyleBackColor = False
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.dmdatzac)
        Me.GroupBox18.Controls.Add(Me.Label83)
        Me.GroupBox18.Controls.Add(Me.dmdatkon)
        Me.GroupBox18.Controls.Add(Me.Label84)
        Me.GroupBox18.Controls.Add(Me.DMaktivno)
        Me.GroupBox18.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(346, 45)
        Me.GroupBox18.TabIndex = 0
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Aktivno / obdobje"
        '
        'dmdatzac
        '
        Me.dmdatzac.Location = New System.Drawing.Point(126, 16)
        Me.dmdatzac.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.dmdatzac.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dmdatzac.Name = "dmdatzac"
        Me.dmdatzac.Size = New System.Drawing.Size(85, 22)
        Me.dmdatzac.TabIndex = 1
        Me.dmdatzac.textbackcolor = System.Drawing.SystemColors.Window
        Me.dmdatzac.textforecolor = System.Drawing.SystemColors.WindowText
        Me.dmdatzac.Value = Nothing
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(96, 18)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(24, 13)
        Me.Label83.TabIndex = 243
        Me.Label83.Text = "Od:"
        '
        'dmdatkon
        '
        Me.dmdatkon.Location = New System.Drawing.Point(254, 16)
        Me.dmdatkon.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.dmdatkon.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.dmdatkon.Name = "dmdatkon"
        Me.dmdatkon.Size = New System.Drawing.Size(85, 22)
        Me.dmdatkon.TabIndex = 2
        Me.dmdatkon.textbackcolor = System.Drawing.SystemColors.Window
        Me.dmdatkon.textforecolor = System.Drawing.SystemColors.WindowText
        Me.dmdatkon.Value = Nothing
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(226, 18)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(24, 13)
        Me.Label84.TabIndex = 244
        Me.Label84.Text = "Do:"
        '
        'DMaktivno
        '
        Me.DMaktivno.AutoSize = True
        Me.DMaktivno.Location = New System.Drawing.Point(14, 18)
        Me.DMaktivno.Name = "DMaktivno"
        Me.DMaktivno.Size = New System.Drawing.Size(62, 17)
        Me.DMaktivno.TabIndex = 0
        Me.DMaktivno.Text = "Aktivno"
        Me.DMaktivno.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.dmdelez)
        Me.GroupBox17.Controls.Add(Me.Label81)
        Me.GroupBox17.Location = New System.Drawing.Point(358, 3)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(85, 46)
        Me.GroupBox17.TabIndex = 1
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Delež"
        '
        'dmdelez
        '
        Me.dmdelez.Location = New System.Drawing.Point(5, 19)
        Me.dmdelez.Name = "dmdelez"
        Me.dmdelez.Size = New System.Drawing.Size(53, 20)
        Me.dmdelez.TabIndex = 0
        Me.dmdelez.Text = "0,00"
        Me.dmdelez.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmdelez.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(64, 22)
        Me.Label81.Name = "Label81"
    End Sub
End Class
