''' <summary>Prints the grid PRINTGRID with the title Naslov, landscape when Lezece is ticked.</summary>
Public Class Frmtisk

    Public PRINTGRID As DataGridView

    Private Sub ButtonTiskaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTiskaj.Click
        vbmir.dgPrint(PRINTGRID, Naslov.Text, Lezece.Checked)
        Close()
    End Sub

    Private Sub ButtonZapri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonZapri.Click
        Close()
    End Sub

End Class
