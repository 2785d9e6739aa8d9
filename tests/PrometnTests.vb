Imports System.Xml.Linq

''' <summary>
''' Other payments (sifprometn) through the form's own buttons, on temp copies of the built
''' databases: A1 gets meal 30.00 (REK field B04) and transport 20.50 (B05), B2 meal 40.00, all
''' paid on 10.2.2026; B2 has a meal of 99.00 paid in March and an allowance of 15.00 in the payroll
''' of 31.1.2026.
''' </summary>
Public Class PrometnTests
    Implements IDisposable

    Private ReadOnly dir As String

    Public Sub New()
        dir = Path.Combine(Path.GetTempPath(), "prn_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB"))
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        WNDATA.ocnod = OleDb.Nov("OleDbConnection", "Data Source=" & Path.Combine(dir, "OD.MDB"))
        WNDATA.ocnwis = OleDb.Nov("OleDbConnection", "Data Source=" & Path.Combine(dir, "WISSIF.MDB"))
        WNDATA.ocngk = OleDb.Nov("OleDbConnection", "Data Source=" & Path.Combine(dir, "gk.MDB"))
        WNDATA.ocnODlog = Nothing
        iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        WNDATA.updateDR(WNDATA.ocnwis, "maticni", New String() {"davcna"}, New Object() {"SI12345678"})
        Vstavi("sifzaposleni", "oznaka,priimek,ime,davcna,aktiven", "A1", "Novak", "Ana", "11111111", 1)
        Vstavi("sifzaposleni", "oznaka,priimek,ime,davcna,aktiven", "B2", "Kos", "Bor", "22222222", 1)
        Vstavi("dodatki", "sifra,naziv,boznaka", "P1", "Prehrana", "B04")
        Vstavi("dodatki", "sifra,naziv,boznaka", "T1", "Prevoz", "B05")
        Dim d As New Date(2026, 2, 10)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "A1", "P1", 30D, d, d)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "A1", "T1", 20.5D, d, d)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "B2", "P1", 40D, d, d)
        Vstavi("prometn", "delavec,sifra,vrednost,datumn,datumi", "B2", "P1", 99D, d, New Date(2026, 3, 5))
        Vstavi("prometd", "delavec,datumo,sifra,vrednost", "B2", New Date(2026, 1, 31), "P1", 15D)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            f.Dispose()
        Next
        For Each cn As Object In {WNDATA.ocnod, WNDATA.ocnwis, WNDATA.ocngk}
            cn.Close()
        Next
        Try
            Directory.Delete(dir, True)
        Catch
        End Try
    End Sub

    Private Shared Sub Vstavi(ByVal tabela As String, ByVal stolpci As String, ByVal ParamArray vrednosti() As Object)
        WNDATA.INSERTDR(WNDATA.ocnod, tabela, stolpci.Split(","c), vrednosti)
    End Sub

    ''' <summary>Runs act while every message box it shows is answered with its first button (a
    ''' report window without a printer says so and closes); returns the report window it opened,
    ''' taken before its message box is answered (its rows stay in Rs0).</summary>
    Friend Shared Function Potrdi(ByVal act As Action) As Frmotisk
        Dim prej As List(Of Frmotisk) = Application.OpenForms.OfType(Of Frmotisk).ToList
        Dim nov As Frmotisk = Nothing
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               nov = If(Application.OpenForms.OfType(Of Frmotisk).Except(prej).LastOrDefault, nov)
                               For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(o) o.GetType.Name = "MessageBoxForm").ToList
                                   Dim b As Button = f.Controls.OfType(Of Button)().OrderBy(Function(g) g.Left).FirstOrDefault()
                                   If b IsNot Nothing Then b.PerformClick()
                               Next
                           End Sub
        t.Start()
        Try
            act()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return If(Application.OpenForms.OfType(Of Frmotisk).Except(prej).LastOrDefault, nov)
    End Function

    Friend Shared Function Okno(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().Last()
    End Function

    Private Shared Function Vrstice(ByVal dv As DataView, ByVal ParamArray stolpci() As String) As String()
        Return dv.Cast(Of DataRowView).Select(Function(r) String.Join(" ", stolpci.Select(Function(c) If(TypeOf r(c) Is String, CStr(r(c)), vbmir.Fn(r(c)).ToString("0.00", Globalization.CultureInfo.InvariantCulture))))).ToArray
    End Function

    Private Shared Function Odpri() As sifprometn
        Dim f As New sifprometn
        f.Show()
        f.UCdatumiod.Value = New Date(2026, 2, 1)
        f.UCdatumido.Value = New Date(2026, 2, 28)
        f.DatumREK.Value = New Date(2026, 3, 1)
        Return f
    End Function

    <Fact>
    Public Sub Payments_listed_by_employee_and_date_and_printed()
        Dim f As sifprometn = Odpri()
        Assert.Equal(4, f.DGtabela.BS.Count)
        f.DGzap.Text = "B2"
        f.odpriDS()
        Assert.Equal(1, f.DGtabela.BS.Count)
        Assert.Equal("Kos Bor", CStr(f.DGtabela.BS.Current("nazivdelavca")))
        Dim rep As Frmotisk = Potrdi(Sub() f.Izpisiobraun.PerformClick())
        Assert.Equal("POR_DRUGAIZPL", rep.Imeizpisa)
        Assert.Equal({"B2 P1 40.00"}, Vrstice(rep.Rs0, "delavec", "sifra", "vrednost"))
    End Sub

    <Fact>
    Public Sub Rek_rows_hold_the_payments_amounts_by_field_per_recipient_and_in_xml()
        Dim f As sifprometn = Odpri()
        Dim rep As Frmotisk = Potrdi(Sub() f.IzpisiREK.PerformClick())
        Assert.Equal("POR_REK1", rep.Imeizpisa)
        Assert.Equal({"B04 70.00", "B05 20.50"}, Vrstice(rep.Rs0, "oznaka", "znesek"))
        f.Vkljucidodatke.Checked = True
        f.Datump.Value = New Date(2026, 1, 31)
        rep = Potrdi(Sub() f.IzpisiIrek.PerformClick())
        Assert.Equal("POR_rek1ana", rep.Imeizpisa)
        Assert.Equal({"A1 11111111 B04 30.00", "A1 11111111 B05 20.50", "B2 22222222 B04 55.00"}, Vrstice(rep.Rs0, "delavec", "davcna", "oznaka", "znesek"))
        f.PripraviXML.PerformClick()
        Dim pot As String = Path.Combine(dir, "rek.xml")
        Okno(Of frmOXML)().Zapisi(pot)
        Dim x As XElement = XElement.Load(pot)
        Assert.Equal({"30.00", "20.50", "55.00"}, x.Elements("Dohodek").Select(Function(e) e.Element("znesek").Value).ToArray)
    End Sub

End Class
