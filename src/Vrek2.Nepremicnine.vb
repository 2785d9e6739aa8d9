' Checks that the current record has a recipient, income type, calculation date and payment date,
' then saves it and opens a detail dialog for it. If the amount is still zero after the dialog
' closes, it is filled with the sum of that record's detail values. The other two handlers are
' empty.
Partial Public Class Vrek2
    Inherits System.Windows.Forms.Form

    Private Sub GumbNepremicnine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbNepremicnine.Click

        If Not IsNothing(TABELABindingSource.Current) Then
            ' The string comparison treats empty text or a single space as missing, and each
            ' failed check exits before anything is saved.
            If delavec.Text <= " " Then 'delavec
                MsgBox("Prejemnik ni vnešen!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                delavec.Focus()
                Exit Sub
            End If
            If sd.Text <= " " Then 'sd
                MsgBox("Vrsta dohodka ni vnešena!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                sd.Focus()
                Exit Sub
            End If
            If Not IsDate(datumo.Value) Then
                MsgBox("Datum obračuna mora biti vnešen!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                datumo.Focus()
                Exit Sub
            End If
            If Not IsDate(Datumi.Value) Then
                MsgBox("Datum izplačila mora biti vnešen!", MsgBoxStyle.OkOnly, "NAPAKA PRI DODAJANJU ZAPISA")
                Datumi.Focus()
                Exit Sub
            End If
            ' Editing is ended and the row stored before the dialog opens, so the dialog and the
            ' sum query work on a saved id.
            TABELABindingSourceEndEdit()
            sqlupdate()
            Dim r As New sifrekdetajli(TABELABindingSource.Current)
            r.ShowDialog()

            ' Only a zero amount is replaced. For example, details of 100 and 50 give 150.
            If znesek.Value = 0 Then
                Dim vsota As Decimal = 0

                ' The sum covers the detail rows whose rek2id equals the current record's id.
                If WNDATA.Najdiv(WNDATA.ocnod, "select sum(vrednost) from rekdetajli where  rek2id=" & TABELABindingSource.Current("id"), vsota) Then
                    ' The saved row came back with Shrani off: the sum is a change to save.
                    setChangeEvents(True)
                    znesek.SetValue = vsota
                    znesek.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
    End Sub

    Private Sub datumo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datumo.Load

    End Sub
End Class
