Imports DALSALIN.prekinitve
Imports DALSALIN.uporabniki
Imports DALSALIN.CRM
Imports System.Drawing.Printing
Imports DALSALIN.skupno
Imports System.Drawing.Bitmap


Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Has no Handles clause, so it runs only when attached with AddHandler.
    ''' </summary>
    Private Sub XMLOznaka_TextChanged(sender As Object, e As System.EventArgs)

    End Sub
End Class
