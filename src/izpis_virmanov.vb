' Designer-generated half of a Windows Forms class: it disposes the designer's component container
' with the form and declares controls and private fields that the rest of the class uses.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class izpis_virmanov
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are freed only on an explicit Dispose call, and only if the designer
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Sitting in Finally, the base form is disposed even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DGime As CYTELIO.DGcombobox
    Friend WithEvents chkmnozicno As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripButtonZgodovina As System.Windows.Forms.ToolStripButton

    Dim dsTABELA As DataSet
    Dim frmNovi As Virman
    Dim Zadnji_cas As Date
    ''' <summary>
    ''' With no As clause, this field is typed Object.
    ''' </summary>
    Dim CNvir
    Dim RSM As DataRow
End Class
