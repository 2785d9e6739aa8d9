''' <summary>
''' Employees: the list (sifzaposleni), the card (Vkadri), the split by cost centre (sifdelstrm) and
''' the forms opened from them, through their own handlers on temp copies of the databases.
''' Message boxes are answered in turn (else OK/Yes) and their texts kept; modal forms get the
''' queued action for their type.
''' </summary>
Public Class ZaposleniTests
    Implements IDisposable
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "zaposleni_" & Guid.NewGuid.ToString("N"))
    Private odgovori As New Queue(Of String)
    Private sporocila As New List(Of String)
    Private dialogi As New Queue(Of KeyValuePair(Of String, Action(Of Form)))
    Private WithEvents ura As New Timer With {.Interval = 50}

    Public Sub New()
        Directory.CreateDirectory(dir)
        For Each f In {"OD.MDB", "OD_log.mdb", "PARTNER.MDB", "WISSIF.MDB"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", f), Path.Combine(dir, f))
        Next
        WNDATA.ocnod = Odpri("OD.MDB")
        WNDATA.ocnODlog = Odpri("OD_log.mdb")
        WNDATA.ocnPART = Odpri("PARTNER.MDB")
        WNDATA.ocnwis = Odpri("WISSIF.MDB")
        vbmir.M_nivo = "01"
        ura.Start()
    End Sub

    Private Function Odpri(ime As String) As Object
        Dim cn = OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, ime))
        cn.Open()
        Return cn
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ura.Dispose()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        For Each cn In {WNDATA.ocnod, WNDATA.ocnODlog, WNDATA.ocnPART, WNDATA.ocnwis}
            cn.Close()
        Next
        Directory.Delete(dir, True)
    End Sub

    Private Sub ura_Tick(sender As Object, e As EventArgs) Handles ura.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            If f.GetType.Name = "MessageBoxForm" Then
                Dim besedilo As String = f.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f)
                Dim gumbi = f.Controls.OfType(Of Button).ToList
                Dim izbran = gumbi.FirstOrDefault(Function(b) odgovori.Count > 0 AndAlso b.Text.Replace("&", "") = odgovori.Peek)
                If izbran Is Nothing Then izbran = gumbi.FirstOrDefault(Function(b) b.Text.Replace("&", "") = "OK" OrElse b.Text.Replace("&", "") = "Yes")
                If izbran IsNot Nothing AndAlso izbran.Visible Then
                    If odgovori.Count > 0 AndAlso izbran.Text.Replace("&", "") = odgovori.Peek Then odgovori.Dequeue()
                    sporocila.Add(besedilo)
                    izbran.PerformClick()
                End If
                Exit Sub
            ElseIf dialogi.Count > 0 AndAlso f.GetType.Name = dialogi.Peek.Key AndAlso f.Modal AndAlso f.Visible Then
                ura.Stop()
                Dim d = dialogi.Dequeue
                d.Value.Invoke(f)
                ura.Start()
                Exit Sub
            End If
        Next
    End Sub

    Private Shared Function Vrednost(cn As Object, sql As String) As Object
        Dim v As Object = Nothing
        WNDATA.Najdiv(cn, sql, v)
        Return v
    End Function

    Private Shared Function Stevilo(sql As String) As Integer
        Return CInt(Vrednost(WNDATA.ocnod, sql))
    End Function

    ''' <summary>A private handler or member of the form, called by name.</summary>
    Private Shared Function Klic(obj As Object, ime As String, ParamArray args() As Object) As Object
        Return obj.GetType.GetMethod(ime, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic).Invoke(obj, args)
    End Function

    ''' <summary>Types the value into the control and writes it through its bindings, as leaving it does.</summary>
    Private Shared Sub Vpisi(ctl As Control, v As Object)
        If TypeOf v Is String Then ctl.Text = v Else CallByName(ctl, "Value", CallType.Let, v)
        For Each b As Binding In ctl.DataBindings
            b.WriteValue()
        Next
    End Sub

    Private Shared Function Odprt(Of T As Form)() As T
        Application.DoEvents()
        Return Application.OpenForms.OfType(Of T).LastOrDefault
    End Function

    Private Shared Sub Zaposleni(oznaka As String, ParamArray stolpci() As Object)
        Dim cols As New List(Of String) From {"oznaka", "priimek", "ime", "razmerje", "aktiven"}
        Dim vals As New List(Of Object) From {oznaka, "Novak", "Ana", "D", True}
        For i = 0 To stolpci.Length - 1 Step 2
            Dim k = cols.IndexOf(stolpci(i))
            If k >= 0 Then vals(k) = stolpci(i + 1) Else cols.Add(stolpci(i)) : vals.Add(stolpci(i + 1))
        Next
        WNDATA.INSERTDR(WNDATA.ocnod, "sifzaposleni", cols.ToArray, vals.ToArray)
    End Sub

    Private Shared Function Seznam() As sifzaposleni
        Dim frm As New sifzaposleni
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function

    <Fact>
    Public Sub List_filters_by_status_and_code_range_and_finds_an_employee()
        Zaposleni("001")
        Zaposleni("002", "razmerje", "P")
        Zaposleni("003", "razmerje", "N", "aktiven", False)
        Using frm = Seznam()
            Assert.Equal(2, frm.TABELABindingSource.Count)
            frm.CheckBoxN.Checked = True
            Klic(frm, "CheckBoxD_Click", frm.CheckBoxN, EventArgs.Empty)
            Assert.Equal(3, frm.TABELABindingSource.Count)
            frm.Zap0.Text = "002"
            Klic(frm, "Zap0_Validated", frm.Zap0, EventArgs.Empty)
            Assert.Equal(2, frm.TABELABindingSource.Count)
            frm.iscitext.Text = "003"
            frm.ToolStripButtonIsci.PerformClick()
            Assert.Equal("003", frm.TABELABindingSource.Current("oznaka"))
        End Using
    End Sub

    <Fact>
    Public Sub A_new_employee_is_saved_from_the_card_after_its_checks()
        Using frm = Seznam()
            frm.ToolNovvnos.PerformClick()
            Dim k = Odprt(Of Vkadri)()
            Vpisi(k.oznaka, "010")
            Vpisi(k.priimek, "Kos")
            Vpisi(k.ime, "Janez")
            Vpisi(k.razmerje, "D")
            ' Without an account number the card refuses to save.
            k.Gumb_posodobi.Enabled = True
            k.Gumb_posodobi.PerformClick()
            Assert.Contains(sporocila, Function(s) s.Contains("TRK"))
            Assert.Equal(0, Stevilo("select count(*) from sifzaposleni where oznaka='010'"))
            Vpisi(k.tek_racun, "SI56 0201 0001 2345 678")
            Vpisi(k.prihod, New Date(2020, 1, 1))
            k.Gumb_posodobi.Enabled = True
            k.Gumb_posodobi.PerformClick()
            Assert.Equal("Kos", Vrednost(WNDATA.ocnod, "select priimek from sifzaposleni where oznaka='010'"))
            ' A fixed-term contract from 12.4.2013 without the 5-times contribution mark is pointed out.
            Assert.Contains(sporocila, Function(s) s.Contains("5 kratno"))
        End Using
    End Sub

    <Fact>
    Public Sub The_card_refuses_a_bad_EMSO()
        Zaposleni("001")
        Using k As New Vkadri("001")
            k.Show()
            k.emso.Text = "01019905000001"
            Dim e As New System.ComponentModel.CancelEventArgs
            Klic(k, "emso_Validating", k.emso, e)
            Assert.True(e.Cancel)
            k.emso.Text = "0101990500000"
            Klic(k, "emso_Validated", k.emso, EventArgs.Empty)
            Assert.Contains(sporocila, Function(s) s.StartsWith("NAPAČNA KONTROLNA ŠTEVILKA"))
            sporocila.Clear()
            k.emso.Text = "0101990500003"
            Klic(k, "emso_Validated", k.emso, EventArgs.Empty)
            Assert.Empty(sporocila)
        End Using
    End Sub
End Class
