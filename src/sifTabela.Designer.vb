<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sifTabela
    Inherits System.Windows.Forms.Form

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TABELABindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabelabindingNavigator = New System.Windows.Forms.BindingNavigator(Me.components)
        Me.AddNewItem = New System.Windows.Forms.ToolStripButton
        Me.DeleteItem = New System.Windows.Forms.ToolStripButton
        Me.iscitext = New System.Windows.Forms.ToolStripTextBox
        Me.ToolStripButtonIsci = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonTiskaj = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonExcel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonWord = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButtonZgodovina = New System.Windows.Forms.ToolStripButton
        Me.DGtabela = New CYTELIO.ucTabela
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabelabindingNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabelabindingNavigator
        '
        Me.TabelabindingNavigator.AddNewItem = Nothing
        Me.TabelabindingNavigator.DeleteItem = Nothing
        Me.TabelabindingNavigator.BindingSource = Me.TABELABindingSource
        Me.TabelabindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddNewItem, Me.DeleteItem, Me.iscitext, Me.ToolStripButtonIsci, Me.ToolStripButtonTiskaj, Me.ToolStripButtonExcel, Me.ToolStripButtonWord, Me.ToolStripButtonZgodovina})
        Me.TabelabindingNavigator.Name = "TabelabindingNavigator"
        Me.AddNewItem.Text = "Dodaj"
        Me.DeleteItem.Text = "Briši"
        Me.iscitext.Name = "iscitext"
        Me.ToolStripButtonIsci.Text = "Išči"
        Me.ToolStripButtonTiskaj.Text = "Tiskaj"
        Me.ToolStripButtonExcel.Text = "Excel"
        Me.ToolStripButtonWord.Text = "Word"
        Me.ToolStripButtonZgodovina.Text = "Zgodovina"
        '
        'DGtabela
        '
        Me.DGtabela.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGtabela.Name = "DGtabela"
        Me.DGtabela.AutoGenerateColumns = True
        Me.DGtabela.AllowUserToAddRows = False
        '
        'sifTabela
        '
        Me.ClientSize = New System.Drawing.Size(700, 450)
        Me.Controls.Add(Me.DGtabela)
        Me.Controls.Add(Me.TabelabindingNavigator)
        Me.Name = "sifTabela"
        CType(Me.TABELABindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabelabindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGtabela, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabelabindingNavigator.ResumeLayout(False)
        Me.TabelabindingNavigator.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents TABELABindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TabelabindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents AddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents iscitext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButtonIsci As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTiskaj As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonExcel As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonWord As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton
    Friend WithEvents DGtabela As CYTELIO.ucTabela
End Class
