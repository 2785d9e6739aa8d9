<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frmupg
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
        Me.Porocilo = New System.Windows.Forms.TextBox()
        Me.ButtonZapri = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(460, 18)
        Me.Label1.TabIndex = 0
        '
        'Porocilo
        '
        Me.Porocilo.Location = New System.Drawing.Point(12, 30)
        Me.Porocilo.Multiline = True
        Me.Porocilo.Name = "Porocilo"
        Me.Porocilo.ReadOnly = True
        Me.Porocilo.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Porocilo.Size = New System.Drawing.Size(460, 200)
        Me.Porocilo.TabIndex = 1
        Me.Porocilo.WordWrap = False
        '
        'ButtonZapri
        '
        Me.ButtonZapri.Enabled = False
        Me.ButtonZapri.Location = New System.Drawing.Point(388, 236)
        Me.ButtonZapri.Name = "ButtonZapri"
        Me.ButtonZapri.Size = New System.Drawing.Size(84, 23)
        Me.ButtonZapri.TabIndex = 2
        Me.ButtonZapri.Text = "Zapri"
        '
        'Frmupg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 268)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButtonZapri)
        Me.Controls.Add(Me.Porocilo)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Frmupg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Nadgradnja baze"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Porocilo As System.Windows.Forms.TextBox
    Friend WithEvents ButtonZapri As System.Windows.Forms.Button
End Class
