''' <summary>
''' The code lists on the shared form sifTabela, frmLogin and netovbruto, on temporary copies of the
''' databases.
''' </summary>
Public Class SifrantiTests
    Inherits Baze

    ''' <summary>
    ''' The base receives False and the six database files; M_PROGRAM is set to OD afterwards, and
    ''' the user test below expects a new user's tip column to read OD.
    ''' </summary>
    Public Sub New()
        MyBase.New(False, "OD.MDB", "PARTNER.MDB", "WISSIF.MDB", "OD_log.mdb", "PARTNER_log.mdb", "WISSIF_log.mdb")
        vbmir.M_PROGRAM = "OD"
    End Sub

    ''' <summary>
    ''' Takes column names and values in alternating pairs, so an odd count fails at pari(i + 1);
    ''' EndEdit commits the new row into the binding source, which the tests then expect the form to
    ''' save when it closes.
    ''' </summary>
    Private Shared Sub Vnesi(ByVal f As sifTabela, ByVal ParamArray pari() As Object)
        Dim drv As DataRowView = f.TABELABindingSource.AddNew()
        For i As Integer = 0 To pari.Length - 1 Step 2
            drv(pari(i)) = pari(i + 1)
        Next
        f.TABELABindingSource.EndEdit()
    End Sub

    <Fact>
    Public Sub A_user_added_in_Sifuporabniki_logs_in_through_frmLogin()
        Using f As New Sifuporabniki("OD")
            f.Show()
            Vnesi(f, "uporabnik", "ana", "geslo", "skrito", "nivo", "02")
            ' Closing the form stores the new user, and the query below reads it from the database
            ' through WNDATA.ocnwis, not from the form.
            f.Close()
        End Using
        Dim tip As Object = Nothing
        Assert.True(WNDATA.Najdiv(WNDATA.ocnwis, "select tip from uporabniki where uporabnik='ana'", tip))
        Assert.Equal("OD", tip)
        Using l As New frmLogin
            ' A wrong password is refused before the right one is tried, so the user name and
            ' level checked below come from the successful Prijava.
            Assert.False(l.Prijava("ana", "napacno"))
            Assert.True(l.Prijava("ana", "skrito"))
        End Using
        Assert.Equal("ana", vbmir.m_userlog)
        Assert.Equal("02", vbmir.M_nivo)
    End Sub

    <Fact>
    Public Sub A_new_partner_opened_as_Akazalo_does_is_saved_and_a_change_is_logged()
        Dim f As New sifpartner
        ' With SamoNovi the form starts on a new row for the empty id; closing it untouched leaves
        ' no row, which the count of 0 checks.
        f.SamoNovi = True
        f.Show()
        f.Pokazipart("")
        f.Close()
        Assert.Equal(0, f.TABELABindingSource.Count)
        f = New sifpartner
        f.SamoNovi = True
        f.Show()
        f.Pokazipart("")
        Dim drv As DataRowView = f.TABELABindingSource.Current
        drv("idepa") = "P1" : drv("naziv") = "Dobavitelj d.o.o."
        f.Close()
        ' A plain form opened again lists the one saved partner; the change of naziv is saved on
        ' close, and the old name is written to dblog in the partner log database.
        f = New sifpartner
        f.Show()
        Assert.Equal(1, f.TABELABindingSource.Count)
        f.Pokazipart("P1")
        f.TABELABindingSource.Current("naziv") = "Kupec d.o.o."
        f.Close()
        Dim naziv As Object = Nothing, vsebina As Object = Nothing
        Assert.True(WNDATA.Najdiv(WNDATA.ocnPART, "select naziv from partner where idepa='P1'", naziv))
        Assert.Equal("Kupec d.o.o.", naziv)
        Assert.True(WNDATA.Najdiv(WNDATA.ocnPARTlog, "select vsebina from dblog where tabela='partner'", vsebina))
        Assert.Contains("Dobavitelj", CStr(vsebina))
    End Sub

    <Fact>
    Public Sub Two_partners_added_one_after_the_other_beside_the_first_are_all_saved()
        ' P1 is written straight to the table, so the grid opens with one row; each AddNewItem
        ' click must commit the row typed before it, or P2 would be lost and the count would be 2.
        WNDATA.INSERTDR(WNDATA.ocnPART, "partner", {"idepa", "naziv"}, {"P1", "Prvi"})
        Using f As New sifpartner
            f.Show()
            For Each p In {"P2", "P3"}
                f.AddNewItem.PerformClick()
                f.DGtabela.CurrentRow.Cells("idepa").Value = p
                f.DGtabela.CurrentRow.Cells("naziv").Value = "Partner " & p
            Next
            f.Close()
        End Using
        Assert.Equal(3, CInt(Vrednost(WNDATA.ocnPART, "select count(*) from partner")))
        Assert.Equal("Prvi", Vrednost(WNDATA.ocnPART, "select naziv from partner where idepa='P1'"))
    End Sub

    <Fact>
    Public Sub A_key_another_row_has_gets_the_message_and_the_row_is_corrected()
        ' 705 already exists, so the new row's key clashes; moving to cell (0, 0) runs the check,
        ' which records the message once and keeps the edit open so its text can be changed to
        ' 191.
        WNDATA.INSERTDR(WNDATA.ocnod, "drzave", {"sifra"}, {"705"})
        Dim sporocila As New List(Of String)
        Using f As New sifdrzave, ura = Odgovarjaj(sporocila)
            f.Show()
            f.DGtabela.Focus()
            f.AddNewItem.PerformClick()
            CodeListsTests.Vpisi(f.DGtabela, "sifra", "705")
            f.DGtabela.CurrentCell = f.DGtabela(0, 0)
            Assert.Equal({"Takšna šifra že obstaja!"}, sporocila)
            f.DGtabela.EditingControl.Text = "191"
            ' The second move commits the corrected row, leaving two rows: the old 705 and the new
            ' 191.
            f.DGtabela.CurrentCell = f.DGtabela(0, 0)
            f.Close()
        End Using
        Assert.Equal(2, Stevilo("select count(*) from drzave"))
    End Sub

    <Fact>
    Public Sub A_key_longer_than_its_column_gets_a_message_and_is_corrected()
        ' The row typed as 999 gets exactly one message; after its text becomes T2 and the cell
        ' moves again, T1 and T2 are both stored.
        WNDATA.INSERTDR(WNDATA.ocnod, "deftem", {"sifra"}, {"T1"})
        Dim sporocila As New List(Of String)
        Using f As New sifdeftem, ura = Odgovarjaj(sporocila)
            f.Show()
            f.DGtabela.Focus()
            f.AddNewItem.PerformClick()
            CodeListsTests.Vpisi(f.DGtabela, "sifra", "999")
            f.DGtabela.CurrentCell = f.DGtabela(0, 0)
            Assert.Single(sporocila)
            f.DGtabela.EditingControl.Text = "T2"
            f.DGtabela.CurrentCell = f.DGtabela(0, 0)
            f.Close()
        End Using
        Assert.Equal(2, Stevilo("select count(*) from deftem where sifra in ('T1','T2')"))
    End Sub

    <Fact>
    Public Sub Rows_added_with_Dodaj_show_one_grid_row_each_after_a_click()
        ' After the move to (0, 0) commits the last of the two rows, the grid holds just these
        ' two, so no blank line stays behind from either Dodaj.
        Using f As New sifdrzave
            f.Show()
            f.DGtabela.Focus()
            For Each s In {"705", "191"}
                f.AddNewItem.PerformClick()
                CodeListsTests.Vpisi(f.DGtabela, "sifra", s)
                CodeListsTests.Vpisi(f.DGtabela, "ime_drzave", s)
            Next
            f.DGtabela.CurrentCell = f.DGtabela(0, 0)
            Assert.Equal(2, f.DGtabela.Rows.Count)
        End Using
    End Sub

    <Fact>
    Public Sub sifskupineprisp_opens_the_contributions_of_the_chosen_group()
        Dim f As New sifskupineprisp
        f.Show()
        Vnesi(f, "sifra", "01", "naziv", "Redno")
        ' The navigator button is found by its text; its click opens sifskprisp, taken from the
        ' open forms, whose group field shows 01, the code of the row just added.
        f.TabelabindingNavigator.Items.Cast(Of ToolStripItem).First(Function(i) i.Text = "Prispevki skupine").PerformClick()
        Dim sk As sifskprisp = Application.OpenForms.OfType(Of sifskprisp).First
        Assert.Equal("01", sk.DGSkupina.Text)
        sk.Close()
        f.Close()
    End Sub

    <Fact>
    Public Sub FrmDBsync_adds_the_table_and_column_that_the_template_has()
        ' A column and two tables are removed, so the template OD.MDB beside the test binaries has
        ' them and the working copy does not.
        WNDATA.CNexecute(WNDATA.ocnod, "ALTER TABLE vp DROP COLUMN dodatninaziv")
        WNDATA.CNexecute(WNDATA.ocnod, "DROP TABLE lestvica")
        WNDATA.CNexecute(WNDATA.ocnod, "DROP TABLE deldelmesto")
        Using f As New FrmDBsync
            ' Uskladi returns what it added, a column as table.column and a table as "tabela" and
            ' its name; order is not asserted, and a second run over the synced database adds
            ' nothing.
            Dim dodano = f.Uskladi(WNDATA.ocnod, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", "OD.MDB"))
            Assert.Equal({"vp.dodatninaziv", "tabela lestvica", "tabela deldelmesto"}.OrderBy(Function(x) x), dodano.OrderBy(Function(x) x))
            Assert.Empty(f.Uskladi(WNDATA.ocnod, Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", "OD.MDB")))
        End Using
        WNDATA.INSERTDR(WNDATA.ocnod, "lestvica", New String() {"let", "min_delo"}, New Object() {5, 2.5D})
        ' A table put back has the template's definition: its key, autonumber, defaults and text in any case.
        Assert.ThrowsAny(Of Exception)(Sub() WNDATA.INSERTDR(WNDATA.ocnod, "lestvica", New String() {"let"}, New Object() {5}))
        WNDATA.INSERTDR(WNDATA.ocnod, "deldelmesto", New String() {"delavec"}, New Object() {"a01"})
        ' The row was inserted as a01 and is found as A01; kljuc is 1 for the first row, and
        ' aktivno is 0 with no value given.
        Assert.Equal("1|0", Vrednost(WNDATA.ocnod, "select kljuc & '|' & aktivno from deldelmesto where delavec='A01'"))
        Assert.True(WNDATA.Jefield(WNDATA.getdt(WNDATA.ocnod, "select * from vp"), "dodatninaziv"))
    End Sub

    <Fact>
    Public Sub netovbruto_finds_the_gross_whose_contributions_and_tax_leave_the_net()
        ' Three contributions join group 01: 01 and 02 of tip 1 (15.5 % and 6.36 %, 21.86 % of the
        ' gross together) and 03 of tip 2, which the last assertion reads as the employer's 8.85
        ' %.
        For Each p As Object() In {New Object() {"01", 15.5D, "1"}, New Object() {"02", 6.36D, "1"}, New Object() {"03", 8.85D, "2"}}
            WNDATA.INSERTDR(WNDATA.ocnod, "prisp", New String() {"sifra", "procent", "tip"}, p)
            WNDATA.INSERTDR(WNDATA.ocnod, "sk_prisp", New String() {"sifra", "sifra_p"}, New Object() {"01", p(0)})
        Next
        ' The scale rows give upper limits and rates; the check below divides the limits by 12, so
        ' 16 % applies up to 8755/12 = 729.58 and 26 % above it.
        For Each d As Decimal() In {New Decimal() {8755D, 16D}, New Decimal() {25750D, 26D}, New Decimal() {99999999D, 50D}}
            WNDATA.INSERTDR(WNDATA.ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {d(0), d(1)})
        Next
        WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", New String() {"sifra", "tip", "znesek"}, New Object() {"01", "S", 3500D})
        Using f As New netovbruto
            ' After IzBruto with 1000, Izracunanneto is the 1000 net and Bruto the gross found:
            ' with 291.67 relief the base passes 729.58, and solving 0.7814 × gross − 116.73 −
            ' 0.26 × (base − 729.58) = 1000 gives a gross of about 1472.07.
            f.IzBruto(1000D, "01", "01", "")
            Assert.Equal(1000D, f.Izracunanneto)
            ' Back: 15.5 % and 6.36 % of the gross, then the scale on the gross less them and 3500/12.
            Dim prispevki As Decimal = vbmir.Round(f.Bruto * 0.155D, 2) + vbmir.Round(f.Bruto * 0.0636D, 2)
            Dim osnova As Decimal = f.Bruto - prispevki - vbmir.Round(3500D / 12, 2)
            Dim davek As Decimal = vbmir.Round(Math.Min(osnova, 8755D / 12) * 0.16D, 2) + If(osnova > 8755D / 12, vbmir.Round((osnova - 8755D / 12) * 0.26D, 2), 0)
            Assert.Equal(1000D, f.Bruto - prispevki - davek)
            ' The tip 2 contribution does not enter the net: it is 8.85 % of the gross, about
            ' 130.28 for the gross above.
            Assert.Equal(vbmir.Round(f.Bruto * 0.0885D, 2), f.PrispevkiDelodajalca)
        End Using
    End Sub
End Class
