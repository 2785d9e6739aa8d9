''' <summary>
''' Calls the shared vbmir helpers directly and compares their results: rounding, conversion of
''' field values, word splitting, year-month-day differences, account checks, bank lookup, and grid
''' layout and export. Most tests need no database; the bank test points the shared WNDATA.ocnPART
''' at a private copy of PARTNER.MDB in a new temp folder, then closes and clears it in Finally. The
''' two grid tests build a throwaway Form with a DataGridView and show it before calling the helper,
''' and the export test finds its own file in the shared temp folder by a unique value.
''' </summary>
Public Class VbmirTests
    <Fact>
    Public Sub Round_takes_halves_away_from_zero()
        ' 2.675 as a Double is stored just below 2.675, so Math.Round gives 2.67, and by default
        ' it gives 2 for 2.5 and 0.12 for 0.125; vbmir.Round gives 2.68, 3 and 0.13, and −3 for
        ' −2.5.
        Assert.Equal(2.68D, vbmir.Round(2.675, 2))
        Assert.Equal(3D, vbmir.Round(2.5D, 0))
        Assert.Equal(-3D, vbmir.Round(-2.5, 0))
        Assert.Equal(0.13D, vbmir.Round(0.125D, 2))
    End Sub

    <Fact>
    Public Sub Field_values_of_DBNull_and_blanks()
        Assert.Equal(0D, vbmir.Fn(DBNull.Value))
        ' Text that is not a number reads as 0, like DBNull; Nothing and DBNull read as an empty
        ' string, and a blank string counts as empty while 0 does not.
        Assert.Equal(0D, vbmir.Fn("abc"))
        Assert.Equal(12.5D, vbmir.Fn(12.5))
        Assert.Equal("", vbmir.Fnc(DBNull.Value))
        Assert.Equal("", vbmir.Fnc(Nothing))
        Assert.False(vbmir.Fnb(DBNull.Value))
        Assert.True(vbmir.IsnullE("  "))
        Assert.False(vbmir.IsnullE(0))
    End Sub

    <Fact>
    Public Sub BESEDA_takes_words_until_the_list_is_empty()
        Dim s As String = " A1, B2  C3;D4 "
        Dim besede As New List(Of String)
        ' BESEDA must shorten s on each call, since the loop ends only when s is empty; commas,
        ' semicolons and runs of spaces all separate words, and outer blanks are dropped.
        Do While s <> ""
            besede.Add(vbmir.BESEDA(s))
        Loop
        Assert.Equal(New String() {"A1", "B2", "C3", "D4"}, besede.ToArray)
    End Sub

    <Fact>
    Public Sub YMD_Diff_across_month_ends_and_carries()
        Dim l As Integer = 0, m As Integer = 0, d As Integer = 0
        vbmir.YMD_Diff(#1/31/2023#, #3/1/2023#, l, m, d)
        Assert.Equal({0, 1, 1}, {l, m, d})
        ' YMD_Diff adds to the values passed in: 2020-01-15 to 2021-03-10 is 1 year, 1 month and
        ' 23 days, making 2, 12, 48, carried as 48 − 30 = 18 days and 12 months into a year, so 3,
        ' 1, 18.
        l = 1 : m = 11 : d = 25
        vbmir.YMD_Diff(#1/15/2020#, #3/10/2021#, l, m, d)
        Assert.Equal({3, 1, 18}, {l, m, d})
        ' A DBNull start leaves the sums as they were.
        vbmir.YMD_Diff(DBNull.Value, #3/10/2021#, l, m, d)
        Assert.Equal({3, 1, 18}, {l, m, d})
    End Sub

    <Fact>
    Public Sub Trkfun_good_and_bad_accounts()
        ' The account comes back as digits only, from either form; one wrong check digit, in the
        ' account or in the IBAN, gives an empty string.
        Assert.Equal("020100012345641", vbmir.Trkfun("02010-0012345641"))
        Assert.Equal("020100012345641", vbmir.Trkfun("SI56 0201 0001 2345 641"))
        Assert.Equal("", vbmir.Trkfun("02010-0012345642"))
        Assert.Equal("", vbmir.Trkfun("SI57 0201 0001 2345 641"))
        Assert.Equal("LJBASI2X", vbmir.Trkbic("SI56 0201 0001 2345 641"))
    End Sub

    <Fact>
    Public Sub Bank_of_an_account_from_table_banke_before_the_list()
        Dim dir As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, "vbmir_" & Guid.NewGuid.ToString("N"))).FullName
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ODMDB", "PARTNER.MDB"), Path.Combine(dir, "PARTNER.MDB"))
        Try
            ' The banke row goes into this copy only, so the template database beside the binaries
            ' stays unchanged.
            WNDATA.ocnPART = OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & Path.Combine(dir, "PARTNER.MDB"))
            WNDATA.INSERTDR(WNDATA.ocnPART, "banke", New String() {"sifra", "naziv", "bic"}, New Object() {"0201", "Testna banka", "TESTSI2X"})
            ' With a banke row for 0201, its name and BIC are returned; 03100 has no row and still
            ' gets a BIC.
            Assert.Equal("Testna banka", vbmir.TRkbanka("SI56 0201 0001 2345 641"))
            Assert.Equal("TESTSI2X", vbmir.Trkbic("02010-0012345641"))
            Assert.Equal("SKBASI2X", vbmir.Trkbic("03100-1000000000"))
        Finally
            WNDATA.ocnPART.Close()
            WNDATA.ocnPART = Nothing
            Directory.Delete(dir, True)
        End Try
    End Sub

    <Fact>
    Public Sub Shrani_then_Citaj_TABformo_restores_column_width()
        Using frm As New Form, grid As New DataGridView
            frm.Name = "VbmirTestForma"
            grid.Name = "DGtabela"
            grid.Columns.Add("sifra", "Šifra")
            grid.Columns.Add("naziv", "Naziv")
            frm.Controls.Add(grid)
            frm.Show()
            ' The width is changed after Show; saving and then reading back restores 123 over the
            ' 50 set in between.
            grid.Columns("sifra").Width = 123
            vbmir.Shrani_TABformo(frm, grid)
            grid.Columns("sifra").Width = 50
            vbmir.Citaj_TABformo(frm, grid, "", True)
            Assert.Equal(123, grid.Columns("sifra").Width)
        End Using
    End Sub
    <Fact>
    Public Sub TabelaVexcel_leaves_image_columns_out()
        Using frm As New Form, grid As New DataGridView
            ' The image column is left out entirely: the file has only the Naziv header and the
            ' row's value, both quoted.
            grid.Columns.Add(New DataGridViewImageColumn With {.Name = "zaklep", .HeaderText = "Z"})
            grid.Columns.Add("naziv", "Naziv")
            Dim naziv As String = Guid.NewGuid.ToString("N")
            grid.Rows.Add(New Drawing.Bitmap(1, 1), naziv)
            frm.Controls.Add(grid)
            frm.Show()
            Potrdi(Sub() vbmir.TabelaVexcel(grid))
            ' The temp folder is shared: the file is the one with this row.
            Dim csv As String = Directory.GetFiles(Path.GetTempPath, "Tabela_*.csv").Single(Function(d) File.ReadAllText(d).Contains(naziv))
            Assert.Equal({"""Naziv""", """" & naziv & """"}, File.ReadAllLines(csv))
            File.Delete(csv)
        End Using
    End Sub
End Class
