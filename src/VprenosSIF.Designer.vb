<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VprenosSIF
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Prilepi = New System.Windows.Forms.Button
        Me.Datoteka = New System.Windows.Forms.Button
        Me.Prenesi = New System.Windows.Forms.Button
        Me.Zapri = New System.Windows.Forms.Button
        Me.Vsebina = New System.Windows.Forms.TextBox
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.Prilepi)
        Me.Panel1.Controls.Add(Me.Datoteka)
        Me.Panel1.Controls.Add(Me.Prenesi)
        Me.Panel1.Controls.Add(Me.Zapri)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(600, 36)
        '
        'Prilepi
        '
        Me.Prilepi.Location = New System.Drawing.Point(6, 6)
        Me.Prilepi.Name = "Prilepi"
        Me.Prilepi.Size = New System.Drawing.Size(120, 24)
        Me.Prilepi.Text = "Prilepi"
        '
        'Datoteka
        '
        Me.Datoteka.Location = New System.Drawing.Point(132, 6)
        Me.Datoteka.Name = "Datoteka"
        Me.Datoteka.Size = New System.Drawing.Size(120, 24)
        Me.Datoteka.Text = "Iz datoteke ..."
        '
        'Prenesi
        '
        Me.Prenesi.Location = New System.Drawing.Point(348, 6)
        Me.Prenesi.Name = "Prenesi"
        Me.Prenesi.Size = New System.Drawing.Size(120, 24)
        Me.Prenesi.Text = "Prenesi"
        '
        'Zapri
        '
        Me.Zapri.Location = New System.Drawing.Point(474, 6)
        Me.Zapri.Name = "Zapri"
        Me.Zapri.Size = New System.Drawing.Size(120, 24)
        Me.Zapri.Text = "Zapri"
        '
        'Vsebina
        '
        Me.Vsebina.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Vsebina.Multiline = True
        Me.Vsebina.Name = "Vsebina"
        Me.Vsebina.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.Vsebina.WordWrap = False
        '
        'VprenosSIF
        '
        Me.ClientSize = New System.Drawing.Size(600, 400)
        Me.Controls.Add(Me.Vsebina)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "VprenosSIF"
        Me.Text = "Prenos v šifrant"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Prilepi As System.Windows.Forms.Button
    Friend WithEvents Datoteka As System.Windows.Forms.Button
    Friend WithEvents Prenesi As System.Windows.Forms.Button
    Friend WithEvents Zapri As System.Windows.Forms.Button
    Friend WithEvents Vsebina As System.Windows.Forms.TextBox
End Class
