<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSpremembaOznake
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
        Me.GroupBoxkontoStroski = New System.Windows.Forms.GroupBox
        Me.OznakaStara = New CYTELIO.DGcombo
        Me.Label1 = New System.Windows.Forms.Label
        Me.OznakaNova = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBoxkontoStroski.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxkontoStroski
        '
        Me.GroupBoxkontoStroski.Controls.Add(Me.OznakaStara)
        Me.GroupBoxkontoStroski.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxkontoStroski.Name = "GroupBoxkontoStroski"
        Me.GroupBoxkontoStroski.Size = New System.Drawing.Size(473, 54)
        Me.GroupBoxkontoStroski.TabIndex = 2
        Me.GroupBoxkontoStroski.TabStop = False
        Me.GroupBoxkontoStroski.Text = "Zaposleni"
        '
        'OznakaStara
        '
        Me.OznakaStara.AutoSize = True
        Me.OznakaStara.BackColor = System.Drawing.SystemColors.Control
        Me.OznakaStara.Bindtext = ""
        Me.OznakaStara.combobackcolor = System.Drawing.SystemColors.Window
        Me.OznakaStara.comboforecolor = System.Drawing.SystemColors.WindowText
        Me.OznakaStara.DGcolsizes = "80,fill"
        Me.OznakaStara.DGwidth = 0.0!
        Me.OznakaStara.lblbackcolor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.OznakaStara.lblFont = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.OznakaStara.lblforecolor = System.Drawing.Color.Navy
        Me.OznakaStara.lbltext = ""
        Me.OznakaStara.Location = New System.Drawing.Point(6, 19)
        Me.OznakaStara.Name = "OznakaStara"
        Me.OznakaStara.Size = New System.Drawing.Size(461, 22)
        Me.OznakaStara.SQLcn = "OD"
        Me.OznakaStara.SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0 "
        Me.OznakaStara.SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'"
        Me.OznakaStara.SQLwherenum = "oznaka >= '#Text#' "
        Me.OznakaStara.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        Me.OznakaStara.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"
        Me.OznakaStara.TabIndex = 0
        Me.OznakaStara.Tag = ""
        Me.OznakaStara.textsize = 80.0!
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Nova šifra:"
        '
        'OznakaNova
        '
        Me.OznakaNova.Location = New System.Drawing.Point(18, 88)
        Me.OznakaNova.Name = "OznakaNova"
        Me.OznakaNova.Size = New System.Drawing.Size(81, 20)
        Me.OznakaNova.TabIndex = 4
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(389, 72)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(90, 37)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Spremeni šifro"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'FrmSpremembaOznake
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(496, 121)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.OznakaNova)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBoxkontoStroski)
        Me.Name = "FrmSpremembaOznake"
        Me.Text = "Sprememba šifre zaposlenega"
        Me.GroupBoxkontoStroski.ResumeLayout(False)
        Me.GroupBoxkontoStroski.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxkontoStroski As System.Windows.Forms.GroupBox
    Friend WithEvents OznakaStara As CYTELIO.DGcombo
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents OznakaNova As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
