''' <summary>
''' Progress over the rows of a table: the caller reads RSBS.Current, calls movenext until EOF,
''' and stops when vbmir.STAcancel is set by the Prekini button.
''' </summary>
Public Class Frmstatus

    ''' <summary>True once movenext has passed the last row (at once for no rows).</summary>
    Public EOF As Boolean

    Public Sub New(ByVal rows As DataTable)
        InitializeComponent()
        RSBS.DataSource = rows
        ProgressBar1.Maximum = Math.Max(RSBS.Count, 1)
        EOF = (RSBS.Count = 0)
        vbmir.STAcancel = False
    End Sub

    Public Sub movenext()
        If RSBS.Position >= RSBS.Count - 1 Then
            EOF = True
        Else
            RSBS.MoveNext()
        End If
        ProgressBar1.Value = Math.Min(RSBS.Position + 1, ProgressBar1.Maximum)
    End Sub

    Private Sub ButtonPrekini_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrekini.Click
        vbmir.STAcancel = True
    End Sub

End Class
