' Clicking the GumbPripraviXMLREK button on this form calls izpis_rek with the argument 3.
Imports System.Data.OleDb

Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    Private Sub GumbPripraviXMLREK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPripraviXMLREK.Click
        izpis_rek(3)
    End Sub
End Class
