Imports DALSALIN.prekinitve
Imports DALSALIN.uporabniki
Imports CYTELIO.WNDATA
Imports System.Drawing.Printing
Imports DALSALIN.skupno
Imports System.Drawing.Bitmap


Partial Public Class IzpisiOD
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles text changes in XMLOznaka with an empty body, so editing that text triggers no
    ''' action here.
    ''' </summary>
    Private Sub XMLOznaka_TextChanged(sender As Object, e As System.EventArgs) Handles XMLOznaka.TextChanged

    End Sub
End Class
