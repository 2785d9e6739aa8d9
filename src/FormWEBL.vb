''' <summary>
''' Navigates WebBrowser1 to the address in StartingAdress, once on the first Shown event, guarded
''' by prvic, and again each time that box is validated.
''' </summary>
Public Class FormWEBL
    Dim prvic As Boolean = True

    Public Sub odpri()
        WebBrowser1.Navigate(StartingAdress.Text)
    End Sub

    Private Sub FormWEB_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If prvic = True Then
            odpri()
            prvic = False
        End If
    End Sub

    Private Sub StartingAdress_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles StartingAdress.Validated
        odpri()
    End Sub
End Class
