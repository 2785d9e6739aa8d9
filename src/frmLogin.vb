''' <summary>
''' Login of the users of this program (table uporabniki of WISSIF, tip = vbmir.M_PROGRAM): a good
''' name and password set vbmir.m_userlog and the user level vbmir.M_nivo; Prekliči ends the
''' program.
''' </summary>
Public Class frmLogin
    Private Sub GumbVredu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbVredu.Click
        If Prijava(Uporabnik.Text, Geslo.Text) Then
            DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Else
            MsgBox("Napačen uporabnik ali geslo!", MsgBoxStyle.Exclamation, "Prijava")
            Geslo.Text = ""
            Geslo.Focus()
        End If
    End Sub
    Private Sub GumbPreklici_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbPreklici.Click
        End
    End Sub

    Public Function Prijava(ByVal puporabnik As String, ByVal pgeslo As String) As Boolean
        Dim nivo As Object = Nothing
        If WNDATA.Najdiv(WNDATA.ocnwis, WNDATA.Sqlpar("select uporabnik,nivo from uporabniki where uporabnik=@uporabnik and geslo=@geslo and tip=@tip", puporabnik, pgeslo, vbmir.M_PROGRAM), nivo) Then
            vbmir.m_userlog = puporabnik
            vbmir.M_nivo = Fnc(nivo)
            Return True
        End If
        Return False
    End Function
End Class
