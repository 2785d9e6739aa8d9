Imports System.Drawing.Printing
Imports System.Text.RegularExpressions

''' <summary>
''' Report window. Imeizpisa names a definition file (iniP\Imeizpisa.xml): title, query, columns.
''' Par(n) fills {n} in it: a value beginning with "&amp;" is an SQL fragment (the text after the
''' "&amp;"), any other value is shown as text or, inside the query, passed as a parameter.
''' Rs0, when the caller gives it, replaces the query. sqlpar holds the values of the caller's
''' controls ({ControlName}).
''' </summary>
Public Class Frmotisk

    Public Imeizpisa As String = ""
    Public Par() As Object
    Public Rs0 As DataView
    Public sqlpar As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    ''' <summary>With a group field in the definition, each group starts on its own page.</summary>
    Public Vsaknasvojostran As Boolean
    ''' <summary>Kept for the callers; a flat table has no documents without items.</summary>
    Public DOKBREZPOSTAVK As Boolean = True

    Private def As XElement
    Private stolpci As New List(Of XElement)
    Private pos, stran As Integer
    Private skupinaZadnja As String
    Private vsote(), vsoteSk() As Decimal
    Private ReadOnly pisava As New Font("Arial", 8)
    Private ReadOnly pisavaKrepka As New Font("Arial", 8, FontStyle.Bold)
    Private ReadOnly pisavaNaslov As New Font("Arial", 12, FontStyle.Bold)

    ''' <summary>The definition file of a report or XML template (folder iniP, relative to the program's folder).</summary>
    Friend Shared Function Definicija(ByVal ime As String) As XElement
        Dim mapa As String = Replace(iniP & "", "\", IO.Path.DirectorySeparatorChar)
        If Not IO.Path.IsPathRooted(mapa) Then mapa = IO.Path.Combine(Application.StartupPath, mapa)
        Return XElement.Load(IO.Path.Combine(mapa, ime & ".xml"))
    End Function

    ''' <summary>Replaces {n} with Par(n) and {Name} with sqlpar(Name). With vrednosti given (a query),
    ''' plain values become @pN parameters added to vrednosti; "&amp;" fragments go in as text.</summary>
    Friend Shared Function Vstavi(ByVal besedilo As String, ByVal par() As Object, ByVal kontrole As IDictionary(Of String, Object), Optional ByVal vrednosti As List(Of Object) = Nothing) As String
        Return Regex.Replace(besedilo & "", "\{(\w+)\}",
            Function(m As Match)
                Dim v As Object = Nothing
                Dim ime As String = m.Groups(1).Value
                If IsNumeric(ime) Then
                    If Not IsNothing(par) AndAlso CInt(ime) <= UBound(par) Then v = par(CInt(ime))
                ElseIf Not IsNothing(kontrole) AndAlso kontrole.ContainsKey(ime) Then
                    v = kontrole(ime)
                End If
                If TypeOf v Is String AndAlso CStr(v).StartsWith("&") Then Return Mid(CStr(v), 2)
                If Not IsNothing(vrednosti) Then
                    vrednosti.Add(If(IsNothing(v), DBNull.Value, v))
                    Return "@p" & vrednosti.Count
                End If
                If TypeOf v Is Date Then Return Format(v, "dd.MM.yyyy")
                Return If(IsNothing(v) OrElse IsDBNull(v), "", CStr(v))
            End Function)
    End Function

    ''' <summary>Loads the definition and returns the report's rows: Rs0, or the definition's query
    ''' on the connection it names (baza: od, gk, partner, wissif), sorted as it says.</summary>
    Public Function Podatki() As DataView
        def = Definicija(Imeizpisa)
        If IsNothing(Rs0) Then
            Dim vrednosti As New List(Of Object)
            Dim sql As String = Vstavi(def.Element("sql").Value, Par, sqlpar, vrednosti)
            Dim cn As Object
            Select Case LCase(def.@baza)
                Case "gk" : cn = WNDATA.ocngk
                Case "partner" : cn = WNDATA.ocnPART
                Case "wissif" : cn = WNDATA.ocnwis
                Case Else : cn = WNDATA.ocnod
            End Select
            Dim dt As DataTable = WNDATA.getdt(cn, WNDATA.Sqlpar(sql, vrednosti.ToArray()))
            Rs0 = New DataView(If(dt, New DataTable))
        End If
        If def.@razvrsti > "" Then Rs0.Sort = Vstavi(def.@razvrsti, Par, sqlpar)
        stolpci = def.Elements("stolpec").ToList()
        If stolpci.Count = 0 Then
            For Each c As DataColumn In Rs0.Table.Columns
                stolpci.Add(<stolpec polje=<%= c.ColumnName %>/>)
            Next
        End If
        Return Rs0
    End Function

    ''' <summary>Collects the values of the controls in container (and, with vgnezdeno, inside their
    ''' children) into list, by control name: Checked, Value, or Text.</summary>
    Public Sub NapolniParametre(ByVal list As IDictionary(Of String, Object), ByVal container As Control, ByVal vgnezdeno As Boolean)
        For Each c As Control In container.Controls
            If TypeOf c Is CheckBox Then
                list(c.Name) = CType(c, CheckBox).Checked
            ElseIf TypeOf c Is RadioButton Then
                list(c.Name) = CType(c, RadioButton).Checked
            ElseIf Not IsNothing(c.GetType().GetProperty("Value")) Then
                list(c.Name) = CallByName(c, "Value", CallType.Get)
            ElseIf TypeOf c Is TextBoxBase OrElse TypeOf c Is ComboBox Then
                list(c.Name) = c.Text
            End If
            If vgnezdeno AndAlso c.HasChildren Then NapolniParametre(list, c, True)
        Next
    End Sub

    Private Sub Frmotisk_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Podatki()
        Catch ex As Exception
            MsgBox("Izpisa " & Imeizpisa & " ni mogoče pripraviti: " & ex.Message, MsgBoxStyle.Exclamation, "Opozorilo")
            BeginInvoke(New MethodInvoker(AddressOf Close))
            Exit Sub
        End Try
        Me.Text = Vstavi(def.@naslov, Par, sqlpar)
        Dokument.DocumentName = Imeizpisa
        ' The preview is made through the printer driver; with no printer installed the pages are
        ' drawn as pictures (A4 at 100 dots an inch) and cannot be printed.
        If PrinterSettings.InstalledPrinters.Count = 0 Then
            Strani(def.@lezece = "1")
            ToolStripButtonTiskaj.Enabled = False
        Else
            Dokument.DefaultPageSettings.Landscape = (def.@lezece = "1")
            PrintPreviewControl1.Document = Dokument
        End If
    End Sub

    Private Sub Strani(ByVal lezece As Boolean)
        PrintPreviewControl1.Visible = False
        Dokument_BeginPrint(Dokument, Nothing)
        Dim plosca As FlowLayoutPanel = vbmir.StraniKotSlike(AddressOf Dokument_PrintPage, lezece)
        Controls.Add(plosca)
        plosca.BringToFront()
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        Using pd As New PrintDialog
            pd.Document = Dokument
            If pd.ShowDialog(Me) = DialogResult.OK Then Dokument.Print()
        End Using
    End Sub

    Private Sub ToolStripButtonZapri_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonZapri.Click
        Close()
    End Sub

    Private Sub Dokument_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Dokument.BeginPrint
        pos = 0 : stran = 0 : skupinaZadnja = Nothing
        ReDim vsote(stolpci.Count - 1) : ReDim vsoteSk(stolpci.Count - 1)
    End Sub

    Private Function Skupina(ByVal i As Integer) As String
        If def.@skupina > "" Then Return Rs0(i)(def.@skupina).ToString()
        Return Nothing
    End Function

    ' Draws one row of cells, as high as its cell of the most lines; numbers are right-aligned.
    Private Sub Vrstica(ByVal g As Graphics, ByVal r As Rectangle, ByRef y As Single, ByVal celice() As Object, ByVal f As Font)
        Dim skupaj As Single = stolpci.Sum(Function(s) CSng(Val(If(s.@sirina, "10"))))
        Dim visina As Single = f.GetHeight(g) * celice.Max(Function(c) If(TypeOf c Is String, CStr(c).Split(CChar(vbLf)).Length, 1))
        Dim x As Single = r.Left
        For i As Integer = 0 To stolpci.Count - 1
            Dim w As Single = r.Width * CSng(Val(If(stolpci(i).@sirina, "10"))) / skupaj
            Dim v As Object = celice(i)
            Dim fmt As New StringFormat With {.Trimming = StringTrimming.Character, .FormatFlags = StringFormatFlags.NoWrap Or StringFormatFlags.NoClip}
            Dim s As String
            If IsNothing(v) OrElse IsDBNull(v) Then
                s = ""
            ElseIf TypeOf v Is Decimal OrElse TypeOf v Is Double OrElse TypeOf v Is Single Then
                s = Format(v, If(stolpci(i).@format, "#,##0.00")) : fmt.Alignment = StringAlignment.Far
            ElseIf TypeOf v Is Date Then
                s = Format(v, If(stolpci(i).@format, "dd.MM.yyyy"))
            Else
                s = v.ToString()
            End If
            ' The cell is clipped with room above its line (libgdiplus clipping to the text's rectangle cut
            ' off the caron of Č, Š, Ž, which rises above the line's top).
            Dim stanje As Drawing2D.GraphicsState = g.Save()
            g.IntersectClip(New RectangleF(x, y - f.GetHeight(g), w - 2, f.GetHeight(g) + visina))
            g.DrawString(s, f, Brushes.Black, New RectangleF(x, y, w - 2, visina), fmt)
            g.Restore(stanje)
            x += w
        Next
        y += visina + 1
    End Sub

    Private Function VrsticaVsot(ByVal v() As Decimal) As Object()
        Dim c(stolpci.Count - 1) As Object
        For i As Integer = 0 To stolpci.Count - 1
            If stolpci(i).@vsota = "1" Then c(i) = v(i) Else c(i) = Nothing
        Next
        c(0) = "Skupaj"
        Return c
    End Function

    Private Sub Dokument_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles Dokument.PrintPage
        Dim g As Graphics = e.Graphics
        Dim r As Rectangle = e.MarginBounds
        Dim y As Single = r.Top
        Dim h As Single = pisava.GetHeight(g) + 1
        Dim imaVsote As Boolean = stolpci.Any(Function(s) s.@vsota = "1")
        stran += 1
        Dim naslov As String = Vstavi(def.@naslov, Par, sqlpar)
        g.DrawString(naslov, pisavaNaslov, Brushes.Black, New RectangleF(r.Left, y, r.Width, r.Height), New StringFormat(StringFormatFlags.NoClip))
        y += g.MeasureString(naslov, pisavaNaslov, r.Width).Height + 4
        Dim pod As String = Vstavi(def.@podnaslov, Par, sqlpar)
        If pod.Trim > "" Then
            g.DrawString(pod, pisava, Brushes.Black, New RectangleF(r.Left, y, r.Width, r.Height), New StringFormat(StringFormatFlags.NoClip))
            y += g.MeasureString(pod, pisava, r.Width).Height + 4
        End If
        Vrstica(g, r, y, stolpci.Select(Function(s) CObj(If(s.@naslov, s.@polje))).ToArray(), pisavaKrepka)
        g.DrawLine(Pens.Black, r.Left, y, r.Right, y)
        y += h / 3 ' the first row's carons of capitals (Č, Š, Ž) rise above its text, clear of the line
        Dim vrh As Single = y
        While pos < Rs0.Count
            Dim sk As String = Skupina(pos)
            If Not IsNothing(skupinaZadnja) AndAlso sk <> skupinaZadnja Then
                If imaVsote Then Vrstica(g, r, y, VrsticaVsot(vsoteSk), pisavaKrepka)
                ReDim vsoteSk(stolpci.Count - 1)
                skupinaZadnja = sk
                If Vsaknasvojostran Then e.HasMorePages = True : Exit Sub
            End If
            If y + 3 * h > r.Bottom AndAlso y > vrh Then e.HasMorePages = True : Exit Sub
            skupinaZadnja = sk
            Dim celice(stolpci.Count - 1) As Object
            For i As Integer = 0 To stolpci.Count - 1
                celice(i) = Rs0(pos)(stolpci(i).@polje)
                If stolpci(i).@vsota = "1" AndAlso IsNumeric(celice(i)) Then
                    vsote(i) += CDec(celice(i)) : vsoteSk(i) += CDec(celice(i))
                End If
            Next
            Vrstica(g, r, y, celice, pisava)
            pos += 1
        End While
        If imaVsote Then
            g.DrawLine(Pens.Black, r.Left, y, r.Right, y)
            If def.@skupina > "" Then Vrstica(g, r, y, VrsticaVsot(vsoteSk), pisavaKrepka)
            Vrstica(g, r, y, VrsticaVsot(vsote), pisavaKrepka)
        End If
        g.DrawString("Stran " & stran, pisava, Brushes.Black, r.Left, r.Bottom + h)
    End Sub

End Class
