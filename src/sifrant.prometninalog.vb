<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class sifprometn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form release its window handle and controls even if
        ' disposing the component container throws.
        Try
            ' The disposing flag is False when this runs from the finalizer, and other managed
            ' objects must not be touched then. components stays Nothing when nothing was ever
            ' added to the container, so the check is required.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This must run last, and on both the dispose and the finalizer path, so the base
            ' class can free its own resources.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Private par3 As Date
    Private par7 As String

End Class
