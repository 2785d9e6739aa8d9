' Designer half of a Windows Forms form: Dispose frees the designer's component container before
' the base form, and the class declares the form's grid columns plus a DataSet, two Vkadri form
' references, a date value and an update-error flag shared by the rest of the class.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sifzaposleni
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are released only on an explicit dispose; when disposing is False,
            ' managed children are left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is still disposed if releasing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents dgcolodhod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcoEMSO As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolOznakaAOP As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcoldelovnorazmerje As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' These check-box columns hold Boolean cell values, unlike the text columns above.
    ''' </summary>
    Friend WithEvents dgcolChk_5krat As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents dgcolChk_0krat As System.Windows.Forms.DataGridViewCheckBoxColumn

    Dim dsTABELA As DataSet
    Dim DAtabela
    Private frmVNovi As Vkadri
    Private frmPV As Vkadri
    Dim Zadnji_cas As Date
    Dim UpdateError As Boolean = False

End Class
