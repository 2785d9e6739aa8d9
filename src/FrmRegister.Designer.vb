<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRegister
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LSerijska = New System.Windows.Forms.Label
        Me.LKoda = New System.Windows.Forms.Label
        Me.Serijska = New System.Windows.Forms.TextBox
        Me.Koda = New System.Windows.Forms.TextBox
        Me.GumbRegistriraj = New System.Windows.Forms.Button
        Me.GumbZapri = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.LSerijska.Location = New System.Drawing.Point(12, 15)
        Me.LSerijska.Size = New System.Drawing.Size(130, 20)
        Me.LSerijska.Text = "Serijska številka"
        Me.LKoda.Location = New System.Drawing.Point(12, 45)
        Me.LKoda.Size = New System.Drawing.Size(130, 20)
        Me.LKoda.Text = "Registracijska koda"
        Me.Serijska.Location = New System.Drawing.Point(150, 12)
        Me.Serijska.Size = New System.Drawing.Size(200, 20)
        Me.Koda.Location = New System.Drawing.Point(150, 42)
        Me.Koda.Size = New System.Drawing.Size(200, 20)
        Me.GumbRegistriraj.Location = New System.Drawing.Point(150, 75)
        Me.GumbRegistriraj.Size = New System.Drawing.Size(95, 25)
        Me.GumbRegistriraj.Text = "Registriraj"
        Me.GumbZapri.Location = New System.Drawing.Point(255, 75)
        Me.GumbZapri.Size = New System.Drawing.Size(95, 25)
        Me.GumbZapri.Text = "Zapri"
        Me.GumbZapri.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CancelButton = Me.GumbZapri
        Me.ClientSize = New System.Drawing.Size(365, 112)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.LSerijska, Me.LKoda, Me.Serijska, Me.Koda, Me.GumbRegistriraj, Me.GumbZapri})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "FrmRegister"
        Me.Text = "Registracija programa"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents LSerijska As System.Windows.Forms.Label
    Friend WithEvents LKoda As System.Windows.Forms.Label
    Friend WithEvents Serijska As System.Windows.Forms.TextBox
    Friend WithEvents Koda As System.Windows.Forms.TextBox
    Friend WithEvents GumbRegistriraj As System.Windows.Forms.Button
    Friend WithEvents GumbZapri As System.Windows.Forms.Button
End Class
