<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VprenosProure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VprenosProure))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Opisobracuna = New System.Windows.Forms.TextBox
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Dodaj = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.MASVP = New CYTELIO.DGcombo
        Me.Zap1 = New CYTELIO.DGcombo
        Me.Zap0 = New CYTELIO.DGcombo
        Me.Datum = New CYTELIO.UCdate
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Opisobracuna)
        Me.GroupBox3.Controls.Add(Me.Datum)
        Me.GroupBox3.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(350, 47)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Obračun"
        '
        'Opisobracuna
        '
        Me.Opisobracuna.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Opisobracuna.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Opisobracuna.Location = New System.Drawing.Point(116, 17)
        Me.Opisobracuna.Name = "Opisobracuna"
        Me.Opisobracuna.ReadOnly = True
        Me.Opisobracuna.Size = New System.Drawing.Size(228, 20)
        Me.Opisobracuna.TabIndex = 1
        Me.Opisobracuna.TabStop = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox7.Controls.Add(Me.Zap1)
        Me.GroupBox7.Controls.Add(Me.Zap0)
        Me.GroupBox7.Location = New System.Drawing.Point(1, 53)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(350, 78)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Zaposleni od - do: "
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.MASVP)
        Me.GroupBox4.Location = New System.Drawing.Point(7, 137)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(344, 51)
        Me.GroupBox4.TabIndex = 11
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Vrsta plačila"
        '
        'Dodaj
        '
        Me.Dodaj.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Dodaj.Image = CType(resources.GetObject("Dodaj.Image"), System.Drawing.Image)
        Me.Dodaj.Location = New System.Drawing.Point(249, 6)
        Me.Dodaj.Name = "Dodaj"
        Me.Dodaj.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Dodaj.Size = New System.Drawing.Size(96, 35)
        Me.Dodaj.TabIndex = 3
        Me.Dodaj.Text = "Uvozi ure"
        Me.Dodaj.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Dodaj.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Panel1.Controls.Add(Me.Dodaj)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 198)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(357, 44)
        Me.Panel1.TabIndex = 12
        '
        'MASVP
        '
        Me.MASVP.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MASVP.AutoSize = True
        Me.MASVP.Bindtext = ""
        Me.MASVP.CharacterCasing = "Upper"
        Me.MASVP.combobackcolor = System.Drawing.SystemColors.Window
        Me.MASVP.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.MASVP.DGwidth = 0.0!
        Me.MASVP.lblbackcolor = System.Drawing.SystemColors.Control
        Me.MASVP.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.MASVP.lblforecolor = System.Drawing.Color.Blue
        Me.MASVP.lbltext = ""
        Me.MASVP.Location = New System.Drawing.Point(6, 19)
        Me.MASVP.Name = "MASVP"
        Me.MASVP.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.MASVP.Size = New System.Drawing.Size(332, 20)
        Me.MASVP.SQLcn = "WOD"
        Me.MASVP.TabIndex = 0
        Me.MASVP.textsize = 60.0!
        '
        'Zap1
        '
        Me.Zap1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zap1.AutoSize = True
        Me.Zap1.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap1.Bindtext = ""
        Me.Zap1.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap1.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap1.DGcolsizes = "80,fill"
        Me.Zap1.DGwidth = 0.0!
        Me.Zap1.DovoliBrezValidacije = True
        Me.Zap1.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap1.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap1.lblforecolor = System.Drawing.Color.Navy
        Me.Zap1.lbltext = ""
        Me.Zap1.Location = New System.Drawing.Point(12, 47)
        Me.Zap1.Name = "Zap1"
        Me.Zap1.Size = New System.Drawing.Size(326, 22)
        Me.Zap1.SQLcn = "OD"
        Me.Zap1.SQLdropdown = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where aktiven<>0 "
        Me.Zap1.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap1.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap1.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap1.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap1.TabIndex = 2
        Me.Zap1.Tag = ""
        Me.Zap1.textsize = 80.0!
        '
        'Zap0
        '
        Me.Zap0.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zap0.AutoSize = True
        Me.Zap0.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Zap0.Bindtext = ""
        Me.Zap0.combobackcolor = System.Drawing.SystemColors.Window
        Me.Zap0.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.Zap0.DGcolsizes = "80,fill"
        Me.Zap0.DGwidth = 0.0!
        Me.Zap0.DovoliBrezValidacije = True
        Me.Zap0.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.Zap0.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Zap0.lblforecolor = System.Drawing.Color.Navy
        Me.Zap0.lbltext = ""
        Me.Zap0.Location = New System.Drawing.Point(12, 19)
        Me.Zap0.Name = "Zap0"
        Me.Zap0.Size = New System.Drawing.Size(326, 22)
        Me.Zap0.SQLcn = "OD"
        Me.Zap0.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0"
        Me.Zap0.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.Zap0.SQLwherenum = "oznaka >= '#Text#'    order by oznaka"
        Me.Zap0.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.Zap0.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.Zap0.TabIndex = 1
        Me.Zap0.Tag = ""
        Me.Zap0.textsize = 80.0!
        '
        'Datum
        '
        Me.Datum.Enabled = False
        Me.Datum.Location = New System.Drawing.Point(6, 17)
        Me.Datum.Maxdate = New Date(2900, 1, 1, 0, 0, 0, 0)
        Me.Datum.Mindate = New Date(1900, 1, 1, 0, 0, 0, 0)
        Me.Datum.Name = "Datum"
        Me.Datum.Size = New System.Drawing.Size(104, 24)
        Me.Datum.TabIndex = 0
        Me.Datum.textbackcolor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Datum.textforecolor = System.Drawing.SystemColors.WindowText
        Me.Datum.Value = Nothing
        '
        'VprenosProure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.ClientSize = New System.Drawing.Size(357, 242)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "VprenosProure"
        Me.Text = "Prenos ur iz delovnih nalogov"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Opisobracuna As System.Windows.Forms.TextBox
    Friend WithEvents Datum As CYTELIO.UCdate
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Zap1 As CYTELIO.DGcombo
    Friend WithEvents Zap0 As CYTELIO.DGcombo
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Dodaj As System.Windows.Forms.Button
    Friend WithEvents MASVP As CYTELIO.DGcombo
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class
