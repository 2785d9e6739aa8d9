''' <summary>
''' Transfers rows into the caller's code list: lines pasted from the clipboard or read from a text
''' file, fields separated by tab or semicolon, in the order of the grid's visible columns. A line
''' whose first field matches an existing code changes that row; any other line adds a row.
''' </summary>
Public Class VprenosSIF
    Dim bs As BindingSource
    Dim grid As DataGridView

    Public Sub New(ByVal pbs As BindingSource, ByVal pgrid As DataGridView, ByVal pime As String)
        InitializeComponent()
        bs = pbs
        grid = pgrid
        Text = "Prenos v šifrant " & pime
    End Sub

    Private Sub Prilepi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prilepi.Click
        Vsebina.Text = Clipboard.GetText()
    End Sub

    Private Sub Datoteka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Datoteka.Click
        Dim dlg As New OpenFileDialog
        dlg.Filter = "Besedilne datoteke (*.txt;*.csv)|*.txt;*.csv|Vse datoteke|*.*"
        If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then Vsebina.Text = IO.File.ReadAllText(dlg.FileName)
    End Sub

    Private Sub Prenesi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prenesi.Click
        Dim stolpci As New List(Of String)
        For Each col As DataGridViewColumn In grid.Columns
            If col.Visible AndAlso col.DataPropertyName > "" Then stolpci.Add(col.DataPropertyName)
        Next
        stolpci.Sort(Function(a, b) grid.Columns(Ime(a)).DisplayIndex.CompareTo(grid.Columns(Ime(b)).DisplayIndex))
        ' The caller's own sqlupdate saves each row, as its row validation does; its RowUpdated
        ' handler writes the change log.
        Dim frm As Object = grid.FindForm
        For Each vrstica As String In Vsebina.Lines
            If vrstica.Trim = "" Then Continue For
            Dim polja() As String = vrstica.Split(If(vrstica.Contains(vbTab), vbTab, ";"))
            Try
                Dim k As Integer = bs.Find(stolpci(0), polja(0).Trim)
                Dim drv As DataRowView = If(k >= 0, bs(k), bs.AddNew())
                bs.Position = bs.IndexOf(drv)
                For i As Integer = 0 To Math.Min(polja.Length, stolpci.Count) - 1
                    drv(stolpci(i)) = If(polja(i).Trim = "", DBNull.Value, CObj(polja(i).Trim))
                Next
                drv.EndEdit()
                frm.sqlupdate()
            Catch ex As Exception
                bs.CancelEdit()
                MsgBox("Vrstica """ & vrstica & """ ni prenesena: " & ex.Message, MsgBoxStyle.Exclamation, "Napaka")
            End Try
        Next
        Me.Dispose()
    End Sub

    Private Function Ime(ByVal prop As String) As String
        For Each col As DataGridViewColumn In grid.Columns
            If col.DataPropertyName = prop Then Return col.Name
        Next
        Return ""
    End Function

    Private Sub Zapri_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Zapri.Click
        Me.Dispose()
    End Sub
End Class
