Partial Class Vkadri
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

    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents dodatnaoznaka As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox12 As System.Windows.Forms.GroupBox
    Friend WithEvents RegstevVozila As System.Windows.Forms.TextBox
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents A025 As System.Windows.Forms.CheckBox
    Friend WithEvents A024 As System.Windows.Forms.CheckBox
    Friend WithEvents gbFIN As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel18 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label122 As System.Windows.Forms.Label
    Friend WithEvents Label124 As System.Windows.Forms.Label
    Friend WithEvents FP2 As CYTELIO.NumericTextbox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents FP1 As CYTELIO.NumericTextbox
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents FP5 As CYTELIO.NumericTextbox
    Friend WithEvents Label126 As System.Windows.Forms.Label
    Friend WithEvents FP4 As CYTELIO.NumericTextbox
    Friend WithEvents Label125 As System.Windows.Forms.Label
    Friend WithEvents FP3 As CYTELIO.NumericTextbox
    Friend WithEvents FP9 As CYTELIO.NumericTextbox
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents FP8 As CYTELIO.NumericTextbox
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents FP7 As CYTELIO.NumericTextbox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents FP6 As CYTELIO.NumericTextbox
End Class
