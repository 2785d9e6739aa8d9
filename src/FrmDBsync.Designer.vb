<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDBsync
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GumbUskladi = New System.Windows.Forms.Button
        Me.Porocilo = New System.Windows.Forms.ListBox
        Me.SuspendLayout()
        Me.GumbUskladi.Dock = System.Windows.Forms.DockStyle.Top
        Me.GumbUskladi.Height = 30
        Me.GumbUskladi.Text = "Uskladi baze s predlogami programa"
        Me.Porocilo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Porocilo.IntegralHeight = False
        Me.ClientSize = New System.Drawing.Size(500, 350)
        Me.Controls.Add(Me.Porocilo)
        Me.Controls.Add(Me.GumbUskladi)
        Me.Name = "FrmDBsync"
        Me.Text = "Sinhronizacija baz"
        Me.ResumeLayout(False)
    End Sub
    Friend WithEvents GumbUskladi As System.Windows.Forms.Button
    Friend WithEvents Porocilo As System.Windows.Forms.ListBox
End Class
