''' <summary>
''' The code-list forms (sif*, VprenosSIF, FrmSpremembaOznake) through their own handlers, on temp
''' copies of OD.MDB and its change log. Message boxes the handlers ask are answered in turn.
''' </summary>
Public Class CodeListsTests
    Implements IDisposable
    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "codelists_" & Guid.NewGuid.ToString("N"))
    Private vrsta As New Queue(Of String)
    Private WithEvents ura As New Timer With {.Interval = 50}

    Public Sub New()
        Directory.CreateDirectory(dir)
        For Each f In {"OD.MDB", "OD_log.mdb"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", f), Path.Combine(dir, f))
        Next
        WNDATA.ocnod = Odpri("OD.MDB")
        WNDATA.ocnODlog = Odpri("OD_log.mdb")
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
        WNDATA.ocnod.Close()
        WNDATA.ocnODlog.Close()
        Directory.Delete(dir, True)
    End Sub

    ''' <summary>Clicks the button with the next queued text on an open message box.</summary>
    Private Sub ura_Tick(sender As Object, e As EventArgs) Handles ura.Tick
        If vrsta.Count = 0 Then Exit Sub
        For Each f As Form In Application.OpenForms
            If f.GetType.Name = "MessageBoxForm" Then
                For Each c As Control In f.Controls
                    If TypeOf c Is Button AndAlso c.Text.Replace("&", "") = vrsta.Peek Then
                        vrsta.Dequeue()
                        CType(c, Button).PerformClick()
                        Exit Sub
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub Odgovori(ParamArray gumbi() As String)
        For Each g In gumbi
            vrsta.Enqueue(g)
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

    Private Shared Function Dnevnik(tabela As String, dogodek As String) As Integer
        Return CInt(Vrednost(WNDATA.ocnODlog, "select count(*) from dblog where tabela='" & tabela & "' and dogodek='" & dogodek & "'"))
    End Function

    ''' <summary>A control or field of the form, by name (the designers' Friend fields).</summary>
    Private Shared Function Clan(frm As Form, ime As String) As Object
        Return frm.GetType.GetProperty(ime, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.IgnoreCase).GetValue(frm)
    End Function

    Private Shared Function Pokazi(ime As String, ParamArray args() As Object) As Form
        Dim frm As Form = Activator.CreateInstance(GetType(INIAccess).Assembly.GetType("CYTELIO." & ime, True), args)
        frm.Show()
        Application.DoEvents()
        Return frm
    End Function


    Private Shared Sub Zaposleni(oznaka As String, ParamArray stolpci() As Object)
        Dim cols As New List(Of String) From {"oznaka", "priimek", "ime", "aktiven"}
        Dim vals As New List(Of Object) From {oznaka, "Novak", "Ana", True}
        For i = 0 To stolpci.Length - 1 Step 2
            cols.Add(stolpci(i))
            vals.Add(stolpci(i + 1))
        Next
        WNDATA.INSERTDR(WNDATA.ocnod, "sifzaposleni", cols.ToArray, vals.ToArray)
    End Sub

    <Fact>
    Public Sub Leave_left_from_last_year_is_carried_to_last_years_leave()
        Zaposleni("001", "dopust", 160, "letnidopust", 160, "prisotnost", 8)
        WNDATA.INSERTDR(WNDATA.ocnod, "vp", {"sifra", "naziv", "dopust"}, {"D01", "Dopust", True})
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "datumo", "vp", "ur"}, {"001", New Date(Today.Year - 1, 5, 31), "D01", 24})
        Using frm As New sifdopust
            frm.Show()
            frm.Leto.Value = Today.Year - 1
            Assert.Equal(136D, CDec(frm.TABELABindingSource(0)("ostaneur")))
            Odgovori("Yes")
            frm.Prenos.PerformClick()
            Assert.Equal(136D, CDec(Vrednost(WNDATA.ocnod, "select lanskidopust from sifzaposleni where oznaka='001'")))
            Assert.Equal(296D, CDec(Vrednost(WNDATA.ocnod, "select dopust from sifzaposleni where oznaka='001'")))
            Assert.False(frm.Prenos.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Changing_an_employee_code_moves_all_the_employees_rows()
        Zaposleni("001")
        Zaposleni("002")
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "vp", "ur"}, {"001", "R01", 8})
        WNDATA.INSERTDR(WNDATA.ocnod, "vzdrzevani", {"delavec", "ime"}, {"001", "Jan"})
        Dim frm As New FrmSpremembaOznake("001")
        frm.Show()
        frm.OznakaNova.Text = "009"
        frm.Button1.PerformClick()
        Assert.True(frm.IsDisposed)
        Assert.Equal(0, Stevilo("select count(*) from sifzaposleni where oznaka='001'"))
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='009'"))
        Assert.Equal(1, Stevilo("select count(*) from prometvp where delavec='009'"))
        Assert.Equal(1, Stevilo("select count(*) from vzdrzevani where delavec='009'"))
        ' A code already in use is refused and nothing moves.
        frm = New FrmSpremembaOznake("002")
        frm.Show()
        frm.OznakaNova.Text = "009"
        frm.Button1.PerformClick()
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='002'"))
    End Sub
End Class
