<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VprenosPovezani
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxkontoStroski = New System.Windows.Forms.GroupBox()
        Me.Zap1 = New CYTELIO.DGcombo()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Zap0 = New CYTELIO.DGcombo()
        Me.Chkaktivni = New System.Windows.Forms.CheckBox()
        Me.Chkizpis = New System.Windows.Forms.CheckBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Vstop = New CYTELIO.UCdate()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.DGtabela = New System.Windows.Forms.DataGridView()
        Me.dgzoloznaka = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolPriimek = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgcolIme = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBoxkontoStroski.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxkontoStroski
        '
        Me.GroupBoxkontoStroski.Controls.Add(Me.Zap1)
        Me.GroupBoxkontoStroski.Controls.Add(Me.Label17)
        Me.GroupBoxkontoStroski.Controls.Add(Me.Label18)
        Me.GroupBoxkontoStroski.Controls.Add(Me.Zap0)
        Me.GroupBoxkontoStroski.Location = New System.Drawing.Point(3, 12)
        Me.GroupBoxkontoStroski.Name = "GroupBoxkontoStroski"
        Me.GroupBoxkontoStroski.Size = New System.Drawing.Size(473, 79)
        Me.GroupBoxkontoStroski.TabIndex = 2
        Me.GroupBoxkontoStroski.TabStop = False
        Me.GroupBoxkontoStroski.Text = "Zaposleni"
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
        'Chkaktivni
        '
        Me.Chkaktivni.AutoSize = True
        Me.Chkaktivni.Checked = True
        Me.Chkaktivni.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkaktivni.Location = New System.Drawing.Point(17, 111)
        Me.Chkaktivni.Name = "Chkaktivni"
        Me.Chkaktivni.Size = New System.Drawing.Size(87, 17)
        Me.Chkaktivni.TabIndex = 3
        Me.Chkaktivni.Text = "Samo aktivni"
        Me.Chkaktivni.UseVisualStyleBackColor = True
        '
        'Chkizpis
        '
        Me.Chkizpis.AutoSize = True
        Me.Chkizpis.Checked = True
        Me.Chkizpis.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chkizpis.Location = New System.Drawing.Point(126, 111)
        Me.Chkizpis.Name = "Chkizpis"
        Me.Chkizpis.Size = New System.Drawing.Size(121, 17)
        Me.Chkizpis.TabIndex = 4
        Me.Chkizpis.Text = "Brez datuma izstopa"
        Me.Chkizpis.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(301, 8)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(170, 47)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Prenesi/uvozi zaposlene"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Vstop)
        Me.GroupBox1.Location = New System.Drawing.Point(16, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(167, 48)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datum vztopa v novo podjetje"
        '
        'Vstop
        '
        Me.Vstop.Location = New System.Drawing.Point(6, 19)
        Me.Vstop.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Vstop.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Vstop.Name = "Vstop"
        Me.Vstop.Size = New System.Drawing.Size(95, 22)
        Me.Vstop.TabIndex = 0
        Me.Vstop.textbackcolor = System.Drawing.SystemColors.Window
        Me.Vstop.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Vstop.Value = Nothing
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.DGtabela)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 134)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(467, 168)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Izbrani za prenos"
        '
        'DGtabela
        '
        Me.DGtabela.AllowUserToAddRows = False
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.DGtabela.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGtabela.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgzoloznaka, Me.dgcolPriimek, Me.dgcolIme})
        Me.DGtabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGtabela.Location = New System.Drawing.Point(3, 16)
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.Size = New System.Drawing.Size(461, 149)
        Me.DGtabela.TabIndex = 0
        '
        'dgzoloznaka
        '
        Me.dgzoloznaka.DataPropertyName = "oznaka"
        Me.dgzoloznaka.HeaderText = "Oznaka"
        Me.dgzoloznaka.Name = "dgzoloznaka"
        Me.dgzoloznaka.ReadOnly = True
        '
        'dgcolPriimek
        '
        Me.dgcolPriimek.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolPriimek.DataPropertyName = "priimek"
        Me.dgcolPriimek.HeaderText = "Priimek"
        Me.dgcolPriimek.Name = "dgcolPriimek"
        Me.dgcolPriimek.ReadOnly = True
        '
        'dgcolIme
        '
        Me.dgcolIme.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.dgcolIme.DataPropertyName = "ime"
        Me.dgcolIme.HeaderText = "Ime"
        Me.dgcolIme.Name = "dgcolIme"
        Me.dgcolIme.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 306)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(483, 61)
        Me.Panel1.TabIndex = 8
        '
        'VprenosPovezani
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(483, 367)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Chkizpis)
        Me.Controls.Add(Me.Chkaktivni)
        Me.Controls.Add(Me.GroupBoxkontoStroski)
        Me.Name = "VprenosPovezani"
        Me.Text = "Prenos zaposlenih iz povezanega podjetja"
        Me.GroupBoxkontoStroski.ResumeLayout(False)
        Me.GroupBoxkontoStroski.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxkontoStroski As System.Windows.Forms.GroupBox
    Friend WithEvents Zap1 As CYTELIO.DGcombo
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Zap0 As CYTELIO.DGcombo
    Friend WithEvents Chkaktivni As System.Windows.Forms.CheckBox
    Friend WithEvents Chkizpis As System.Windows.Forms.CheckBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Vstop As CYTELIO.UCdate
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGtabela As System.Windows.Forms.DataGridView
    Friend WithEvents dgzoloznaka As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolPriimek As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolIme As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel

End Class
