Imports System.IO
''' <summary>
''' Letters to the employees of the list (rows: Idepa, Naziv, Ulica, Posta, Kraj, Email, Telefon).
''' The template text names a column in brackets, e.g. [Naziv]; each row still in the grid gets its
''' letter, all of them go into one file, which is then opened.
''' </summary>
Public Class sifDopisi
    Inherits System.Windows.Forms.Form
    Friend WithEvents DGtabela As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .ReadOnly = True}
    Friend WithEvents Predloga As New TextBox With {.Dock = DockStyle.Bottom, .Multiline = True, .Height = 180, .ScrollBars = ScrollBars.Vertical, .AcceptsReturn = True}
    Friend WithEvents Gumbi As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 32}
    Friend WithEvents ButtonPredloga As New Button With {.Text = "Odpri predlogo", .Width = 120}
    Friend WithEvents ButtonPripravi As New Button With {.Text = "Pripravi dopise", .Width = 120}
    ''' <summary>The file of the letters last made.</summary>
    Public Datoteka As String = ""

    Public Sub New(ByVal rows As DataTable)
        Text = "Dopisi"
        ClientSize = New Size(700, 500)
        Predloga.Text = "[Naziv]" & vbCrLf & "[Ulica]" & vbCrLf & "[Posta] [Kraj]" & vbCrLf & vbCrLf
        Gumbi.Controls.AddRange(New Control() {ButtonPredloga, ButtonPripravi})
        Controls.AddRange(New Control() {DGtabela, Predloga, Gumbi})
        DGtabela.DataSource = rows
    End Sub

    Private Sub ButtonPredloga_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPredloga.Click
        Using dlg As New OpenFileDialog With {.Filter = "Besedilo (*.txt)|*.txt|Vse datoteke|*.*"}
            If dlg.ShowDialog = DialogResult.OK Then Predloga.Text = File.ReadAllText(dlg.FileName)
        End Using
    End Sub

    Private Sub ButtonPripravi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonPripravi.Click
        Dim dopisi As New System.Text.StringBuilder
        For Each r As DataGridViewRow In DGtabela.Rows
            Dim dopis As String = Predloga.Text
            For Each c As DataGridViewColumn In DGtabela.Columns
                dopis = Replace(dopis, "[" & c.DataPropertyName & "]", Fnc(r.Cells(c.Index).Value), , , CompareMethod.Text)
            Next
            dopisi.Append(dopis).Append(vbFormFeed)
        Next
        Datoteka = Path.Combine(Path.GetTempPath, "Dopisi_" & Now.ToString("yyyyMMdd_HHmmss") & ".txt")
        Try
            File.WriteAllText(Datoteka, dopisi.ToString, New System.Text.UTF8Encoding(True))
            Process.Start(Datoteka)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
End Class
