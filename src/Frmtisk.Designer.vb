<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmtisk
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Naslov = New System.Windows.Forms.TextBox()
        Me.Lezece = New System.Windows.Forms.CheckBox()
        Me.ButtonTiskaj = New System.Windows.Forms.Button()
        Me.ButtonZapri = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Naslov:"
        '
        'Naslov
        '
        Me.Naslov.Location = New System.Drawing.Point(60, 12)
        Me.Naslov.Name = "Naslov"
        Me.Naslov.Size = New System.Drawing.Size(330, 20)
        Me.Naslov.TabIndex = 1
        '
        'Lezece
        '
        Me.Lezece.AutoSize = True
        Me.Lezece.Location = New System.Drawing.Point(60, 40)
        Me.Lezece.Name = "Lezece"
        Me.Lezece.Size = New System.Drawing.Size(60, 17)
        Me.Lezece.TabIndex = 2
        Me.Lezece.Text = "Ležeče"
        '
        'ButtonTiskaj
        '
        Me.ButtonTiskaj.Location = New System.Drawing.Point(216, 66)
        Me.ButtonTiskaj.Name = "ButtonTiskaj"
        Me.ButtonTiskaj.Size = New System.Drawing.Size(84, 23)
        Me.ButtonTiskaj.TabIndex = 3
        Me.ButtonTiskaj.Text = "Tiskaj"
        '
        'ButtonZapri
        '
        Me.ButtonZapri.Location = New System.Drawing.Point(306, 66)
        Me.ButtonZapri.Name = "ButtonZapri"
        Me.ButtonZapri.Size = New System.Drawing.Size(84, 23)
        Me.ButtonZapri.TabIndex = 4
        Me.ButtonZapri.Text = "Zapri"
        '
        'Frmtisk
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(402, 100)
        Me.Controls.Add(Me.ButtonZapri)
        Me.Controls.Add(Me.ButtonTiskaj)
        Me.Controls.Add(Me.Lezece)
        Me.Controls.Add(Me.Naslov)
        Me.Controls.Add(Me.Label1)
        Me.Name = "Frmtisk"
        Me.Text = "Tiskanje tabele"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Naslov As System.Windows.Forms.TextBox
    Friend WithEvents Lezece As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonTiskaj As System.Windows.Forms.Button
    Friend WithEvents ButtonZapri As System.Windows.Forms.Button
End Class
