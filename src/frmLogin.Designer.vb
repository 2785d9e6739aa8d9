<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LUporabnik = New System.Windows.Forms.Label
        Me.LGeslo = New System.Windows.Forms.Label
        Me.Uporabnik = New System.Windows.Forms.TextBox
        Me.Geslo = New System.Windows.Forms.TextBox
        Me.GumbVredu = New System.Windows.Forms.Button
        Me.GumbPreklici = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LUporabnik.Location = New System.Drawing.Point(12, 15)
        Me.LUporabnik.Size = New System.Drawing.Size(90, 20)
        Me.LUporabnik.Text = "Uporabnik"
        Me.LGeslo.Location = New System.Drawing.Point(12, 45)
        Me.LGeslo.Size = New System.Drawing.Size(90, 20)
        Me.LGeslo.Text = "Geslo"
        Me.Uporabnik.Location = New System.Drawing.Point(110, 12)
        Me.Uporabnik.Size = New System.Drawing.Size(160, 20)
        Me.Geslo.Location = New System.Drawing.Point(110, 42)
        Me.Geslo.Size = New System.Drawing.Size(160, 20)
        Me.Geslo.PasswordChar = "*"c
        Me.GumbVredu.Location = New System.Drawing.Point(110, 75)
        Me.GumbVredu.Size = New System.Drawing.Size(75, 25)
        Me.GumbVredu.Text = "V redu"
        Me.GumbPreklici.Location = New System.Drawing.Point(195, 75)
        Me.GumbPreklici.Size = New System.Drawing.Size(75, 25)
        Me.GumbPreklici.Text = "Prekliči"
        Me.GumbPreklici.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.AcceptButton = Me.GumbVredu
        Me.CancelButton = Me.GumbPreklici
        Me.ClientSize = New System.Drawing.Size(285, 112)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LUporabnik, Me.LGeslo, Me.Uporabnik, Me.Geslo, Me.GumbVredu, Me.GumbPreklici})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmLogin"
        Me.Text = "Prijava"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LUporabnik As System.Windows.Forms.Label
    Friend WithEvents LGeslo As System.Windows.Forms.Label
    Friend WithEvents Uporabnik As System.Windows.Forms.TextBox
    Friend WithEvents Geslo As System.Windows.Forms.TextBox
    Friend WithEvents GumbVredu As System.Windows.Forms.Button
    Friend WithEvents GumbPreklici As System.Windows.Forms.Button
End Class
