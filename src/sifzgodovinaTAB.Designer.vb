<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sifzgodovinaTAB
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
        Me.components = New System.ComponentModel.Container()
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGtabela = New System.Windows.Forms.DataGridView()
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(0, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(784, 22)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGtabela
        '
        Me.DGtabela.AllowUserToAddRows = False
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.DGtabela.DataSource = Me.TABELABindingSource
        Me.DGtabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGtabela.Location = New System.Drawing.Point(0, 22)
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.Size = New System.Drawing.Size(784, 440)
        Me.DGtabela.TabIndex = 1
        '
        'sifzgodovinaTAB
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 462)
        Me.Controls.Add(Me.DGtabela)
        Me.Controls.Add(Me.Label1)
        Me.Name = "sifzgodovinaTAB"
        Me.Text = "Zgodovina sprememb"
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TABELABindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGtabela As System.Windows.Forms.DataGridView
End Class
