<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class netovbruto
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Neto = New NumericTextbox
        Me.Skupina = New System.Windows.Forms.ComboBox
        Me.Solajsava = New System.Windows.Forms.ComboBox
        Me.Polajsava = New System.Windows.Forms.ComboBox
        Me.GumbIzracunaj = New System.Windows.Forms.Button
        Me.Rezultat = New System.Windows.Forms.Label
        Me.SuspendLayout()
        Dim y As Integer = 12
        For Each t As String In New String() {"Neto", "Skupina prispevkov", "Splošna olajšava", "Posebna olajšava"}
            Me.Controls.Add(New System.Windows.Forms.Label With {.Text = t, .Location = New System.Drawing.Point(12, y + 3), .Size = New System.Drawing.Size(120, 20)})
            y += 30
        Next
        Me.Neto.Location = New System.Drawing.Point(140, 12)
        Me.Neto.Size = New System.Drawing.Size(120, 20)
        Me.Skupina.Location = New System.Drawing.Point(140, 42)
        Me.Solajsava.Location = New System.Drawing.Point(140, 72)
        Me.Polajsava.Location = New System.Drawing.Point(140, 102)
        For Each c As System.Windows.Forms.ComboBox In New System.Windows.Forms.ComboBox() {Me.Skupina, Me.Solajsava, Me.Polajsava}
            c.Size = New System.Drawing.Size(220, 21)
            c.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Next
        Me.GumbIzracunaj.Location = New System.Drawing.Point(140, 135)
        Me.GumbIzracunaj.Size = New System.Drawing.Size(120, 25)
        Me.GumbIzracunaj.Text = "Izračunaj bruto"
        Me.Rezultat.Location = New System.Drawing.Point(12, 170)
        Me.Rezultat.Size = New System.Drawing.Size(350, 130)
        Me.Rezultat.Font = New System.Drawing.Font("Courier New", 9.0!)
        Me.ClientSize = New System.Drawing.Size(375, 310)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Neto, Me.Skupina, Me.Solajsava, Me.Polajsava, Me.GumbIzracunaj, Me.Rezultat})
        Me.Name = "netovbruto"
        Me.Text = "Izračun bruto iz neto"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Neto As NumericTextbox
    Friend WithEvents Skupina As System.Windows.Forms.ComboBox
    Friend WithEvents Solajsava As System.Windows.Forms.ComboBox
    Friend WithEvents Polajsava As System.Windows.Forms.ComboBox
    Friend WithEvents GumbIzracunaj As System.Windows.Forms.Button
    Friend WithEvents Rezultat As System.Windows.Forms.Label
End Class
