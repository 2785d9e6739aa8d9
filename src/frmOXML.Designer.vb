<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOXML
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
        Me.Datoteka = New System.Windows.Forms.TextBox()
        Me.ButtonIzberi = New System.Windows.Forms.Button()
        Me.ButtonShrani = New System.Windows.Forms.Button()
        Me.ButtonZapri = New System.Windows.Forms.Button()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Datoteka:"
        '
        'Datoteka
        '
        Me.Datoteka.Location = New System.Drawing.Point(78, 12)
        Me.Datoteka.Name = "Datoteka"
        Me.Datoteka.Size = New System.Drawing.Size(360, 20)
        Me.Datoteka.TabIndex = 1
        '
        'ButtonIzberi
        '
        Me.ButtonIzberi.Location = New System.Drawing.Point(444, 10)
        Me.ButtonIzberi.Name = "ButtonIzberi"
        Me.ButtonIzberi.Size = New System.Drawing.Size(30, 23)
        Me.ButtonIzberi.TabIndex = 2
        Me.ButtonIzberi.Text = "..."
        '
        'ButtonShrani
        '
        Me.ButtonShrani.Location = New System.Drawing.Point(282, 45)
        Me.ButtonShrani.Name = "ButtonShrani"
        Me.ButtonShrani.Size = New System.Drawing.Size(93, 23)
        Me.ButtonShrani.TabIndex = 3
        Me.ButtonShrani.Text = "Shrani XML"
        '
        'ButtonZapri
        '
        Me.ButtonZapri.Location = New System.Drawing.Point(381, 45)
        Me.ButtonZapri.Name = "ButtonZapri"
        Me.ButtonZapri.Size = New System.Drawing.Size(93, 23)
        Me.ButtonZapri.TabIndex = 4
        Me.ButtonZapri.Text = "Zapri"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "xml"
        Me.SaveFileDialog1.Filter = "XML (*.xml)|*.xml"
        '
        'frmOXML
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(486, 80)
        Me.Controls.Add(Me.ButtonZapri)
        Me.Controls.Add(Me.ButtonShrani)
        Me.Controls.Add(Me.ButtonIzberi)
        Me.Controls.Add(Me.Datoteka)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmOXML"
        Me.Text = "Izvoz XML"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Datoteka As System.Windows.Forms.TextBox
    Friend WithEvents ButtonIzberi As System.Windows.Forms.Button
    Friend WithEvents ButtonShrani As System.Windows.Forms.Button
    Friend WithEvents ButtonZapri As System.Windows.Forms.Button
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
