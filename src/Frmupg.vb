''' <summary>
''' Applies an upgrade file (*.upg: SQL statements separated by ";", or one a line when there is
''' no ";"; lines beginning with "--" are comments) to a connection, once: afterwards the file is
''' renamed to *.old. The window lists each statement; with samozapri it closes by itself when
''' every statement went through.
''' </summary>
Public Class Frmupg

    Private ReadOnly cn As Object
    Private ReadOnly datoteka As String
    Private ReadOnly samozapri As Boolean

    Public Sub New(ByVal cn As Object, ByVal datoteka As String, ByVal samozapri As Boolean)
        InitializeComponent()
        Me.cn = cn
        Me.datoteka = datoteka
        Me.samozapri = samozapri
        Label1.Text = "Nadgradnja: " & datoteka
    End Sub

    ''' <summary>Runs the file's statements and renames it; returns the number that failed.</summary>
    Public Function Izvedi() As Integer
        Dim vrstice = IO.File.ReadAllLines(datoteka, System.Text.Encoding.Default).Where(Function(v) Not v.Trim.StartsWith("--"))
        Dim besedilo As String = String.Join(vbLf, vrstice)
        Dim napake As Integer = 0
        For Each s As String In besedilo.Split(If(besedilo.Contains(";"), ";"c, vbLf))
            If s.Trim = "" Then Continue For
            Try
                WNDATA.CNexecute(cn, s.Trim)
                Porocilo.AppendText("V redu: " & s.Trim & vbCrLf)
            Catch ex As Exception
                napake += 1
                Porocilo.AppendText("Napaka: " & s.Trim & " - " & ex.Message & vbCrLf)
            End Try
        Next
        Dim star As String = IO.Path.ChangeExtension(datoteka, ".old")
        If IO.File.Exists(star) Then IO.File.Delete(star)
        IO.File.Move(datoteka, star)
        Return napake
    End Function

    Private Sub Frmupg_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Application.DoEvents()
        Dim napake As Integer = Izvedi()
        ButtonZapri.Enabled = True
        If samozapri AndAlso napake = 0 Then Close()
    End Sub

    Private Sub ButtonZapri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonZapri.Click
        Close()
    End Sub

End Class
