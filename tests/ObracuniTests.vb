''' <summary>
''' Payroll periods and the calculation (OBRACUNI) through the form's own buttons, on a temp copy
''' of the built OD.MDB with the code-list rows each test inserts: two employees, one pay type by
''' hours, three contributions of group 01, a tax scale, the general relief and a meal allowance.
''' </summary>
Public Class ObracuniTests
    Inherits Baze

    ''' <summary>
    ''' The period date that every inserted row, query and form in these tests shares.
    ''' </summary>
    Private Shared ReadOnly Datumo As New Date(2026, 1, 31)

    Public Sub New()
        MyBase.New(False, "OD.MDB", "WISSIF.MDB", "gk.MDB")
        WNDATA.ocnODlog = Nothing

        ' R01 is the hourly pay type ("U") at 100 % in contribution group "01". The tests expect
        ' its hours times brutoura, 160 × 10 = 1600.00 for A1.
        Vstavi("vp", "sifra,naziv,ure_proc,procent,sk_prisp,sk_za_doh,tip,pretmes,prehrana", "R01", "Redno delo", "U", 100, "01", "1001", "R", "N", 1)
        ' DOD is the pay type under which the tests expect the minimum-wage top-up to be written.
        Vstavi("vp", "sifra,naziv,ure_proc,procent,sk_prisp,sk_za_doh,tip,aoprek", "DOD", "Dodatek do minimalne plače", "N", 100, "01", "1001", "R", "DOD")
        ' Codes 01 and 02 have tip "1" and 05 has tip "2". The net check subtracts only 01 and 02
        ' from gross.
        Vstavi("prisp", "sifra,naziv,procent,tip,ben", "01", "PIZ delavec", 15.5, "1", "N")
        Vstavi("prisp", "sifra,naziv,procent,tip,ben", "02", "ZZ delavec", 6.36, "1", "N")
        Vstavi("prisp", "sifra,naziv,procent,tip,ben", "05", "PIZ delodajalec", 8.85, "2", "N")
        ' Each of the three contributions is tied to group "01", the sk_prisp of both pay types.
        For Each p As String In New String() {"01", "02", "05"}
            Vstavi("sk_prisp", "sifra,sifra_p,placan", "01", p, "D")
        Next
        ' The tax test treats these bounds as yearly and compares a month's base with a twelfth of
        ' them, so the first band ends at 12000 / 12 = 1000.00.
        Vstavi("davek", "zg_meja,procent", 12000, 16)
        Vstavi("davek", "zg_meja,procent", 24000, 26)
        Vstavi("davek", "zg_meja,procent", 99999999, 50)
        ' The relief of 4000 enters each month as 4000 / 12 = 333.33 for both employees, since
        ' their solajsava is "01".
        Vstavi("olajsave", "sifra,opis,tip,znesek,procent", "01", "Splošna olajšava", "S", 4000, 0)
        ' 7.96 a day, so 20 days give 20 × 7.96 = 159.20.
        Vstavi("dodatki", "sifra,naziv,na_dan,izracun", "P1", "Prehrana", 7.96, "1")
        Vstavi("sifzaposleni", "oznaka,priimek,ime,aktiven,brutoura,strm,solajsava", "A1", "Novak", "Ana", 1, 10, "S1", "01")
        Vstavi("sifzaposleni", "oznaka,priimek,ime,aktiven,brutoura,strm,solajsava", "B2", "Kos", "Bor", 1, 5, "S1", "01")
        ' mp 1200 is the minimum that B2 is topped up to. A blank status, not "Z", leaves the
        ' period unlocked so it can be calculated.
        Vstavi("datumobr", "datumo,tip,opis,tocka,nacindoh,odtegljaji,pppm,mp,status", Datumo, "P", "PLAČA", 1, "L", "D", 160, 1200, " ")
        ' Hours entered for the period: 160 hours in 20 days at 100 %.
        For Each d As String In New String() {"A1", "B2"}
            ' vrednost starts at 0, and the calculation tests expect it filled from hours and
            ' brutoura.
            Vstavi("prometvp", "delavec,datumo,vp,ur,dni,procent,vrednost,neizplacano,status", d, Datumo, "R01", 160, 20, 100, 0, 0, " ")
        Next
    End Sub

    Private Shared Function Vrednost(ByVal sql As String, ByVal ParamArray par() As Object) As Decimal
        Dim v As Decimal = 0
        WNDATA.Najdiv(WNDATA.ocnod, WNDATA.Sqlpar(sql, par), v)
        Return v
    End Function

    ''' <summary>Contribution or tax of an employee for the period, by code.</summary>
    Private Shared Function Prometp(ByVal delavec As String, ByVal sifra As String) As Decimal
        ' Code "99" is the tax line, and 01, 02 and 05 are the contributions.
        Return Vrednost("select vrednost from prometp where delavec=@delavec and datumo=@datumo and sifra=@sifra", delavec, Datumo, sifra)
    End Function

    ''' <summary>Rows of the movement tables for the period, as text, to compare states.</summary>
    Private Shared Function Stanje() As String
        ' Each row becomes its trimmed fields joined with ";", and each table ends with a "--"
        ' line. So a period with no entries gives four "--" lines, and the field order
        ' delavec;vp;ur lets tests edit the text.
        Dim s As New System.Text.StringBuilder
        For Each sql As String In New String() {
            "select delavec,vp,ur,procent,vrednost,neizplacano,status from prometvp where datumo=@datumo order by delavec,vp",
            "select delavec,sifra,vrednost from prometp where datumo=@datumo order by delavec,sifra",
            "select delavec,sifra,vrednost,status from prometd where datumo=@datumo order by delavec,sifra",
            "select delavec,znesek,placnik from odpp where datum=@datumo order by delavec"}
            For Each r As DataRow In WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sql, Datumo)).Rows
                s.AppendLine(String.Join(";", r.ItemArray.Select(Function(x) vbmir.Fnc(x).Trim)))
            Next
            s.AppendLine("--")
        Next
        Return s.ToString
    End Function

    ''' <summary>Opens OBRACUNI on the period and presses the calculate button (with the DOD top-up).</summary>
    Private Shared Sub Obracunaj(ByVal frm As OBRACUNI)
        ' The top-up is switched on before every calculation, so B2 gets its DOD row of 400.00.
        frm.dodaj_dod.Checked = True
        Potrdi(Sub() frm.GumbObracunaj.PerformClick())
    End Sub

    <Fact>
    Public Sub Calculation_gives_gross_contributions_tax_net_and_the_minimum_wage_top_up()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Obracunaj(frm)
        End Using
        ' A1: 160 h x 10.00 = 1600.00; contributions 15.5 %, 6.36 % (employee) and 8.85 % (employer).
        Assert.Equal(1600D, Vrednost("select sum(vrednost) from prometvp where delavec=@d and datumo=@datumo and status='O'", "A1", Datumo))
        ' 1600 × 15.5 % = 248.00, × 6.36 % = 101.76 and × 8.85 % = 141.60. The employee part,
        ' 248.00 + 101.76 = 349.76, is what the tax base subtracts.
        Assert.Equal(248D, Prometp("A1", "01"))
        Assert.Equal(101.76D, Prometp("A1", "02"))
        Assert.Equal(141.6D, Prometp("A1", "05"))
        ' Tax: (1600 - 349.76 - 4000/12) = 916.91 lies in the first twelfth of the scale: 16 % = 146.71.
        Assert.Equal(146.71D, Prometp("A1", "99"))
        ' Tax base kept in osnova: 1600 - 349.76 - 333.33 = 916.91, and 916.91 × 16 % = 146.7056,
        ' which rounds to 146.71.
        Assert.Equal(916.91D, Vrednost("select osnova from prometp where delavec=@d and datumo=@datumo and sifra='99'", "A1", Datumo))
        ' Net = gross - employee contributions - tax.
        Assert.Equal(1103.53D, 1600D - Prometp("A1", "01") - Prometp("A1", "02") - Prometp("A1", "99"))
        ' Meal allowance: 20 days x 7.96.
        Assert.Equal(159.2D, Vrednost("select vrednost from prometd where delavec=@d and datumo=@datumo and sifra='P1' and status='O'", "A1", Datumo))
        ' B2 earns 800.00 for full hours and is topped up to the minimum wage 1200.00 with pay type DOD.
        Assert.Equal(400D, Vrednost("select vrednost from prometvp where delavec=@d and datumo=@datumo and vp='DOD'", "B2", Datumo))
        ' B2 is charged on the topped-up 1200.00: 1200 × 15.5 % = 186.00.
        Assert.Equal(186D, Prometp("B2", "01"))
        ' 1200 - 186.00 - 76.32 - 333.33 = 604.35, which lies under the 1000.00 band, and 604.35 ×
        ' 16 % = 96.70.
        Assert.Equal(96.7D, Prometp("B2", "99"))
    End Sub

    <Fact>
    Public Sub Net_of_a_company_outside_the_public_sector_is_on_the_payslip_and_the_payment_order()
        zapriOkna = True
        iniP = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "izpisi")
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Obracunaj(frm)
            ' The payslip window opens on the period that is the current row of OBRACUNI.
            Dim f As New IzpisiOD(frm.TABELABindingSource.Current, frm)
            f.Show()
            f.Zap0.Text = "A1"
            ' With the range set to A1, the neto of the rows in Rs0 sums to A1's net of 1103.53.
            Assert.Equal(1103.53D, Potrdi(Sub() f.GumbVredu.PerformClick()).Rs0.Cast(Of DataRowView).Sum(Function(r) vbmir.Fn(r("neto"))))
            ' Pressing the same button on the preparation tab with a payment date writes the
            ' payment orders that the query on WNDATA.ocngk checks after the window closes.
            f.TabIzpisi.SelectedTab = f.TabPagePriprava
            f.UCdateVirmani.Value = Datumo
            Potrdi(Sub() f.GumbVredu.PerformClick())
        End Using
        Assert.Equal(1103.53D, vbmir.Fn(Pomoc.Vrednost(WNDATA.ocngk, "select saldo from virmani where stevdok='A1' and namen1 like 'Plača%'")))
    End Sub

    <Fact>
    Public Sub A_new_period_typed_in_the_grid_is_saved_on_leaving_the_grid_and_on_closing()
        Dim nov As New Date(2026, 2, 28), tretji As New Date(2026, 3, 31)
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Dim vpisi = Sub(d As Date)
                            frm.Gumbnovi.PerformClick()
                            ' The new period is the last row of the binding source, and its date
                            ' is typed into the editing control as text.
                            frm.DGtabela.CurrentCell = frm.DGtabela.Rows(frm.TABELABindingSource.Count - 1).Cells("dgcoldatumo")
                            frm.DGtabela.BeginEdit(True)
                            frm.DGtabela.EditingControl.Text = d.ToString("d")
                        End Sub
            vpisi(nov)
            ' Moving focus out of the grid must save the row at once, before the form closes.
            frm.Zap0.Focus()
            Assert.Equal(1D, Vrednost("select count(*) from datumobr where datumo=@datumo", nov))
            vpisi(tretji)
            ' The second period is still being edited when the form closes, and closing must save
            ' it.
            frm.Close()
        End Using
        Assert.Equal(1D, Vrednost("select count(*) from datumobr where datumo=@datumo", tretji))
    End Sub

    <Fact>
    Public Sub The_first_period_is_added_to_an_empty_list()
        WNDATA.CNexecute(WNDATA.ocnod, "delete from datumobr")
        Using frm As New OBRACUNI
            ' With datumobr emptied, the row added by Gumbnovi is row 0.
            frm.Show()
            frm.Gumbnovi.PerformClick()
            frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells("dgcoldatumo")
            frm.DGtabela.BeginEdit(True)
            frm.DGtabela.EditingControl.Text = Datumo.ToString("d")
            frm.Close()
        End Using
        Assert.Equal(1D, Vrednost("select count(*) from datumobr where datumo=@datumo", Datumo))
    End Sub

    <Fact>
    Public Sub A_wrong_or_empty_date_of_a_new_period_gets_the_message_and_is_typed_again()
        Dim nov As New Date(2026, 2, 28), celice As New List(Of String), sporocila As New List(Of String)
        ' Message texts land in sporocila while ura is alive, and ura is disposed before the
        ' database is checked.
        Dim ura = Odgovarjaj(sporocila)
        Using frm As New OBRACUNI
            frm.Show()
            ' Typed into the date of the new period, then Tab: a refused date keeps the cell for typing again.
            Dim vpisi = Sub(besedilo As String)
                            Dim celica = frm.DGtabela.Rows(frm.TABELABindingSource.Count - 1).Cells("dgcoldatumo")
                            frm.DGtabela.CurrentCell = celica
                            frm.DGtabela.BeginEdit(True)
                            frm.DGtabela.EditingControl.Text = besedilo
                            ' Leaving for dgcoldatumi and then recording where the current cell is
                            ' shows whether the date was taken.
                            frm.DGtabela.CurrentCell = celica.OwningRow.Cells("dgcoldatumi")
                            celice.Add(frm.DGtabela.CurrentCell.OwningColumn.Name)
                        End Sub
            frm.Gumbnovi.PerformClick()
            For Each besedilo In {"abc", "", nov.ToString("d")}
                vpisi(besedilo)
            Next
            ' "abc" and the empty text are refused and keep the cell, one message each. The valid
            ' date lets the cell move on.
            Assert.Equal({"dgcoldatumo", "dgcoldatumo", "dgcoldatumi"}, celice)
            Assert.Equal(Enumerable.Repeat("Vnesi dan, mesec in leto obračuna (dd.mm.ll) !", 2), sporocila)
            frm.Zap0.Focus()
            ' A second new period left without a date after the message (Escape) is not saved.
            frm.Gumbnovi.PerformClick()
            vpisi("abc")
            ' CancelEdit after the refusal drops the typed text, so only the original period and
            ' nov are saved: 2 rows.
            frm.DGtabela.CancelEdit()
            frm.Close()
        End Using
        ura.Dispose()
        Assert.Equal(1D, Vrednost("select count(*) from datumobr where datumo=@datumo", nov))
        Assert.Equal(2D, Vrednost("select count(*) from datumobr"))
    End Sub

    <Fact>
    Public Sub A_new_periods_date_typed_short_is_converted_as_a_Slovenian_user_types_it()
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila), frm As New OBRACUNI
            frm.Show()
            frm.Gumbnovi.PerformClick()
            Dim celica = frm.DGtabela.Rows(frm.TABELABindingSource.Count - 1).Cells("dgcoldatumo")
            frm.DGtabela.CurrentCell = celica
            frm.DGtabela.BeginEdit(True)
            ' The six digits are read as day, month and two-digit year. No message is expected,
            ' and the row must be saved with the full date of the assertion.
            frm.DGtabela.EditingControl.Text = "280226"
            frm.DGtabela.CurrentCell = celica.OwningRow.Cells("dgcoldatumi")
            frm.Close()
        End Using
        Assert.Empty(sporocila)
        Assert.Equal(1D, Vrednost("select count(*) from datumobr where datumo=@datumo", New Date(2026, 2, 28)))
    End Sub

    <Fact>
    Public Sub Text_that_is_no_date_in_the_other_date_columns_gets_the_columns_message()
        Dim sporocila As New List(Of String), ura = Odgovarjaj(sporocila)
        Using frm As New OBRACUNI
            frm.Show()
            ' Each column has its own message, so the three texts must arrive in the order of this
            ' loop.
            For Each stolpec In {"dgcoldatumi", "dgcoldatump", "dgcolpredobracun"}
                frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells(stolpec)
                frm.DGtabela.BeginEdit(True)
                frm.DGtabela.EditingControl.Text = "abc"
                frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells("dgcoltocka")
                ' CancelEdit puts the cell back, so the next column starts from an unchanged row.
                frm.DGtabela.CancelEdit()
            Next
        End Using
        ura.Dispose()
        Assert.Equal({"Vnesi dan, mesec in leto izplačila plače (dd.mm.ll) !", "Vnesi dan, mesec in leto plačila prispevkov (dd.mm.ll) !", "Vnesi dan, mesec in leto predhodnega obračuna (dd.mm.ll) !"}, sporocila)
    End Sub

    <Fact>
    Public Sub An_optional_date_emptied_is_saved_empty()
        ' All three optional dates are filled first, so emptying them is a real change to save.
        WNDATA.CNexecute(WNDATA.ocnod, WNDATA.Sqlpar("update datumobr set datumi=@d, datump=@d, predobracun=@d", Datumo))
        Using frm As New OBRACUNI
            frm.Show()
            For Each stolpec In {"dgcoldatumi", "dgcoldatump", "dgcolpredobracun"}
                frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells(stolpec)
                frm.DGtabela.BeginEdit(True)
                frm.DGtabela.EditingControl.Text = ""
                ' Moving to dgcoltocka commits each emptied cell, and closing the form saves the
                ' row.
                frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells("dgcoltocka")
            Next
            frm.Close()
        End Using
        Assert.Equal(1D, Vrednost("select count(*) from datumobr where datumi is null and datump is null and predobracun is null"))
    End Sub

    <Fact>
    Public Sub Storno_leaves_the_period_as_it_was_before_the_calculation()
        ' A later period makes this one a past one, which storno asks about a second time.
        Vstavi("datumobr", "datumo,tip,opis,status", New Date(2026, 2, 28), "P", "PLAČA", " ")
        ' The state before any calculation, including the hours inserted with vrednost 0.
        Dim prej As String = Stanje()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            ' With two periods listed, Find puts the current row back on Datumo, the period to
            ' calculate and reverse.
            frm.TABELABindingSource.Position = frm.TABELABindingSource.Find("datumo", Datumo)
            Obracunaj(frm)
            Dim obracunano As String = Stanje()
            ' The calculation must change something, or the storno check below would prove
            ' nothing.
            Assert.NotEqual(prej, obracunano)
            ' Cancel on the first question stops the storno; a Yes to the second would not start it again.
            Potrdi(Sub() frm.DeleteItem.PerformClick(), "Cancel")
            Assert.Equal(obracunano, Stanje())
            ' The default answers take the storno through both questions, after which all four
            ' tables match the text saved before calculating.
            Potrdi(Sub() frm.DeleteItem.PerformClick())
        End Using
        Assert.Equal(prej, Stanje())
    End Sub

    <Fact>
    Public Sub A_locked_period_refuses_a_second_calculation()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Obracunaj(frm)
            Dim prej As String = Stanje()
            ' A1's hours change behind the form, and the current period is marked "Z" without
            ' saving through the grid.
            WNDATA.updateDR(WNDATA.ocnod, "prometvp", New String() {"ur"}, New Object() {80}, "where delavec='A1'")
            frm.TABELABindingSource.Current("status") = "Z"
            Obracunaj(frm)
            ' The refused calculation keeps every row, so the only difference is the edited hours.
            ' A1 has just the R01 row, since 1600.00 needs no DOD top-up.
            Assert.Equal(prej.Replace("A1;R01;160", "A1;R01;80"), Stanje())
        End Using
    End Sub

    <Fact>
    Public Sub A_new_period_locks_the_earlier_ones()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            ' The period inserted for these tests is the first row.
            Assert.Equal(Datumo, frm.DGtabela.Rows(0).Cells("dgcoldatumo").Value)
            frm.Gumbnovi.PerformClick()
            ' The new period is the current row, so the date typed next goes into it.
            Assert.True(CType(frm.TABELABindingSource.Current, DataRowView).IsNew)
            ' Adding a period writes "Z" to the earlier one in the database at once, while the new
            ' row is still unsaved.
            Assert.Equal("Z", vbmir.Fnc(WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar("select status from datumobr where datumo=@datumo", Datumo)).Rows(0)(0)))
        End Using
    End Sub

    <Fact>
    Public Sub Deleting_a_period_removes_its_entries_and_the_period()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Obracunaj(frm)
            Potrdi(Sub() frm.ToolStripButtonBrisi.PerformClick())
        End Using
        ' Nothing but four "--" lines: prometvp, prometp, prometd and odpp hold no rows for the
        ' period.
        Assert.Equal(String.Concat(Enumerable.Repeat("--" & Environment.NewLine, 4)), Stanje())
        Assert.Equal(0D, Vrednost("select count(*) from datumobr where datumo=@datumo", Datumo))
    End Sub

    <Fact>
    Public Sub Hours_entered_in_Vnosur_go_to_the_period_with_the_percentage_of_their_pay_type()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Using vnos As New Vnosur(frm.TABELABindingSource.Current, frm)
                vnos.Show()
                ' The window lists the period's two inserted rows.
                Assert.Equal(2, vnos.TABELABindingSource.Count)
                Dim r As DataRowView = vnos.TABELABindingSource.AddNew()
                ' No procent is set, so it must come from R01's 100 when sqlupdate saves the row.
                ' The assertion finds the row by its 8 hours, apart from the 160 already there.
                r("delavec") = "A1" : r("vp") = "R01" : r("ur") = 8
                r.EndEdit()
                vnos.sqlupdate()
            End Using
        End Using
        Assert.Equal(100D, Vrednost("select procent from prometvp where delavec='A1' and ur=8 and datumo=@datumo", Datumo))
    End Sub

    <Fact>
    Public Sub Hours_from_production_work_orders_are_added_to_the_period_and_the_windows_take_input_again()
        Dim wpc As Object = Povezava("WPC.MDB")
        For Each dan As Integer In New Integer() {5, 6}
            ' Two operations of A1 on order N1, one on each of two days, with 8 norm hours each.
            WNDATA.INSERTDR(wpc, "dnprooperacije", New String() {"delavec", "datum", "op", "nalog", "normaur"}, New Object() {"A1", New Date(2026, 1, dan), "R01", "N1", 8})
        Next
        wpc.Close()
        OD.deldir = dir & Path.DirectorySeparatorChar
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Using vnos As New Vnosur(frm.TABELABindingSource.Current, frm)
                vnos.Show()
                ' The import dialog (ShowDialog) as the user fills it: pay type, then Dodaj.
                Dim t As New Timer With {.Interval = 50}
                AddHandler t.Tick, Sub()
                                       ' Only visible dialogs with Dodaj enabled are filled.
                                       ' ToList takes the forms first, so a click that closes one
                                       ' does not disturb the loop.
                                       For Each p As VprenosProure In Application.OpenForms.OfType(Of VprenosProure).Where(Function(x) x.Visible AndAlso x.Dodaj.Enabled).ToList
                                           p.MASVP.Text = "R01"
                                           p.Dodaj.PerformClick()
                                       Next
                                   End Sub
                t.Start()
                ' The button is found by its text, and Single fails the test unless exactly one
                ' item carries it.
                Potrdi(Sub() vnos.TabelabindingNavigator.Items.Cast(Of ToolStripItem).Single(Function(g) g.Text = "Prenos ur iz delovnih nalogov").PerformClick())
                ' Disposed once the dialog has returned, so no further ticks reach later forms.
                t.Dispose()
                ' Mono leaves every window disabled when a dialog is disposed inside its ShowDialog.
                Assert.True(vnos.Enabled AndAlso frm.Enabled)
            End Using
        End Using
        ' One row per operation, order and day: 8 hours, one day, the pay type's percentage.
        Assert.Equal(2D, Vrednost("select count(*) from prometvp where delavec='A1' and datumo=@datumo and nalog='N1' and ur=8 and dni=1 and procent=100", Datumo))
    End Sub

    <Fact>
    Public Sub An_employee_chosen_in_the_range_is_calculated_alone()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            ' Zap0 narrows the calculation to B2.
            frm.Zap0.Text = "B2"
            Obracunaj(frm)
        End Using
        ' 160 × 5.00 = 800.00 for B2, and A1 gets no contribution or tax rows at all.
        Assert.Equal(800D, Vrednost("select vrednost from prometvp where delavec='B2' and vp='R01' and datumo=@datumo", Datumo))
        Assert.Equal(0D, Vrednost("select count(*) from prometp where delavec='A1'"))
    End Sub

    <Fact>
    Public Sub The_period_views_show_its_allowances_and_its_tax_and_contribution_lines()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Obracunaj(frm)
        End Using
        Using dodatki As New sifprometa(Datumo), dohodnina As New sifpopravekdoh(Datumo, "P")
            dodatki.Show()
            dohodnina.Show()
            ' One meal allowance for each of the two employees.
            Assert.Equal(2, dodatki.TABELABindingSource.Count)
            ' Three contributions and the tax for each of the two employees.
            Assert.Equal(8, dohodnina.TABELABindingSource.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Double_click_on_the_first_column_locks_and_after_a_yes_unlocks_the_period()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            ' A double click on the Zaklep cell as the window system sends it.
            Dim dvoklik = Sub() Klik(frm.DGtabela, 0, 0, dvojni:=True)
            dvoklik()
            ' The first double click locks without a question, while the second needs a yes and so
            ' runs through Potrdi.
            Assert.Equal("Z", frm.TABELABindingSource.Current("status"))
            Potrdi(dvoklik)
            Assert.Equal("", vbmir.Fnc(frm.TABELABindingSource.Current("status")))
        End Using
    End Sub

    <Fact>
    Public Sub Changing_the_period_date_moves_its_entries_to_the_new_date()
        Dim nov As New Date(2026, 2, 28)
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            frm.DGtabela.Focus()
            frm.DGtabela.CurrentCell = frm.DGtabela.Rows(0).Cells("dgcoldatumo")
            frm.DGtabela.BeginEdit(True)
            frm.DGtabela.EditingControl.Text = nov.ToString("d")
            ' Committing the new date goes through Potrdi, and both inserted rows must follow the
            ' period to the new date.
            Potrdi(Sub() frm.DGtabela.EndEdit())
        End Using
        Assert.Equal(0D, Vrednost("select count(*) from prometvp where datumo=@datumo", Datumo))
        Assert.Equal(2D, Vrednost("select count(*) from prometvp where datumo=@datumo", nov))
    End Sub

    <Fact>
    Public Sub The_toolbar_and_buttons_open_their_forms_for_the_period()
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            Dim odpre = Function(gumb As ToolStripItem, ime As String) As Boolean
                            Potrdi(Sub() gumb.PerformClick())
                            ' The opened form is found by type name and disposed, so the next
                            ' button is checked against the remaining open forms.
                            Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType.Name = ime)
                            If f IsNot Nothing Then f.Dispose()
                            Return f IsNot Nothing
                        End Function
            Assert.True(odpre(frm.ToolStripButtonDoh, "sifpopravekdoh"))
            Assert.True(odpre(frm.ToolStripButtonPromet, "sifprometa"))
            Assert.True(odpre(frm.ToolStripButtonDPZ, "Sifpokpregled"))
            Assert.True(odpre(frm.ToolStripButtonVzdrzevani, "sifprometvdc"))
            Assert.True(odpre(frm.delitevstrm, "sifdelstrm"))
            ' Vnosur and IzpisiOD are only checked here, and closed with the rest below.
            Potrdi(Sub() frm.GumbVnosplacil.PerformClick())
            Assert.True(Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType.Name = "Vnosur"))
            Potrdi(Sub() frm.Gumbizpisi.PerformClick())
            Assert.True(Application.OpenForms.Cast(Of Form).Any(Function(x) x.GetType.Name = "IzpisiOD"))
            ' ToList copies the open forms first, since disposing one removes it from
            ' Application.OpenForms during the loop.
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot frm).ToList
                f.Dispose()
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Enter_on_a_cell_moves_to_the_next_cell_of_its_row()
        ' An earlier locked period is added, so the grid holds more than one row.
        Vstavi("datumobr", "datumo,tip,opis,status", New Date(2025, 12, 31), "P", "PLAČA", "Z")
        Using frm As New OBRACUNI
            Potrdi(Sub() frm.Show())
            frm.DGtabela.Focus()
            Klik(frm.DGtabela, frm.dgcoltip.Index, 0)
            ' Enter must move right to dgcolopis on the same row, not down to the next row as a
            ' DataGridView does by default.
            Tipka(frm.DGtabela, Keys.Enter)
            Assert.Equal(New Drawing.Point(frm.dgcolopis.Index, 0), frm.DGtabela.CurrentCellAddress)
        End Using
    End Sub
End Class
