' Holds the designer-managed part of a Windows Forms form: its disposal of the designer's
' components container, and the controls it uses. These include two grids with combo, text and
' numeric columns, a filter context menu, a pair of date controls, buttons and check boxes. Plain
' fields at the end hold a DataSet, an untyped adapter-like object, references to two other form
' types and two period bounds.
Imports WDBABatch
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing
Imports System.Data.OleDb


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sifdelstrm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form is disposed even if disposing the components
        ' container throws.
        Try
            ' Components are released only on an explicit Dispose (disposing True), not from
            ' finalization, and the container may be Nothing if the designer never created one.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing the same flag lets the base Form release its handle and child controls in
            ' the matching mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn3 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Filtermenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents filtertext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents FilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterZIzločitvijoVsebineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OdstraniFilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DGzap As CYTELIO.DGcombo
    Friend WithEvents Buttonstrm As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckGledenaplacila As System.Windows.Forms.CheckBox
    Friend WithEvents Buttonzap As System.Windows.Forms.Button
    Friend WithEvents GroupBoxObdobjeStroski As System.Windows.Forms.GroupBox
    Friend WithEvents UCDatumDo As CYTELIO.UCdate
    Friend WithEvents UCDatumOd As CYTELIO.UCdate
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Buttonpripravi As System.Windows.Forms.Button
    Friend WithEvents DGstrm As CYTELIO.DGcombo
    Friend WithEvents dgcoldelavec As CYTELIO.DGcomboColumn
    Friend WithEvents dgcolnazivdelavca As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolstrm As CYTELIO.DGcomboColumn
    Friend WithEvents dgcolnazivstrm As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcolprocent As CYTELIO.DGNumericColumn
    Friend WithEvents CheckDelitevPlacil As System.Windows.Forms.CheckBox

    ''' <summary>
    ''' Class-level Dim fields are private to the form and start as Nothing until assigned.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Typed Object, so any member access on it is resolved at run time, not checked when
    ''' compiling.
    ''' </summary>
    Dim DAtabela As Object
    ''' <summary>
    ''' Holds an instance of another form type, and stays Nothing until one is created and assigned.
    ''' </summary>
    Dim frmstrm As Sifstrm
    Dim frmzap As sifzaposleni
    ''' <summary>
    ''' Typed Object rather than Date, so unlike a Date field these can stay Nothing instead of
    ''' defaulting to the minimum date.
    ''' </summary>
    Dim m_datumod As Object
    Dim m_datumdo As Object
End Class
