''' <summary>
''' XML export of the rows in Rs0 by the template Imeizpisa (iniP\Imeizpisa.xml): root element
''' (koren), header elements (glava, text with {n} from Par), one element (vrstica) per row, or only
''' for the first row (vrstice="prva") or for the rows that meet filter, holding one element per
''' column (stolpec; all columns when none is named).
''' </summary>
Public Class frmOXML

    Public Imeizpisa As String = ""
    Public Par() As Object
    Public Rs0 As DataView

    ''' <summary>Writes the template's XML for the rows to pot.</summary>
    Public Sub Zapisi(ByVal pot As String)
        Dim t As XElement = Frmotisk.Definicija(Imeizpisa)
        Dim koren As New XElement(CStr(t.@koren))
        ' The header's numbers are written as the rows' are (decimal point), not in the user's regional settings.
        Dim parGlave() As Object = If(IsNothing(Par), Nothing, Par.Select(Function(x) If(Stevilo(x), x)).ToArray())
        For Each gl As XElement In t.Elements("glava")
            koren.Add(New XElement(CStr(gl.@element), Frmotisk.Vstavi(gl.Value, parGlave, Nothing).Trim))
        Next
        Dim stolpci As List(Of String) = t.Elements("stolpec").Select(Function(s) CStr(s.@polje)).ToList()
        If stolpci.Count = 0 Then stolpci = Rs0.Table.Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).ToList()
        Dim dv As DataView = Rs0
        If t.@filter > "" Then dv = New DataView(Rs0.ToTable(), t.@filter, "", DataViewRowState.CurrentRows)
        Dim n As Integer = dv.Count
        If t.@vrstice = "prva" Then n = Math.Min(1, n)
        For i As Integer = 0 To n - 1
            Dim v As New XElement(CStr(t.@vrstica))
            For Each polje As String In stolpci
                Dim x As Object = dv(i)(polje), st As String = Stevilo(x)
                If st IsNot Nothing Then
                    v.Add(New XElement(polje, st))
                ElseIf TypeOf x Is Date Then
                    v.Add(New XElement(polje, CDate(x).ToString("yyyy-MM-dd")))
                ElseIf Not IsDBNull(x) Then
                    v.Add(New XElement(polje, x.ToString().Trim))
                End If
            Next
            koren.Add(v)
        Next
        Call New XDocument(New XDeclaration("1.0", "UTF-8", Nothing), koren).Save(pot)
    End Sub

    ''' <summary>A number as the XML holds it ("0.00" with a decimal point); Nothing for any other value.</summary>
    Private Shared Function Stevilo(ByVal x As Object) As String
        If TypeOf x Is Decimal OrElse TypeOf x Is Double OrElse TypeOf x Is Single Then Return CDec(x).ToString("0.00", Globalization.CultureInfo.InvariantCulture)
        Return Nothing
    End Function

    Private Sub frmOXML_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Text = "Izvoz XML: " & Imeizpisa
        Datoteka.Text = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), Imeizpisa & ".xml")
    End Sub

    Private Sub ButtonIzberi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonIzberi.Click
        SaveFileDialog1.FileName = Datoteka.Text
        If SaveFileDialog1.ShowDialog(Me) = DialogResult.OK Then Datoteka.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub ButtonShrani_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonShrani.Click
        Try
            Zapisi(Datoteka.Text)
            MsgBox("Datoteka " & Datoteka.Text & " je zapisana.", MsgBoxStyle.Information, "Izvoz XML")
            Close()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Napaka!")
        End Try
    End Sub

    Private Sub ButtonZapri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonZapri.Click
        Close()
    End Sub

End Class
