Partial Class Vkadri
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Vkadri))
        Me.Label81.Size = New System.Drawing.Size(15, 13)
        Me.Label81.TabIndex = 242
        Me.Label81.Text = "%"
        '
        'GroupBox16
        '
        Me.GroupBox16.BackColor = System.Drawing.SystemColors.ScrollBar
        Me.GroupBox16.Controls.Add(Me.Label88)
        Me.GroupBox16.Controls.Add(Me.Label113)
        Me.GroupBox16.Controls.Add(Me.Label112)
        Me.GroupBox16.Controls.Add(Me.dmplacaprimerljiva)
        Me.GroupBox16.Controls.Add(Me.DMZmanjsanjeProcent)
        Me.GroupBox16.Controls.Add(Me.DMjerazlika)
        Me.GroupBox16.Controls.Add(Me.Label116)
        Me.GroupBox16.Controls.Add(Me.DMPlacaPRazred)
        Me.GroupBox16.Controls.Add(Me.Label87)
        Me.GroupBox16.Controls.Add(Me.DMPlacaprevedena)
        Me.GroupBox16.Controls.Add(Me.DMRazredPreveden)
        Me.GroupBox16.Controls.Add(Me.Label85)
        Me.GroupBox16.Location = New System.Drawing.Point(358, 50)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(346, 129)
        Me.GroupBox16.TabIndex = 4
        Me.GroupBox16.TabStop = False
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(66, 100)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(15, 13)
        Me.Label88.TabIndex = 242
        Me.Label88.Text = "%"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.BackColor = System.Drawing.Color.Transparent
        Me.Label113.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label113.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label113.Location = New System.Drawing.Point(12, 83)
        Me.Label113.Name = "Label113"
        Me.Label113.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label113.Size = New System.Drawing.Size(89, 13)
        Me.Label113.TabIndex = 250
        Me.Label113.Text = "Delež zmanjšanja"
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.BackColor = System.Drawing.Color.Transparent
        Me.Label112.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label112.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label112.Location = New System.Drawing.Point(245, 83)
        Me.Label112.Name = "Label112"
        Me.Label112.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label112.Size = New System.Drawing.Size(86, 13)
        Me.Label112.TabIndex = 249
        Me.Label112.Text = "Primerljiva plača:"
        '
        'dmplacaprimerljiva
        '
        Me.dmplacaprimerljiva.BackColor = System.Drawing.SystemColors.Window
        Me.dmplacaprimerljiva.Location = New System.Drawing.Point(248, 97)
        Me.dmplacaprimerljiva.Name = "dmplacaprimerljiva"
        Me.dmplacaprimerljiva.Size = New System.Drawing.Size(88, 20)
        Me.dmplacaprimerljiva.TabIndex = 5
        Me.dmplacaprimerljiva.Text = "0,00"
        Me.dmplacaprimerljiva.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.dmplacaprimerljiva.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'DMZmanjsanjeProcent
        '
        Me.DMZmanjsanjeProcent.BackColor = System.Drawing.SystemColors.Window
        Me.DMZmanjsanjeProcent.Location = New System.Drawing.Point(15, 97)
        Me.DMZmanjsanjeProcent.Name = "DMZmanjsanjeProcent"
        Me.DMZmanjsanjeProcent.Size = New System.Drawing.Size(45, 20)
        Me.DMZmanjsanjeProcent.TabIndex = 3
        Me.DMZmanjsanjeProcent.Text = "0,00"
        Me.DMZmanjsanjeProcent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMZmanjsanjeProcent.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'DMjerazlika
        '
        Me.DMjerazlika.Location = New System.Drawing.Point(112, 86)
        Me.DMjerazlika.Name = "DMjerazlika"
        Me.DMjerazlika.Size = New System.Drawing.Size(117, 33)
        Me.DMjerazlika.TabIndex = 4
        Me.DMjerazlika.Text = "Razlika za odpravo nesorazmerij"
        Me.DMjerazlika.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.BackColor = System.Drawing.Color.Transparent
        Me.Label116.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label116.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label116.Location = New System.Drawing.Point(12, 16)
        Me.Label116.Name = "Label116"
        Me.Label116.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label116.Size = New System.Drawing.Size(88, 13)
        Me.Label116.TabIndex = 239
        Me.Label116.Text = "Preveden razred:"
        '
        'DMPlacaPRazred
        '
        Me.DMPlacaPRazred.BackColor = System.Drawing.SystemColors.Window
        Me.DMPlacaPRazred.Location = New System.Drawing.Point(112, 32)
        Me.DMPlacaPRazred.Name = "DMPlacaPRazred"
        Me.DMPlacaPRazred.Size = New System.Drawing.Size(79, 20)
        Me.DMPlacaPRazred.TabIndex = 1
        Me.DMPlacaPRazred.Text = "0,00"
        Me.DMPlacaPRazred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMPlacaPRazred.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.BackColor = System.Drawing.Color.Transparent
        Me.Label87.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label87.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label87.Location = New System.Drawing.Point(109, 16)
        Me.Label87.Name = "Label87"
        Me.Label87.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label87.Size = New System.Drawing.Size(129, 13)
        Me.Label87.TabIndex = 238
        Me.Label87.Text = "Prevedena plača razreda:"
        '
        'DMPlacaprevedena
        '
        Me.DMPlacaprevedena.BackColor = System.Drawing.SystemColors.Window
        Me.DMPlacaprevedena.Location = New System.Drawing.Point(248, 32)
        Me.DMPlacaprevedena.Name = "DMPlacaprevedena"
        Me.DMPlacaprevedena.Size = New System.Drawing.Size(88, 20)
        Me.DMPlacaprevedena.TabIndex = 2
        Me.DMPlacaprevedena.Text = "0,00"
        Me.DMPlacaprevedena.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMPlacaprevedena.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'DMRazredPreveden
        '
        Me.DMRazredPreveden.BackColor = System.Drawing.SystemColors.Window
        Me.DMRazredPreveden.Bindtext = ""
        Me.DMRazredPreveden.combobackcolor = System.Drawing.SystemColors.Window
        Me.DMRazredPreveden.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DMRazredPreveden.DGwidth = 300.0!
        Me.DMRazredPreveden.lblbackcolor = System.Drawing.SystemColors.Control
        Me.DMRazredPreveden.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DMRazredPreveden.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.DMRazredPreveden.lbltext = ""
        Me.DMRazredPreveden.Location = New System.Drawing.Point(15, 32)
        Me.DMRazredPreveden.Margin = New System.Windows.Forms.Padding(4)
        Me.DMRazredPreveden.Name = "DMRazredPreveden"
        Me.DMRazredPreveden.Size = New System.Drawing.Size(64, 20)
        Me.DMRazredPreveden.SQLcn = "OD"
        Me.DMRazredPreveden.SQLdropdown = "select Razred, Opis from razredi "
        Me.DMRazredPreveden.SQLvalid = "Select razred, opis,vrednost from razredi where razred='#Text#'"
        Me.DMRazredPreveden.SQLwherenum = "razred>='#Text#'"
        Me.DMRazredPreveden.sqlwherestring = "razred>='#Text#'"
        Me.DMRazredPreveden.sqlwherestringdo2 = "razred>='#Text#'"
        Me.DMRazredPreveden.TabIndex = 0
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.BackColor = System.Drawing.Color.Transparent
        Me.Label85.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label85.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label85.Location = New System.Drawing.Point(245, 16)
        Me.Label85.Name = "Label85"
        Me.Label85.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label85.Size = New System.Drawing.Size(91, 13)
        Me.Label85.TabIndex = 236
        Me.Label85.Text = "Prevedena plača:"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.Button1)
        Me.GroupBox15.Controls.Add(Me.DMPlacaosnovna)
        Me.GroupBox15.Controls.Add(Me.Label86)
        Me.GroupBox15.Controls.Add(Me.DMplacaRazred)
        Me.GroupBox15.Controls.Add(Me.DMrazred)
        Me.GroupBox15.Controls.Add(Me.Label82)
        Me.GroupBox15.Location = New System.Drawing.Point(5, 50)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(346, 62)
        Me.GroupBox15.TabIndex = 2
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Tarifni razred"
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button1.Location = New System.Drawing.Point(85, 30)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(30, 22)
        Me.Button1.TabIndex = 239
        Me.Button1.TabStop = False
        Me.Button1.UseVisualStyleBackColor = True
        '
        'DMPlacaosnovna
        '
        Me.DMPlacaosnovna.Location = New System.Drawing.Point(256, 32)
        Me.DMPlacaosnovna.Name = "DMPlacaosnovna"
        Me.DMPlacaosnovna.Size = New System.Drawing.Size(79, 20)
        Me.DMPlacaosnovna.TabIndex = 2
        Me.DMPlacaosnovna.Text = "0,00"
        Me.DMPlacaosnovna.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMPlacaosnovna.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.BackColor = System.Drawing.Color.Transparent
        Me.Label86.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label86.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label86.Location = New System.Drawing.Point(252, 16)
        Me.Label86.Name = "Label86"
        Me.Label86.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label86.Size = New System.Drawing.Size(82, 13)
        Me.Label86.TabIndex = 238
        Me.Label86.Text = "Osnovna plača:"
        '
        'DMplacaRazred
        '
        Me.DMplacaRazred.Location = New System.Drawing.Point(126, 32)
        Me.DMplacaRazred.Name = "DMplacaRazred"
        Me.DMplacaRazred.Size = New System.Drawing.Size(101, 20)
        Me.DMplacaRazred.TabIndex = 1
        Me.DMplacaRazred.Text = "0,00"
        Me.DMplacaRazred.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.DMplacaRazred.Value = New Decimal(New Integer() {0, 0, 0, 131072})
        '
        'DMrazred
        '
        Me.DMrazred.Bindtext = ""
        Me.DMrazred.combobackcolor = System.Drawing.SystemColors.Window
        Me.DMrazred.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.DMrazred.DGwidth = 300.0!
        Me.DMrazred.lblbackcolor = System.Drawing.SystemColors.Control
        Me.DMrazred.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DMrazred.lblforecolor = System.Drawing.SystemColors.ControlText
        Me.DMrazred.lbltext = ""
        Me.DMrazred.Location = New System.Drawing.Point(11, 32)
        Me.DMrazred.Margin = New System.Windows.Forms.Padding(4)
        Me.DMrazred.Name = "DMrazred"
        Me.DMrazred.Size = New System.Drawing.Size(70, 20)
        Me.DMrazred.SQLcn = "OD"
        Me.DMrazred.SQLdropdown = "select Razred, Opis from razredi "
        Me.DMrazred.SQLvalid = "Select razred, opis ,vrednost from razredi where razred='#Text#'"
        Me.DMrazred.SQLwherenum = "razred>='#Text#'"
        Me.DMrazred.sqlwherestring = "razred>='#Text#'"
        Me.DMrazred.sqlwherestringdo2 = "razred>='#Text#'"
        Me.DMrazred.TabIndex = 0
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.BackColor = System.Drawing.Color.Transparent
        Me.Label82.Cursor = System.Windows.Forms.Cursors.Default
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(123, 16)
        Me.Label82.Name = "Label82"
        Me.Label82.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label82.Size = New System.Drawing.Size(120, 13)
        Me.Label82.TabIndex = 236
        Me.Label82.Text = "Osnovna plača razreda:"
        '
        'DMBN
        '
        Me.DMBN.AddNewItem = Nothing
        Me.DMBN.CountItem = Me.BindingNavigatorCountItem
        Me.DMBN.CountItemFormat = "  / {0} "
        Me.DMBN.DeleteItem = Nothing
        Me.DMBN.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.ToolStripLabel1})
        Me.DMBN.Location = New System.Drawing.Point(3, 16)
        Me.DMBN.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.DMBN.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.DMBN.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.DMBN.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.DMBN.Name = "DMBN"
        Me.DMBN.PositionItem = Me.BindingNavigatorPositionItem
        Me.DMBN.Size = New System.Drawing.Size(709, 25)
        Me.DMBN.TabIndex = 0
        Me.DMBN.Text = "BindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(38, 22)
        Me.BindingNavigatorCountItem.Text = "  / {0} "
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Move first"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Move previous"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 23)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Current position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Move next"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Move last"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.Text = "Dodaj delovno mesto"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "Delete"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(90, 22)
        Me.ToolStripLabel1.Text = "Delovno mesto:"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(280, 22)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(37, 13)
        Me.Label80.TabIndex = 241
        Me.Label80.Text = "Delež:"
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.SystemColors.Control
        Me.Panel6.Controls.Add(Me.Gumb_preklici)
        Me.Panel6.Controls.Add(Me.Gumb_posodobi)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel6.Location = New System.Drawing.Point(0, 518)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(723, 36)
        Me.Panel6.TabIndex = 17
        '
        'Gumb_preklici
        '
        Me.Gumb_preklici.BackColor = System.Drawing.SystemColors.Control
        Me.Gumb_preklici.Cursor = System.Windows.Forms.Cursors.Default
        Me.Gumb_preklici.Dock = System.Windows.Forms.DockStyle.Right
        Me.Gumb_preklici.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Gumb_preklici.Location = New System.Drawing.Point(523, 0)
        Me.Gumb_preklici.Margin = New System.Windows.Forms.Padding(20, 20, 50, 20)
        Me.Gumb_preklici.Name = "Gumb_preklici"
        Me.Gumb_preklici.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Gumb_preklici.Size = New System.Drawing.Size(100, 36)
        Me.Gumb_preklici.TabIndex = 1
        Me.Gumb_preklici.Text = "&Prekliči"
        Me.Gumb_preklici.UseVisualStyleBackColor = False
        '
        'Gumb_posodobi
        '
        Me.Gumb_posodobi.BackColor = System.Drawing.SystemColors.Control
        Me.Gumb_posodobi.Cursor = System.Windows.Forms.Cursors.Default
        Me.Gumb_posodobi.Dock = System.Windows.Forms.DockStyle.Right
        Me.Gumb_posodobi.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Gumb_posodobi.Location = New System.Drawing.Point(623, 0)
        Me.Gumb_posodobi.Margin = New System.Windows.Forms.Padding(50, 20, 20, 20)
        Me.Gumb_posodobi.Name = "Gumb_posodobi"
        Me.Gumb_posodobi.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Gumb_posodobi.Size = New System.Drawing.Size(100, 36)
        Me.Gumb_posodobi.TabIndex = 0
        Me.Gumb_posodobi.Text = "&Shrani"
        Me.Gumb_posodobi.UseVisualStyleBackColor = False
        '
        'Vkadri
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ClientSize = New System.Drawing.Size(723, 554)
        Me.Controls.Add(Me.Panel6)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "Vkadri"
        Me.Text = "Vnos podatkov zaposlenega"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.PanelPOGBOTTOM.ResumeLayout(False)
        Me.GroupBox12.ResumeLayout(False)
        Me.GroupBox12.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.PanelPOGFILL.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Frame3.ResumeLayout(False)
        Me.Frame3.PerformLayout()
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.Frame2.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.PanelDODATNITOP.ResumeLayout(False)
        Me.Gbopis.ResumeLayout(False)
        Me.Gbopis.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        Me.GroupBox23.ResumeLayout(False)
        Me.GroupBox23.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.gbFIN.ResumeLayout(False)
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.TableLayoutPanel18.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout()
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout()
        Me.GroupBox17.ResumeLayout(False)
        Me.GroupBox17.PerformLayout()
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout()
        CType(Me.DMBN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DMBN.ResumeLayout(False)
        Me.DMBN.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
