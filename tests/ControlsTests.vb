''' <summary>
''' Exercises the custom input controls on a real, shown form against a throwaway OLE DB database
''' held in the shared WNDATA.ocnod connection. Each test gets its data from Baza and places its
''' controls with Obrazec. It drives them by setting text and validating the form, then disposes the
''' form and calls Zapri in a Finally block. That way the connection is closed and the file removed
''' even when an assertion fails. Tests that look up codes must call Baza first, because those codes
''' exist only in the tables it creates.
''' </summary>
Public Class ControlsTests

    ' A form with the controls, shown on the test thread.
    Private Shared Function Obrazec(ParamArray kontrole() As Control) As Form
        Dim f As New Form
        Dim y As Integer = 0
        ' Controls are stacked 30 pixels apart from the top so none overlap. The extra TextBox
        ' most tests pass gives focus somewhere to go when the tested control is left.
        For Each k In kontrole
            k.Top = y : y += 30
            f.Controls.Add(k)
        Next
        f.Show()
        ' Pumping messages after Show lets handles and bindings settle before a test types into
        ' the controls.
        Application.DoEvents()
        Return f
    End Function

    ' A temporary database with a few employees, set as ocnod; deleted by the caller.
    Private Shared Function Baza() As String
        ' A GUID without dashes makes every call's file name unique, so tests never share a
        ' database file.
        Dim pot As String = Path.Combine(Path.GetTempPath(), "ctl_" & Guid.NewGuid.ToString("N") & ".mdb")
        File.WriteAllBytes(pot, {})
        ' The connection goes into the shared field, which Zapri later closes.
        WNDATA.ocnod = OleDb.Nov("OleDbConnection", "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & pot)
        WNDATA.CNexecute(WNDATA.ocnod, "CREATE TABLE sifzaposleni (oznaka TEXT(10) PRIMARY KEY, priimek TEXT(40), ime TEXT(40), aktiven BIT)")
        ' Every insert here leaves uporabnik empty; the ucTabela test fills it through its
        ' Updating handler.
        WNDATA.CNexecute(WNDATA.ocnod, "CREATE TABLE prijave (id INTEGER PRIMARY KEY AUTOINCREMENT, delavec TEXT(10), ur DECIMAL(18,4), uporabnik TEXT(64))")
        ' There are two active employees, 001 and 002, and both pass the dropdown's aktiven<>0
        ' filter.
        WNDATA.CNexecute(WNDATA.ocnod, "INSERT INTO sifzaposleni (oznaka, priimek, ime, aktiven) VALUES ('001', 'Novak', 'Janez', 1)")
        WNDATA.CNexecute(WNDATA.ocnod, "INSERT INTO sifzaposleni (oznaka, priimek, ime, aktiven) VALUES ('002', 'Kranjc', 'Ana', 1)")
        ' This is the one existing prijave row, 8 hours for 001, which the ucTabela test edits.
        WNDATA.CNexecute(WNDATA.ocnod, "INSERT INTO prijave (delavec, ur) VALUES ('001', 8)")
        Return pot
    End Function

    Private Shared Sub Zapri(pot As String)
        ' The connection is closed and disposed before File.Delete so the database file is
        ' released first. Clearing the field leaves no closed connection behind.
        WNDATA.ocnod.Close()
        WNDATA.ocnod.Dispose()
        WNDATA.ocnod = Nothing
        File.Delete(pot)
    End Sub

    Private Shared Function Zaposleni() As DGcombo
        ' SQLvalid's #Text# is filled with the typed code. A row found gives the label text,
        ' surname and first name joined by a space.
        Return New DGcombo With {.SQLcn = "OD",
            .SQLdropdown = "Select Oznaka,Priimek+' '+ Ime as Ime from sifzaposleni  where aktiven<>0 ",
            .SQLvalid = "Select Oznaka,priimek+' '+ime as Ime from sifzaposleni where oznaka = '#Text#'",
            .Width = 300}
    End Function

    ' Typing into the control's text box and leaving it.
    Private Shared Function Vnesi(c As Control, t As String) As Boolean
        ' Controls(0) is the control's own inner text box. ValidateChildren returns False when any
        ' child cancels validation, which is how the tests detect a refused entry.
        c.Controls(0).Text = t
        Return c.FindForm.ValidateChildren()
    End Function

    <Fact>
    Public Sub DGcombo_shows_the_name_found_by_SQLvalid_and_writes_the_bound_field()
        Dim pot = Baza()
        Dim c = Zaposleni()
        Dim f = Obrazec(c, New TextBox)
        Dim dt As New DataTable
        dt.Columns.Add("delavec")
        dt.Rows.Add(DBNull.Value)
        Try
            ' The row starts as DBNull, so any value in delavec afterwards was written by the
            ' control.
            WNDATA.Bind(c, New BindingSource(dt, ""), "delavec")
            Dim potrjeno As Integer = 0
            ' Counting Validated shows that one accepted entry raises it exactly once.
            AddHandler c.Validated, Sub() potrjeno += 1
            Assert.True(Vnesi(c, "002"))
            Assert.Equal("Kranjc Ana", c.lbltext)
            Assert.Equal(1, potrjeno)
            Assert.Equal("002", dt.Rows(0)("delavec"))
            ' SetText changes the code without going through ValidateChildren, yet still refreshes
            ' the label and writes the bound field.
            c.SetText = "001"
            Assert.Equal("Novak Janez", c.lbltext)
            Assert.Equal("001", dt.Rows(0)("delavec"))
        Finally
            f.Dispose()
            Zapri(pot)
        End Try
    End Sub

    <Fact>
    Public Sub DGcombo_refuses_an_unknown_code_unless_DovoliBrezValidacije()
        Dim pot = Baza()
        Dim c = Zaposleni()
        Dim f = Obrazec(c, New TextBox)
        Try
            ' 999 is not in sifzaposleni, so SQLvalid finds no row and validation is cancelled.
            Assert.False(Vnesi(c, "999"))
            c.DovoliBrezValidacije = True
            ' With DovoliBrezValidacije the unknown code passes, but with no row found the label
            ' stays empty.
            Assert.True(Vnesi(c, "999"))
            Assert.Equal("", c.lbltext)
        Finally
            f.Dispose()
            Zapri(pot)
        End Try
    End Sub

    <Fact>
    Public Sub DGcombo_takes_an_empty_code_where_DovoliPrazno_or_not_ValidirajPrazno()
        Dim pot = Baza()
        Dim c = Zaposleni()
        Dim f = Obrazec(c, New TextBox)
        Try
            Assert.True(Vnesi(c, "001"))
            ' By default an empty code is accepted and clears the label that 001 had set.
            Assert.True(Vnesi(c, ""))
            Assert.Equal("", c.lbltext)
            c.DovoliPrazno = False
            Assert.False(Vnesi(c, ""))
            ' With ValidirajPrazno off the empty code passes even though DovoliPrazno is still
            ' False, so the empty check is skipped altogether.
            c.ValidirajPrazno = False
            Assert.True(Vnesi(c, ""))
        Finally
            f.Dispose()
            Zapri(pot)
        End Try
    End Sub

    <Fact>
    Public Sub UCdate_is_empty_or_a_date_in_range_and_writes_the_bound_field()
        Dim dt As New DataTable
        dt.Columns.Add("datum", GetType(Date))
        dt.Rows.Add(DBNull.Value)
        Dim d As New UCdate
        Dim f = Obrazec(d, New TextBox)
        Try
            WNDATA.Bind(d, New BindingSource(dt, ""), "datum")
            ' A DBNull field shows as Nothing and an empty text.
            Assert.Null(d.Value)
            Assert.Equal("", d.Text)
            ' The text is read day first, then month, then year.
            Assert.True(Vnesi(d, "1.3.2024"))
            Assert.Equal(New Date(2024, 3, 1), d.Value)
            Assert.Equal(New Date(2024, 3, 1), dt.Rows(0)("datum"))
            ' A year of 1800 is refused as out of range, and text that is no date at all is
            ' refused too.
            Assert.False(Vnesi(d, "1.3.1800"))
            Assert.False(Vnesi(d, "ni datum"))
            ' Clearing the text is accepted and writes DBNull back rather than a default date.
            Assert.True(Vnesi(d, ""))
            Assert.Null(d.Value)
            Assert.True(IsDBNull(dt.Rows(0)("datum")))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NumericTextbox_reads_slovenian_numbers()
        Dim n As New NumericTextbox
        Dim f = Obrazec(n, New TextBox)
        Try
            ' A dot groups thousands and a comma marks decimals. After validation the number is
            ' shown again in that same form.
            n.Text = "1.234,56"
            Assert.True(f.ValidateChildren())
            Assert.Equal(1234.56D, n.Value)
            Assert.Equal("1.234,56", n.Text)
            ' A refused entry leaves Value at the last accepted number, 1234.56.
            n.Text = "12a"
            Assert.False(f.ValidateChildren())
            Assert.Equal(1234.56D, n.Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub DGcomboColumn_edit_fills_the_name_column_and_refuses_unknown_codes()
        Dim pot = Baza()
        Dim dt As New DataTable
        dt.Columns.Add("delavec")
        dt.Columns.Add("naziv")
        dt.Rows.Add("001", "Novak Janez")
        Dim g As New DataGridView With {.AutoGenerateColumns = False, .Width = 400}
        ' TDgcol names the grid column that receives the name SQLvalid returns; here that is
        ' dgcolnaziv, bound to naziv.
        Dim col As New DGcomboColumn With {.Name = "dgcoldelavec", .DataPropertyName = "delavec", .SQLcn = "OD", .TDgcol = "dgcolnaziv",
            .SQLvalid = "Select Oznaka, priimek+' '+ime as Ime from sifzaposleni where oznaka='#Text#'"}
        g.Columns.Add(col)
        g.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "dgcolnaziv", .DataPropertyName = "naziv"})
        Dim f = Obrazec(g)
        Try
            ' AutoGenerateColumns is off, so only the two defined columns show. DoEvents lets the
            ' binding finish before a cell is made current.
            g.DataSource = dt
            Application.DoEvents()
            g.CurrentCell = g(0, 0)
            Assert.True(g.BeginEdit(True))
            g.EditingControl.Text = "002"
            ' A known code commits to delavec and fills naziv in the same row.
            Assert.True(g.EndEdit())
            Assert.Equal("002", dt.Rows(0)("delavec"))
            Assert.Equal("Kranjc Ana", g(1, 0).Value)
            Assert.True(g.BeginEdit(True))
            g.EditingControl.Text = "999"
            ' An unknown code makes EndEdit fail and keeps the cell in edit mode.
            Assert.False(g.EndEdit())
            Assert.True(g.IsCurrentCellInEditMode)
        Finally
            f.Dispose()
            Zapri(pot)
        End Try
    End Sub

    <Fact>
    Public Sub ucTabela_loads_edits_and_saves_a_row_raising_Updating()
        Dim pot = Baza()
        Dim t As New ucTabela With {.SQLcn = "OD", .Width = 400}
        t.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "dgcoldelavec", .DataPropertyName = "delavec"})
        t.Columns.Add(New DataGridViewTextBoxColumn With {.Name = "dgcolur", .DataPropertyName = "ur"})
        Dim f = Obrazec(t, New TextBox)
        Try
            t.Focus()
            Dim novi As New List(Of Boolean)
            ' Updating receives whether the saved row is new. The handler records that flag and
            ' stamps uporabnik, which is then stored with the row.
            AddHandler t.Updating, Sub(j)
                                       novi.Add(j)
                                       t.BS.Current("uporabnik") = "test"
                                   End Sub
            t.Odprids("select * from prijave", "select * from prijave", False)
            Assert.Equal(1, t.BS.Count)
            t.CurrentCell = t(1, 0)
            t.BeginEdit(True)
            t.EditingControl.Text = "6"
            t.EndEdit()
            ' Moving focus to the form's text box and pumping messages makes the grid save the
            ' edited row, which is then checked in the database itself.
            f.Controls(1).Focus()
            Application.DoEvents()
            Assert.Equal(6D, vbmir.Fn(WNDATA.getdt(WNDATA.ocnod, "select ur from prijave").Rows(0)("ur")))
            ' The navigator needs only a button named AddNewItem; once it is set through SETBN,
            ' clicking that button adds a row to BS.
            Dim bn As New BindingNavigator(False)
            bn.Items.Add(New ToolStripButton With {.Name = "AddNewItem"})
            t.SETBN = bn
            bn.Items("AddNewItem").PerformClick()
            Assert.Equal(2, t.BS.Count)
            t.BS.Current("delavec") = "002"
            t.sqlupdate()
            ' The sequence False then True shows the edit was saved as an existing row and the
            ' sqlupdate call saved the added one as new.
            Assert.Equal(New Boolean() {False, True}, novi.ToArray)
            Dim dt As DataTable = WNDATA.getdt(WNDATA.ocnod, "select delavec, ur, uporabnik from prijave order by id")
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal(6D, vbmir.Fn(dt.Rows(0)("ur")))
            Assert.Equal("test", dt.Rows(0)("uporabnik"))
            Assert.Equal("002", dt.Rows(1)("delavec"))
        Finally
            f.Dispose()
            Zapri(pot)
        End Try
    End Sub
End Class
