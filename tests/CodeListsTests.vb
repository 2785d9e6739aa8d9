''' <summary>
''' The code-list forms (sif*, VprenosSIF, FrmSpremembaOznake) through their own handlers, on temp
''' copies of OD.MDB and its change log. Message boxes the handlers ask are answered in turn.
''' </summary>
Public Class CodeListsTests
    Inherits Baze
    ''' <summary>
    ''' Button texts waiting to be clicked, oldest first. Odgovori adds them and ura_Tick takes
    ''' them, one per tick, so the order of Odgovori calls must match the order in which a handler
    ''' raises its boxes. An answer stays queued until some open form shows a button with that text.
    ''' The registration test checks that the count is back to 0, which shows its OK was used.
    ''' </summary>
    Private vrsta As New Queue(Of String)
    ''' <summary>
    ''' Tick and Interval make this a Windows Forms timer, so its ticks run on the UI thread while a
    ''' handler waits on a modal box. That lets a queued answer reach the box the handler is blocked
    ''' on, with no second thread.
    ''' </summary>
    Private WithEvents ura As New Timer With {.Interval = 50}

    Public Sub New()
        ' The base class is given the database and its change-log file. The class summary says the
        ' tests run on temp copies of these, so each test's inserts and the form's saves stay out
        ' of the shipped files.
        MyBase.New(True, "OD.MDB", "OD_log.mdb")
        ' A value in shared static state that every form shown in the test will see. It is set
        ' before any form is created.
        vbmir.M_nivo = "01"
        ' Started once per test-class instance. xUnit builds a new instance for each test, so each
        ' test gets its own queue and timer.
        ura.Start()
    End Sub

    Public Overrides Sub Dispose()
        ' The timer goes first, so no tick can click into forms while the base class is tearing
        ' down the database copies.
        ura.Dispose()
        MyBase.Dispose()
    End Sub

    ''' <summary>Clicks the button with the next queued text on an open message box.</summary>
    Private Sub ura_Tick(sender As Object, e As EventArgs) Handles ura.Tick
        ' With nothing queued, the tick does nothing, so the timer can run for the whole test at
        ' no cost.
        If vrsta.Count = 0 Then Exit Sub
        ' Every open form is searched, in no chosen order, for a button labelled with the oldest
        ' queued text. The first form that has one gets the click.
        For Each f As Form In Application.OpenForms
            ' Peek, not Dequeue: if no form has the button yet, the answer stays at the head of
            ' the queue for the next tick.
            Dim b As Button = Gumb(f, vrsta.Peek)
            If b IsNot Nothing Then
                ' The answer is removed before the click. A click that closes one box can lead
                ' straight to the next box, and the next tick must then see the next answer.
                vrsta.Dequeue()
                b.PerformClick()
                ' Only one click per tick, so two boxes in a row take two ticks, one answer each.
                Exit Sub
            End If
        Next
    End Sub

    ''' <summary>
    ''' Queues answers in the order given. The reset test splits "Yes|OK" into two calls' worth: Yes
    ''' for the first box and OK for the next.
    ''' </summary>
    Private Sub Odgovori(ParamArray gumbi() As String)
        For Each g In gumbi
            vrsta.Enqueue(g)
        Next
    End Sub

    Private Shared Function Dnevnik(tabela As String, dogodek As String) As Integer
        ' Counts the change-log rows in the log database (ocnODlog) for one table name and one
        ' event name. Both are pasted into the SQL as quoted text. The caller passes the name as
        ' the form logs it, which can differ in case from the table: sifdodatki's rows are counted
        ' under "DODATKI".
        Return CInt(Vrednost(WNDATA.ocnODlog, "select count(*) from dblog where tabela='" & tabela & "' and dogodek='" & dogodek & "'"))
    End Function

    ''' <summary>
    ''' Shows the form at one size, whatever layout an earlier run kept (Citaj_TABformo), so that
    ''' every toolbar button is on the bar and can be pressed.
    ''' </summary>
    Private Shared Function Prikazi(Of T As Form)(frm As T) As T
        ' Show comes first, so the form's load code has run before its state and size are set.
        frm.Show()
        ' Normal is set first, so the bounds set next are the window's real size and not only the
        ' size it would restore to.
        frm.WindowState = FormWindowState.Normal
        frm.Bounds = New System.Drawing.Rectangle(0, 0, 1200, 700)
        ' Lets the resize and any queued load messages run before the test reaches into the form's
        ' controls.
        Application.DoEvents()
        Return frm
    End Function

    ''' <summary>The two columns of each row the query gives on OD.MDB, as "a|b c|d".</summary>
    Private Shared Function Pari(sql As String) As String
        ' Each row becomes "first|second", and rows are joined by one space. The & operator
        ' converts with the current culture, which is why later tests expect a decimal comma, as
        ' in "1|1 2|0,5 3|1". The row order is whatever the SQL's ORDER BY gives.
        Return String.Join(" ", WNDATA.getdt(WNDATA.ocnod, sql).Rows.Cast(Of DataRow).Select(Function(r) r(0) & "|" & r(1)))
    End Function

    ''' <summary>A right click on the list's cell, then Filter from its menu: the key column of the rows left.</summary>
    Private Shared Function Filter(frm As Form, stolpec As Integer, vrstica As Integer, kljuc As String) As String()
        ' The True argument gives the right click that opens the filter menu on the cell at column
        ' stolpec, row vrstica.
        Klik(Clan(frm, "DGtabela"), stolpec, vrstica, True)
        ' Filtering uses the text the menu took from that cell when it opened.
        CType(Clan(frm, "FilterToolStripMenuItem"), ToolStripMenuItem).PerformClick()
        ' The context menu is disposed so it doesn't stay open over later steps of the test.
        CType(Clan(frm, "Filtermenu"), ContextMenuStrip).Dispose()
        ' Reads the binding source after filtering, so only the rows the filter left are listed.
        ' Each row's kljuc value is converted to text, so numeric keys come back as strings too.
        Return CType(Clan(frm, "TABELABindingSource"), BindingSource).Cast(Of DataRowView).Select(Function(v) CStr(v(kljuc))).ToArray
    End Function

    Private Shared Function Pokazi(ime As String) As Form
        ' The type is looked up by full name in the assembly that defines INIAccess. The
        ' throwOnError argument is True, so a form name that doesn't match fails the test at once
        ' instead of giving Nothing. The form is built with its parameterless constructor.
        Return Prikazi(CType(Activator.CreateInstance(GetType(INIAccess).Assembly.GetType("CYTELIO." & ime, True)), Form))
    End Function

    <Theory>
    <InlineData("sifdodatki", "dodatki", "sifra", "T1", "naziv", "DODATKI")>
    <InlineData("sifdohodnine", "doh", "sifra", "T1", "naziv", "doh")>
    <InlineData("sifprispevki", "prisp", "sifra", "T1", "naziv", "PRISP")>
    <InlineData("sifolajsave", "olajsave", "sifra", "T1", "opis", "olajsave")>
    <InlineData("siflestvica", "davek", "zg_meja", "99999", "procent", "davek")>
    <InlineData("sifminulo", "lestvica", "let", "77", "min_delo", "lestvica")>
    <InlineData("sifrelacije", "relacije", "relacija", "T1", "opis", "Relacije")>
    <InlineData("sifrazredi", "razredi", "razred", "T1", "opis", "Razredi")>
    <InlineData("sifSPprisp", "zasprisp", "sifra", "T1", "naziv", "zasprisp")>
    <InlineData("Sifvp", "vp", "sifra", "T1", "naziv", "VP")>
    <InlineData("sifREK2prisp", "prisprek", "sifra", "T1", "naziv", "prisprek")>
    <InlineData("sifosnvsebina", "sk_osnov", "vp", "T1", "sifra", "sk_osnov")>
    <InlineData("sifskprisp", "sk_prisp", "sifra_p", "T1", "sifra", "sk_prisp")>
    Public Sub Code_list_rows_added_changed_and_deleted_are_saved_with_the_change_log(forma As String, tabela As String, kljuc As String, sifra As String, polje As String, log As String)
        ' Only procent and min_delo are numeric here, so siflestvica and sifminulo use numbers
        ' (key 99999 or 77, values 1 and 2). Every other list uses text ("T0", "T1", "Ab", "Cd").
        Dim besedilo As Boolean = Not {"procent", "min_delo"}.Contains(polje)
        ' The WHERE part is reused by the checks below, for example " from dodatki where
        ' sifra='T1'" or, unquoted, " from davek where zg_meja=99999".
        Dim pogoj As String = " from " & tabela & " where " & kljuc & "=" & If(besedilo, "'" & sifra & "'", sifra)
        ' One row there already, shown first.
        WNDATA.INSERTDR(WNDATA.ocnod, tabela, {kljuc}, {If(besedilo, "T0", "1")})
        ' Using disposes the form even when an assertion fails part-way.
        Using frm = Pokazi(forma)
            ' ucTabela grids that load their table (DA) keep their own binding source and save themselves.
            Dim o As Object = If(TypeOf Clan(frm, "DGtabela") Is ucTabela AndAlso Clan(frm, "DGtabela").DA IsNot Nothing, Clan(frm, "DGtabela"), frm)
            ' o is typed Object, so o.BS here and o.sqlupdate below are bound at run time to
            ' whichever of grid or form was chosen.
            Dim bs As BindingSource = If(o Is frm, Clan(frm, "TABELABindingSource"), o.BS)
            Dim grid As DataGridView = Clan(frm, "DGtabela")
            ' The key column is found by its bound property name, ignoring case, because kljuc's
            ' case need not match the column's. If no column matches, First throws.
            Dim stolpec = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) String.Equals(c.DataPropertyName, kljuc, StringComparison.OrdinalIgnoreCase))
            ' The row inserted before opening must be the grid's first row, shown with its key.
            Assert.Equal(If(besedilo, "T0", "1"), grid(stolpec.Index, 0).Value.ToString)
            ' The row is added through the binding source, not the grid, so no cell editing is
            ' involved. EndEdit commits it into the table before sqlupdate saves it.
            Dim drv As DataRowView = bs.AddNew()
            drv(kljuc) = sifra
            drv(polje) = If(besedilo, "Ab", "1")
            drv.EndEdit()
            o.sqlupdate()
            ' The insert is saved as exactly one row with the new key.
            Assert.Equal(1, Stevilo("select count(*)" & pogoj))
            drv(polje) = If(besedilo, "Cd", "2")
            drv.EndEdit()
            o.sqlupdate()
            ' The second sqlupdate has to write the changed field of the row already saved, not
            ' insert it again.
            Assert.Equal(If(besedilo, "Cd", "2"), CStr(Vrednost(WNDATA.ocnod, "select " & polje & pogoj)))
            ' Exactly one Update entry after one insert and one change, so the first save is not
            ' logged as an update.
            Assert.Equal(1, Dnevnik(log, "Update"))
            ' On the first row: Mono's CancelEdit, which two forms call first, moves to it.
            grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
            ' Queued before the click, because the delete asks for confirmation and blocks until
            ' the timer answers Yes.
            Odgovori("Yes")
            CType(Clan(frm, "DeleteItem"), ToolStripButton).PerformClick()
            ' After the delete, one row of the two is left in the table, and one Delete entry is
            ' in the log.
            Assert.Equal(1, Stevilo("select count(*) from " & tabela))
            Assert.Equal(1, Dnevnik(log, "Delete"))
        End Using
    End Sub

    ''' <summary>Types into the grid's cell of the column bound to polje (the next cell move ends it).</summary>
    Friend Shared Sub Vpisi(grid As DataGridView, polje As String, vrednost As String)
        ' Found by bound name, ignoring case, as in the first test. A name with no column throws
        ' here.
        Dim stolpec = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) String.Equals(c.DataPropertyName, polje, StringComparison.OrdinalIgnoreCase))
        ' The row stays the current one; only the column changes. Moving off the cell being edited
        ' commits that cell first.
        grid.CurrentCell = grid(stolpec.Index, grid.CurrentCellAddress.Y)
        ' BeginEdit(True) selects the cell's text, so setting the editor's text replaces it.
        grid.BeginEdit(True)
        ' The value sits only in the editor. It reaches the row when the current cell moves, Dodaj
        ' is clicked again, or the form closes.
        grid.EditingControl.Text = vrednost
    End Sub

    ''' <summary>Shows the form and types two rows (11, then 22, into both kljuc and polje) after Dodaj.</summary>
    ''' <summary>The nine first-commit lists: form, table, key and a second column.</summary>
    Public Shared ReadOnly Property Seznami As Object()() = {
        New Object() {"sifdodatki", "dodatki", "sifra", "naziv"}, New Object() {"sifdohodnine", "doh", "sifra", "naziv"},
        New Object() {"sifprispevki", "prisp", "sifra", "naziv"}, New Object() {"sifolajsave", "olajsave", "sifra", "opis"},
        New Object() {"siflestvica", "davek", "zg_meja", "procent"}, New Object() {"sifminulo", "lestvica", "let", "min_delo"},
        New Object() {"sifrelacije", "relacije", "relacija", "opis"}, New Object() {"sifrazredi", "razredi", "razred", "opis"},
        New Object() {"Sifvp", "vp", "sifra", "naziv"}}

    Private Shared Function DvaZapisa(forma As String, kljuc As String, polje As String) As Form
        ' Used by tests that start from an empty table, since none of them insert rows first.
        Dim frm = Pokazi(forma)
        Dim grid As DataGridView = Clan(frm, "DGtabela")
        ' The grid gets focus before Dodaj, as it would for a user typing into it.
        grid.Focus()
        For Each v In {"11", "22"}
            ' Each pass adds a row and types into it, so after the loop the second row's last
            ' value is still in the editor.
            CType(Clan(frm, "AddNewItem"), ToolStripButton).PerformClick()
            Vpisi(grid, kljuc, v)
            ' Typing polje moves off the kljuc cell, which commits the key. The key and field get
            ' the same text, so the checks can test polje=kljuc.
            Vpisi(grid, polje, v)
        Next
        Return frm
    End Function

    <Theory>
    <MemberData(NameOf(Seznami))>
    Public Sub Rows_typed_into_the_grid_after_Dodaj_are_saved_from_an_empty_list(forma As String, tabela As String, kljuc As String, polje As String)
        Dim frm = DvaZapisa(forma, kljuc, polje)
        ' Leaving the grid ends the row typed last; the form saves both.
        frm.Close()
        ' Both rows must be saved whole, with key and field matching: 11/11 and 22/22.
        Assert.Equal(2, Stevilo("select count(*) from " & tabela & " where " & kljuc & " in ('11','22') and " & polje & "=" & kljuc))
    End Sub

    <Theory>
    <MemberData(NameOf(Seznami))>
    Public Sub Rows_added_with_Dodaj_are_saved_when_the_first_row_is_clicked(forma As String, tabela As String, kljuc As String, polje As String)
        Dim frm = DvaZapisa(forma, kljuc, polje)
        Dim grid As DataGridView = Clan(frm, "DGtabela")
        ' Moving to the first row ends the row still being edited. That move alone, with no close,
        ' is what has to save both rows.
        grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Assert.Equal(2, Stevilo("select count(*) from " & tabela & " where " & kljuc & " in ('11','22') and " & polje & "=" & kljuc))
        ' Exactly two rows remain in the grid, so the move added no further row.
        Assert.Equal(2, grid.Rows.Count)
        frm.Close()
    End Sub

    <Fact>
    Public Sub A_row_added_with_Dodaj_is_saved_when_another_window_is_chosen()
        Dim frm = Prikazi(New sifdodatki)
        frm.DGtabela.Focus()
        frm.AddNewItem.PerformClick()
        Vpisi(frm.DGtabela, "sifra", "11")
        Vpisi(frm.DGtabela, "naziv", "Malica")
        ' Deactivation can't be caused by choosing another window in a test, so the form's
        ' protected OnDeactivate is called by reflection. NonPublic finds the protected method
        ' even where sifdodatki only inherits it.
        frm.GetType.GetMethod("OnDeactivate", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(frm, {EventArgs.Empty})
        ' The row typed last, with its name still in the editor, is saved by the deactivation
        ' alone.
        Assert.Equal(1, Stevilo("select count(*) from dodatki where sifra='11' and naziv='Malica'"))
        frm.Close()
    End Sub

    <Fact>
    Public Sub A_duplicate_key_in_a_new_row_is_refused_on_a_click_and_can_be_corrected()
        ' An existing row with key D1, so the new row's D1 clashes with it.
        WNDATA.INSERTDR(WNDATA.ocnod, "dodatki", {"sifra", "naziv"}, {"D1", "Prvi"})
        Dim frm = Prikazi(New sifdodatki)
        Dim grid = frm.DGtabela
        grid.Focus()
        frm.AddNewItem.PerformClick()
        Vpisi(grid, "sifra", "D1")
        ' A mouse click on the first row: the window hands it to the grid's OnMouseDown.
        Dim celica = grid.GetCellDisplayRectangle(1, 0, False)
        ' A left mouse-down sent straight to the grid's protected OnMouseDown, the way a real
        ' click into that cell arrives.
        Dim klik = Sub() grid.GetType.GetMethod("OnMouseDown", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(grid, {New MouseEventArgs(MouseButtons.Left, 1, celica.X + 5, celica.Y + 5, 0)})
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila)
            ' The first click is refused. The editor must still be open, or the next line would
            ' fail on a null EditingControl.
            klik()
            grid.EditingControl.Text = "D2"
            ' The second click, with D2 in the editor, is accepted.
            klik()
            frm.Close()
        End Using
        ' Exactly one message was collected: the first click's refusal. The corrected click and
        ' the close show none.
        Assert.Equal({"Takšna šifra že obstaja!"}, sporocila)
        ' D1 and D2 both in the table: the corrected row was saved on close.
        Assert.Equal(2, Stevilo("select count(*) from dodatki where sifra in ('D1','D2')"))
    End Sub

    <Fact>
    Public Sub A_new_row_with_a_name_and_no_key_gets_the_forms_message()
        ' One existing row, so row 0 can be clicked while the new, key-less row is being edited.
        WNDATA.INSERTDR(WNDATA.ocnod, "dodatki", {"sifra"}, {"D1"})
        Dim frm = Prikazi(New sifdodatki)
        frm.DGtabela.Focus()
        frm.AddNewItem.PerformClick()
        Vpisi(frm.DGtabela, "naziv", "Brez")
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila)
            ' Moving to the first row is what checks the new row. It must give the message once.
            frm.DGtabela.CurrentCell = frm.DGtabela(1, 0)
            Assert.Equal({"Šifra ne sme biti prazna!"}, sporocila)
            ' Two items in the binding source: the refused row is kept for correction, not
            ' dropped.
            Assert.Equal(2, frm.TABELABindingSource.Count)
            ' The form is disposed inside the Using, while sporocila is still being filled.
            frm.Dispose()
        End Using
    End Sub

    <Theory>
    <InlineData("sifdrzave", "drzave")>
    <InlineData("sifdodatki", "dodatki")>
    Public Sub A_row_deleted_while_its_cell_is_edited_leaves_no_editor_and_the_window_closes(forma As String, tabela As String)
        For Each v In {"11", "22"}
            ' Two rows, so deleting the second leaves one.
            WNDATA.INSERTDR(WNDATA.ocnod, tabela, {"sifra"}, {v})
        Next
        Dim frm = Pokazi(forma)
        Dim grid As DataGridView = Clan(frm, "DGtabela")
        grid.Focus()
        ' Column 1 of the second row is put in edit before the delete.
        grid.CurrentCell = grid(1, 1)
        grid.BeginEdit(True)
        ' Answers the confirmation the delete asks for.
        Odgovori("Yes")
        CType(Clan(frm, "DeleteItem"), ToolStripButton).PerformClick()
        ' The delete must close the editor it removed the row under.
        Assert.Null(grid.EditingControl)
        ' Moving to the remaining row must not bring the deleted row back or start a new one.
        grid.CurrentCell = grid(1, 0)
        frm.Close()
        ' The close has to go through, not be held up by a leftover edit.
        Assert.True(frm.IsDisposed)
        Assert.Equal(1, Stevilo("select count(*) from " & tabela))
    End Sub

    <Fact>
    Public Sub Brisi_after_a_refused_key_gives_the_message_and_the_key_can_be_corrected()
        ' An existing D1, so typing D1 again is refused.
        WNDATA.INSERTDR(WNDATA.ocnod, "dodatki", {"sifra"}, {"D1"})
        Dim frm = Prikazi(New sifdodatki)
        frm.DGtabela.Focus()
        frm.AddNewItem.PerformClick()
        Vpisi(frm.DGtabela, "sifra", "D1")
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila)
            ' No Yes is queued: Brisi is expected to stop at the key message rather than reach a
            ' delete confirmation.
            frm.DeleteItem.PerformClick()
            Assert.Equal({"Takšna šifra že obstaja!"}, sporocila)
            ' The editor is still open after the refusal, so the key can be typed over.
            frm.DGtabela.EditingControl.Text = "D2"
            frm.Close()
        End Using
        ' The closing saves the corrected D2 next to D1.
        Assert.Equal(2, Stevilo("select count(*) from dodatki where sifra in ('D1','D2')"))
    End Sub

    <Theory>
    <MemberData(NameOf(Seznami))>
    <InlineData("sifdrzave", "drzave", "sifra", "ime_drzave")>
    Public Sub A_new_row_deleted_with_Brisi_is_not_saved(forma As String, tabela As String, kljuc As String, polje As String)
        ' Starts from an empty table with two typed rows, the second still in edit.
        Dim frm = DvaZapisa(forma, kljuc, polje)
        Dim grid As DataGridView = Clan(frm, "DGtabela")
        Odgovori("Yes")
        ' Deletes the current row, which is the one typed second.
        CType(Clan(frm, "DeleteItem"), ToolStripButton).PerformClick()
        ' Moving to the first row saves the row that remains.
        grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        frm.Close()
        ' Only one row reaches the table, so the deleted new row was never saved.
        Assert.Equal(1, Stevilo("select count(*) from " & tabela))
    End Sub

    <Theory>
    <InlineData("sifdodatki", "dodatki", "sifra")>
    <InlineData("sifdohodnine", "doh", "sifra")>
    <InlineData("sifprispevki", "prisp", "sifra")>
    <InlineData("sifolajsave", "olajsave", "sifra")>
    <InlineData("siflestvica", "davek", "zg_meja")>
    <InlineData("sifminulo", "lestvica", "let")>
    <InlineData("sifrelacije", "relacije", "relacija")>
    <InlineData("sifrazredi", "razredi", "razred")>
    <InlineData("Sifvp", "vp", "sifra")>
    <InlineData("sifREK2prisp", "prisprek", "sifra")>
    Public Sub Deleting_the_last_row_then_clicking_the_first_adds_nothing(forma As String, tabela As String, kljuc As String)
        For Each v In {"11", "22"}
            ' Two rows keyed 11 and 22, in each list's key column.
            WNDATA.INSERTDR(WNDATA.ocnod, tabela, {kljuc}, {v})
        Next
        Dim frm = Pokazi(forma)
        Dim grid As DataGridView = Clan(frm, "DGtabela")
        ' The second, last row is made current and then deleted.
        grid.CurrentCell = grid.Rows(1).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Odgovori("Yes")
        CType(Clan(frm, "DeleteItem"), ToolStripButton).PerformClick()
        ' Clicking the first row after the delete must not create a row in the deleted one's
        ' place.
        grid.CurrentCell = grid.Rows(0).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        frm.Close()
        Assert.True(frm.IsDisposed)
        ' One row left: nothing was added and the delete held.
        Assert.Equal(1, Stevilo("select count(*) from " & tabela))
    End Sub

    <Theory>
    <InlineData("sifprispevki", "ToolStripButtonPonastavi", "Yes|OK", "prisp", "sifra", "select procent from prisp where sifra='02'", "15.5", "prisp")>
    <InlineData("sifolajsave", "ToolStripButtonPaste", "OK", "olajsave", "sifra", "select znesek from olajsave where sifra='D6'", "1769.3", "olajsave")>
    <InlineData("siflestvica", "ToolStripButtonPaste", "", "davek", "zg_meja", "select zg_meja from davek where procent=50", "99999999", "davek")>
    <InlineData("sifminulo", "ToolStripButtonPonastavi", "Yes", "lestvica", "let", "select min_delo from lestvica where let=30", "15", "lestvica")>
    Public Sub Resets_replace_the_list_and_log_the_old_rows(forma As String, gumb As String, odgovor As String, tabela As String, kljuc As String, sql As String, pricakovano As String, log As String)
        ' A row keyed ZZ, or 999 for numeric keys, that the reset's content doesn't hold. Its
        ' absence afterwards shows the list was replaced, not merged.
        WNDATA.INSERTDR(WNDATA.ocnod, tabela, {kljuc}, {If(kljuc = "sifra", "ZZ", "999")})
        Using frm = Pokazi(forma)
            ' An empty answer string queues nothing. "Yes|OK" queues two answers, in order.
            If odgovor > "" Then Odgovori(odgovor.Split("|"c))
            CType(Clan(frm, gumb), ToolStripButton).PerformClick()
            ' The expected value is parsed with the invariant culture, so "15.5" reads the same
            ' under the comma-decimal culture the tests run in.
            Assert.Equal(Decimal.Parse(pricakovano, Globalization.CultureInfo.InvariantCulture), CDec(Vrednost(WNDATA.ocnod, sql)))
            ' The planted row is gone after the reset.
            Assert.Equal(0, Stevilo("select count(*) from " & tabela & " where " & kljuc & If(kljuc = "sifra", "='ZZ'", "=999")))
            ' The form shows as many rows as the table now holds, so it reloaded after replacing
            ' the list.
            Assert.Equal(Stevilo("select count(*) from " & tabela), CType(Clan(frm, "TABELABindingSource"), BindingSource).Count)
            ' Every case here passes a log name, so each reset must leave a single Delete entry
            ' for the old rows.
            If log > "" Then Assert.Equal(1, Dnevnik(log, "Delete"))
        End Using
    End Sub

    <Fact>
    Public Sub Daily_amounts_of_travel_relations_are_the_monthly_amount_over_the_days()
        ' Monthly amounts 300 and 100 over 30 days give the daily amounts checked below.
        WNDATA.INSERTDR(WNDATA.ocnod, "relacije", {"relacija", "znesekmes"}, {"R1", 300})
        WNDATA.INSERTDR(WNDATA.ocnod, "relacije", {"relacija", "znesekmes"}, {"R2", 100})
        Using frm = Prikazi(New sifrelacije)
            frm.mdni.Value = 30
            ' Yes confirms the calculation, and OK closes the message that follows it.
            Odgovori("Yes", "OK")
            frm.ButtonIzracunajDnevno.PerformClick()
            ' 300 / 30 = 10.
            Assert.Equal(10D, CDec(Vrednost(WNDATA.ocnod, "select znesekdan from relacije where relacija='R1'")))
            ' 100 / 30 = 3.333…, kept to two decimals as 3.33.
            Assert.Equal(3.33D, CDec(Vrednost(WNDATA.ocnod, "select znesekdan from relacije where relacija='R2'")))
            ' One Update entry for each of the two rows changed.
            Assert.Equal(2, Dnevnik("Relacije", "Update"))
        End Using
    End Sub

    <Fact>
    Public Sub Pay_grades_recalculate_from_grade_0_and_into_hourly_rates_and_base_pay()
        ' Grade 0 carries the base value 1000 with factor 1.
        WNDATA.INSERTDR(WNDATA.ocnod, "razredi", {"razred", "faktor", "vrednost"}, {"0", 1, 1000})
        ' Grade 5, factor 1.25, value 0 until recalculated.
        WNDATA.INSERTDR(WNDATA.ocnod, "razredi", {"razred", "faktor", "vrednost"}, {"5", 1.25, 0})
        Zaposleni("001", "razred", "5")
        ' The second employee is in grade 5 but inactive, so the hourly rate must leave them out.
        Zaposleni("002", "razred", "5", "aktiven", False)
        ' The job row gives employee 001 grade 5 at a share of 80, used by the base-pay button.
        WNDATA.INSERTDR(WNDATA.ocnod, "deldelmesto", {"delavec", "delmesto", "aktivno", "razred", "delez"}, {"001", "DM1", True, "5", 80})
        ' Base pay is a public-sector job: its button shows only there.
        vbmir.JEjavnauprava = True
        ' JEjavnauprava is shared state, so Finally puts it back even when an assertion fails.
        Try
            Using frm = Prikazi(New sifrazredi)
                Odgovori("Yes")
                frm.Buttonpreracunrazredov.PerformClick()
                ' 1000 × 1.25 = 1250 for grade 5.
                Assert.Equal(1250D, CDec(Vrednost(WNDATA.ocnod, "select vrednost from razredi where razred='5'")))
                ' Four decimals without an STDEC grade: 1250 / 168 = 7.4405 (x 168 is not short of 1250).
                frm.Mur.Text = "168"
                Odgovori("Yes", "OK")
                frm.Buttonpreracunurnih.PerformClick()
                Assert.Equal(7.4405D, CDec(Vrednost(WNDATA.ocnod, "select brutoura from sifzaposleni where oznaka='001'")))
                ' The inactive employee's rate stays empty or zero.
                Assert.Equal(0D, vbmir.Fn(Vrednost(WNDATA.ocnod, "select brutoura from sifzaposleni where oznaka='002'")))
                ' Exactly one employee row was changed and logged.
                Assert.Equal(1, Dnevnik("sifzaposleni", "Update"))
                Odgovori("Yes", "OK")
                frm.ButtonVosnovneplace.PerformClick()
                ' 1250 × 80 / 100 = 1000 for employee 001's job.
                Assert.Equal(1000D, CDec(Vrednost(WNDATA.ocnod, "select placaosnovna from deldelmesto where delavec='001'")))
            End Using
        Finally
            vbmir.JEjavnauprava = False
        End Try
    End Sub

    <Fact>
    Public Sub Toolbar_searches_filters_locks_exports_and_opens_the_history()
        ' Three rows with sifra and opis, in the order the search and filter steps rely on.
        For Each r In {({"A1", "Alfa"}), ({"B2", "Beta"}), ({"C3", "Gama"})}
            WNDATA.INSERTDR(WNDATA.ocnod, "olajsave", {"sifra", "opis"}, r)
        Next
        Using frm = Prikazi(New sifolajsave)
            Dim bs = frm.TABELABindingSource
            ' "b" is a lower-case search; the row found is B2/Beta.
            frm.iscitext.Text = "b"
            frm.ToolStripButtonIsci.PerformClick()
            Assert.Equal("B2", bs.Current("sifra"))
            ' The filter is made on the opis cell of the third row, Gama.
            frm.DGtabela.CurrentCell = frm.DGtabela(frm.dgcolopis.Index, 2)
            frm.filtertext.Text = "am"
            ' "am" is typed into the menu's box, and only Gama is left.
            frm.FilterToolStripMenuItem.PerformClick()
            Assert.Equal(1, bs.Count)
            ' The window title shows a filter is on.
            Assert.Contains("Filter", frm.Text)
            frm.OdstraniFilterToolStripMenuItem.PerformClick()
            Assert.Equal(3, bs.Count)
            ' Pisigumb makes the grid read-only and disables Dodaj. Citajgumb below undoes it.
            frm.Pisigumb.PerformClick()
            Assert.True(frm.DGtabela.ReadOnly)
            Assert.False(frm.AddNewItem.Enabled)
            frm.Citajgumb.PerformClick()
            Assert.False(frm.DGtabela.ReadOnly)
            bs.Position = 0
            ' The first row's opis is changed and saved, so the history keeps the old text.
            bs.Current("opis") = "Alfa 2"
            bs.EndEdit()
            frm.sqlupdate()
            frm.ToolStripButtonZgodovina.PerformClick()
            ' Single fails if the history button opened no window or more than one. Using disposes
            ' it.
            Using zg As sifzgodovinaTAB = Application.OpenForms.OfType(Of sifzgodovinaTAB).Single
                ' The history's first row holds the value from before the edit.
                Assert.Equal("Alfa", zg.Napolni().Rows(0)("opis"))
            End Using
            ' Excel: the rows go to a CSV file in the temp folder (opening it may fail here: OK).
            Dim prej As Date = Now.AddSeconds(-1)
            ' Answers the box shown after the export.
            Odgovori("OK")
            frm.ToolStripButtonExcel.PerformClick()
            ' The newest Tabela_*.csv written since then. Last throws if the export wrote none.
            Dim csv = New DirectoryInfo(Path.GetTempPath).GetFiles("Tabela_*.csv").Where(Function(f) f.LastWriteTime >= prej).OrderBy(Function(f) f.LastWriteTime).Last
            Assert.Contains("Alfa 2", File.ReadAllText(csv.FullName))
        End Using
    End Sub

    <Fact>
    Public Sub A_filter_that_leaves_no_row_then_Odstrani_filter_shows_the_rows_again()
        For Each v In {"11", "22"}
            ' Two VP rows with the same name and the fields the form needs.
            WNDATA.INSERTDR(WNDATA.ocnod, "vp", {"sifra", "naziv", "ure_proc", "tip"}, {v, "Plača", "U", "1"})
        Next
        Using frm = Prikazi(New Sifvp)
            ' A right click on the cell clicked before: Mono's grid edits it.
            frm.DGtabela.CurrentCell = frm.DGtabela(frm.dgcolnaziv.Index, 0)
            Klik(frm.DGtabela, frm.dgcolnaziv.Index, 0, True)
            ' "xyz" matches no row, so the filter leaves the grid empty.
            frm.filtertext.Text = "xyz"
            frm.FilterToolStripMenuItem.PerformClick()
            frm.OdstraniFilterToolStripMenuItem.PerformClick()
            ' Odstrani filter brings both rows back.
            Assert.Equal(2, frm.DGtabela.Rows.Count)
            ' The current row returns to the first one, 11.
            Assert.Equal("11", frm.TABELABindingSource.Current("sifra"))
            frm.Filtermenu.Dispose()
        End Using
    End Sub

    <Theory>
    <InlineData("dgcollet")>
    <InlineData("dgcolmin_delo")>
    Public Sub Odstrani_filter_with_a_cell_in_edit_brings_every_row_back_with_its_own_values(stolpec As String)
        ' Years 1, 2 and 3 with min_delo 1, 0.5 and 1.
        For Each v In {"1, 1", "2, 0.5", "3, 1"}
            WNDATA.CNexecute(WNDATA.ocnod, "insert into lestvica (let, min_delo) values (" & v & ")")
        Next
        Dim sporocila As New List(Of String)
        ' Odgovarjaj collects every message while the form is open. The test requires there to be
        ' none.
        Using ura = Odgovarjaj(sporocila), frm = Prikazi(New sifminulo)
            Dim grid = frm.DGtabela, st = grid.Columns(stolpec).Index
            ' The filter excluding the cell's content is opened on the 0.5 cell of the second row.
            grid.CurrentCell = grid(frm.dgcolmin_delo.Index, 1)
            Klik(grid, frm.dgcolmin_delo.Index, 1, True)
            frm.FilterZIzločitvijoVsebineToolStripMenuItem.PerformClick()
            ' The 3 years' row left second: a right click on its cell edits it under Mono, then Odstrani filter.
            grid.CurrentCell = grid(st, 1)
            Klik(grid, st, 1, True)
            ' The filter is removed while the cell is in edit.
            frm.OdstraniFilterToolStripMenuItem.PerformClick()
            frm.Filtermenu.Dispose()
            ' All three rows are shown again.
            Assert.Equal(3, grid.Rows.Count)
            ' A plain click on the first row ends the edit without writing the edited row's values
            ' into another row.
            Klik(grid, st, 0)
        End Using
        Assert.Empty(sporocila)
        ' The table keeps each year's own min_delo.
        Assert.Equal("1|1 2|0,5 3|1", Pari("select let, min_delo from lestvica order by let"))
    End Sub

    <Fact>
    Public Sub An_earlier_filter_picked_from_the_menus_list_with_a_cell_in_edit_shows_just_its_rows()
        For Each v In {"1, 1", "2, 0.5", "3, 1"}
            WNDATA.CNexecute(WNDATA.ocnod, "insert into lestvica (let, min_delo) values (" & v & ")")
        Next
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila), frm = Prikazi(New sifminulo)
            Dim grid = frm.DGtabela, st = frm.dgcollet.Index
            ' The filter [min_delo]<>0.5 made on the second row and taken away: it stays in the menu's list.
            grid.CurrentCell = grid(frm.dgcolmin_delo.Index, 1)
            Klik(grid, frm.dgcolmin_delo.Index, 1, True)
            frm.FilterZIzločitvijoVsebineToolStripMenuItem.PerformClick()
            ' Removed at once, the filter stays in the menu's list at index 0.
            frm.OdstraniFilterToolStripMenuItem.PerformClick()
            ' The 3 years' row, its Let cell edited (a right click on it) to 4, then the filter picked from the list.
            grid.CurrentCell = grid(st, 2)
            Klik(grid, st, 2, True)
            grid.EditingControl.Text = "4"
            ' Choosing the list's first entry filters again with [min_delo]<>0.5 while the Let
            ' cell is still in edit.
            frm.ToolStripComboBox1.SelectedIndex = 0
            frm.Filtermenu.Dispose()
            Assert.Equal(2, grid.Rows.Count)
            ' The filter keeps years 1 and 4 (the edited 3). The 0.5 row is gone.
            Assert.Equal({"1", "4"}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(st).Value)))
            Klik(grid, st, 0)
            ' Clicks on both rows end the edit, so the 4 is committed and saved.
            Klik(grid, st, 1)
        End Using
        Assert.Empty(sporocila)
        ' The edited year is saved as 4, and the other rows are untouched.
        Assert.Equal("1|1 2|0,5 4|1", Pari("select let, min_delo from lestvica order by let"))
    End Sub

    <Theory>
    <InlineData("sifdodatki", "dodatki", "naziv", "Malica", "Prevoz", "Spremenjen", "dgcolna_dan", True)>
    <InlineData("sifSPprisp", "zasprisp", "procentiz", 15.5, 6.36, "7", "dgcolsklic", False)>
    Public Sub A_value_typed_that_takes_its_row_out_of_the_filter_is_saved_and_Odstrani_filter_shows_every_row(forma As String, tabela As String, polje As String, prva As Object, druga As Object, nova As String, stolpec As String, desni As Boolean)
        ' Rows D1 and D2 hold prva and druga in polje.
        For Each r In {({"D1", prva}), ({"D2", druga})}
            WNDATA.INSERTDR(WNDATA.ocnod, tabela, {"sifra", polje}, r)
        Next
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila), frm = Pokazi(forma)
            Dim grid As DataGridView = Clan(frm, "DGtabela")
            ' The column bound to polje, found by name, ignoring case.
            Dim st = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) String.Equals(c.DataPropertyName, polje, StringComparison.OrdinalIgnoreCase)).Index
            ' The filter on D2's value, then the value changed and a click (right on Dodatki) on another cell of its row.
            grid.CurrentCell = grid(st, 1)
            Klik(grid, st, 1, True)
            ' Filtering on D2's value (row 1) leaves D2 as the only row, at row 0.
            CType(Clan(frm, "FilterToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            grid.CurrentCell = grid(st, 0)
            grid.BeginEdit(True)
            ' The new value takes the row out of the filter it was shown under.
            grid.EditingControl.Text = nova
            ' A click on another cell of the same row, a right click for sifdodatki and a left
            ' click for sifSPprisp, ends the edit and saves.
            Klik(grid, grid.Columns(stolpec).Index, 0, desni)
            ' The value is in the table even though the row no longer matches the filter.
            Assert.Equal(nova, Fnc(Vrednost(WNDATA.ocnod, "select " & polje & " from " & tabela & " where sifra='D2'")))
            CType(Clan(frm, "OdstraniFilterToolStripMenuItem"), ToolStripMenuItem).PerformClick()
            CType(Clan(frm, "Filtermenu"), ContextMenuStrip).Dispose()
            ' After removing the filter, both rows show in key order, with D1 unchanged and D2
            ' holding the new value.
            Assert.Equal({Fnc(prva), nova}, grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) Fnc(r.Cells(st).Value)))
            Klik(grid, st, 1)
            Klik(grid, st, 0)
        End Using
        Assert.Empty(sporocila)
        ' The table matches what the grid showed.
        Assert.Equal("D1|" & Fnc(prva) & " D2|" & nova, Pari("select sifra, " & polje & " from " & tabela & " order by sifra"))
    End Sub

    <Fact>
    Public Sub A_filter_on_a_number_cell_finds_the_rows_holding_the_number()
        ' Keys 11 and 22 with procent 100 and 0.5.
        WNDATA.INSERTDR(WNDATA.ocnod, "vp", {"sifra", "procent"}, {"11", 100})
        WNDATA.INSERTDR(WNDATA.ocnod, "vp", {"sifra", "procent"}, {"22", 0.5})
        Using frm = Prikazi(New Sifvp)
            ' The menu takes the cell's text, 100,00 under sl-SI.
            Assert.Equal({"11"}, Filter(frm, frm.dgcolprocent.Index, 0, "sifra"))
        End Using
    End Sub

    <Fact>
    Public Sub A_filter_on_a_name_cell_in_edit_filters_its_column()
        ' The base O1, with three VP codes in its contents.
        WNDATA.INSERTDR(WNDATA.ocnod, "osnove", {"sifra"}, {"O1"})
        For Each r In {({"100", "Redno delo"}), ({"101", "Nadure"}), ({"103", "Bolniska"})}
            WNDATA.INSERTDR(WNDATA.ocnod, "vp", {"sifra", "naziv"}, r)
            WNDATA.INSERTDR(WNDATA.ocnod, "sk_osnov", {"sifra", "vp"}, {"O1", r(0)})
        Next
        Using frm = Prikazi(New sifosnvsebina("O1"))
            ' Nadure clicked, then a right click on it (Mono's grid edits it; ending the edit reloads the list).
            Klik(frm.DGtabela, frm.dgcolnazivvp.Index, 1)
            ' Only VP 101 is left, so the name column filters on the name.
            Assert.Equal({"101"}, Filter(frm, frm.dgcolnazivvp.Index, 1, "vp"))
        End Using
    End Sub

    <Fact>
    Public Sub A_number_shown_with_thousands_grouped_is_read_back_when_its_cell_is_left()
        ' 1000 is shown with a thousands separator; 5 is not.
        WNDATA.INSERTDR(WNDATA.ocnod, "razredi", {"razred", "vrednost"}, {"11", 1000})
        WNDATA.INSERTDR(WNDATA.ocnod, "razredi", {"razred", "vrednost"}, {"22", 5})
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila), frm = Prikazi(New sifrazredi)
            Dim grid = frm.DGtabela, stolpec = frm.dgcolVrednost.Index
            ' A click into the current cell (1.000,00) edits it under Mono; a click into the other row leaves it.
            grid.CurrentCell = grid(stolpec, 0)
            ' The grouped value is put in edit.
            grid.BeginEdit(True)
            grid.CurrentCell = grid(stolpec, 1)
            ' The move to the second row is not refused, so the grouped text was read back as a
            ' number.
            Assert.Equal(1, grid.CurrentCellAddress.Y)
            ' Back in the cell, the filter menu on it (a right click edits it too) finds its row.
            grid.CurrentCell = grid(stolpec, 0)
            ' The filter on that cell still finds only its own row, 11.
            Assert.Equal({"11"}, Filter(frm, stolpec, 0, "razred"))
        End Using
        ' No message was shown for the grouped number at any step.
        Assert.Empty(sporocila)
    End Sub

    <Fact>
    Public Sub A_right_click_opens_the_filter_menu_on_every_list()
        ' Each entry gives a form, its table and its key. One row keyed 11 is added before that
        ' form opens.
        For Each l In {({"sifdodatki", "dodatki", "sifra"}), ({"sifdohodnine", "doh", "sifra"}), ({"sifminulo", "lestvica", "let"}), ({"siflestvica", "davek", "zg_meja"}), ({"sifrelacije", "relacije", "relacija"}), ({"sifrazredi", "razredi", "razred"})}
            WNDATA.INSERTDR(WNDATA.ocnod, l(1), {l(2)}, {"11"})
            Using frm = Pokazi(l(0))
                Dim grid As DataGridView = Clan(frm, "DGtabela")
                ' A right click on the current cell of the first row.
                Klik(grid, grid.CurrentCell.ColumnIndex, 0, True)
                ' The menu's opening puts the cell's text in its filter box.
                Assert.Equal(grid.CurrentCell.FormattedValue, CType(Clan(frm, "filtertext"), ToolStripTextBox).Text)
                ' The menu is disposed before the form, so it does not outlive it.
                grid.ContextMenuStrip.Dispose()
            End Using
        Next
    End Sub

    <Fact>
    Public Sub Tiskaj_prints_a_value_wider_than_its_column_whole()
        ' A value of wide letters that is longer than its column.
        WNDATA.INSERTDR(WNDATA.ocnod, "relacije", {"relacija"}, {"WWWWWWWWWW"})
        Dim stran As Drawing.Bitmap = Nothing, sirina As Integer
        ' desno gives the rightmost x with a dark pixel (red below 128) in the 18 rows from y0.
        ' Last throws if there is none.
        Dim desno = Function(b As Drawing.Bitmap, y0 As Integer) Enumerable.Range(0, b.Width).Last(Function(x) Enumerable.Range(y0, 18).Any(Function(y) b.GetPixel(x, y).R < 128))
        Using frm = Prikazi(New sifrelacije), slika As New Drawing.Bitmap(300, 18), g = Drawing.Graphics.FromImage(slika), f As New Drawing.Font(frm.DGtabela.Font.FontFamily, 9)
            ' The page shown (no printer here) is kept and its window closed.
            Dim ura2 As New Timer With {.Interval = 50, .Enabled = True}
            AddHandler ura2.Tick, Sub()
                                      ' The preview window is the open form that holds a
                                      ' FlowLayoutPanel. Its first control is the picture of the
                                      ' page.
                                      Dim p = Application.OpenForms.Cast(Of Form).SelectMany(Function(o) o.Controls.OfType(Of FlowLayoutPanel)).FirstOrDefault
                                      ' The image is cloned before closing, so the page survives
                                      ' the window's disposal.
                                      If p IsNot Nothing Then stran = CType(p.Controls(0), PictureBox).Image.Clone : p.FindForm.Close()
                                  End Sub
            frm.ToolStripButtonTiskaj.PerformClick()
            ura2.Dispose()
            ' The value drawn whole at 9 pt ...
            g.Clear(Drawing.Color.White)
            ' The same text drawn whole at 9 points in the grid's font gives the width to expect.
            g.DrawString("WWWWWWWWWW", f, Drawing.Brushes.Black, 0, 0)
            sirina = desno(slika, 0)
        End Using
        ' ... reaches as far on the page's first row (left margin 80), below the line under the headers.
        Dim crta = Enumerable.Range(0, stran.Height).First(Function(y) stran.GetPixel(600, y).R < 128)
        ' The printed value must reach the drawn width plus the 80-pixel margin, within one pixel
        ' either way.
        Assert.InRange(desno(stran, crta + 1), 80 + sirina - 1, 80 + sirina + 1)
    End Sub

    <Fact>
    Public Sub Rows_pasted_into_a_code_list_change_its_codes_and_add_new_ones()
        ' One existing row, A1/Alfa, that the paste must change.
        WNDATA.INSERTDR(WNDATA.ocnod, "razredi", {"razred", "opis"}, {"A1", "Alfa"})
        Using frm = Prikazi(New sifrazredi)
            frm.ToolStripButtonPaste.PerformClick()
            Dim pr As VprenosSIF = Application.OpenForms.OfType(Of VprenosSIF).Single
            ' The first line uses a tab and the second semicolons. B2's fourth field, 300, goes to
            ' vrednost.
            pr.Vsebina.Text = "A1" & vbTab & "Prvi" & vbCrLf & "B2;Drugi;2;300" & vbCrLf
            pr.Prenesi.PerformClick()
            ' Prenesi closes the paste window.
            Assert.True(pr.IsDisposed)
            Assert.Equal("Prvi", Vrednost(WNDATA.ocnod, "select opis from razredi where razred='A1'"))
            Assert.Equal(300D, CDec(Vrednost(WNDATA.ocnod, "select vrednost from razredi where razred='B2'")))
            ' Only the change to the existing A1 row is logged as an Update.
            Assert.Equal(1, Dnevnik("Razredi", "Update"))
        End Using
    End Sub

    <Fact>
    Public Sub Income_type_opens_its_REK2_contributions()
        WNDATA.INSERTDR(WNDATA.ocnod, "doh", {"sifra", "naziv"}, {"D1", "Avtorski honorar"})
        ' Two REK2 rows for different income types. Only D1's should show.
        WNDATA.INSERTDR(WNDATA.ocnod, "prisprek", {"sd", "sifra"}, {"D1", "P1"})
        WNDATA.INSERTDR(WNDATA.ocnod, "prisprek", {"sd", "sifra"}, {"D2", "P2"})
        Using frm = Prikazi(New sifdohodnine)
            ' The button opens the contributions of the current income type, D1.
            frm.Buttonprispevki.PerformClick()
            Using rek As sifREK2prisp = Application.OpenForms.OfType(Of sifREK2prisp).Single
                ' Single fails unless exactly one row is shown, and it must be P1.
                Assert.Equal("P1", rek.DGtabela.BS.Cast(Of DataRowView).Single()("sifra"))
            End Using
        End Using
    End Sub

    <Theory>
    <InlineData("sifosnvsebina", "sk_osnov", "vp", "vp")>
    <InlineData("sifskprisp", "sk_prisp", "sifra_p", "prisp")>
    Public Sub Rows_added_with_Dodaj_to_an_empty_base_or_group_get_it(forma As String, tabela As String, polje As String, sifrant As String)
        ' Built with "O1" as its constructor argument, which becomes the sifra of rows added to
        ' it.
        Dim frm = Prikazi(CType(Activator.CreateInstance(GetType(INIAccess).Assembly.GetType("CYTELIO." & forma, True), "O1"), Form))
        Dim grid As DataGridView = Clan(frm, "DGtabela")
        For Each v In {"V1", "V2"}
            ' Each code is put in the code list before it is typed, so the form accepts it as
            ' known.
            WNDATA.INSERTDR(WNDATA.ocnod, sifrant, {"sifra"}, {v})
            CType(Clan(frm, "AddNewItem"), ToolStripButton).PerformClick()
            Vpisi(grid, polje, v)
        Next
        frm.Close()
        ' Both rows are saved under O1.
        Assert.Equal(2, Stevilo("select count(*) from " & tabela & " where sifra='O1' and " & polje & " in ('V1','V2')"))
    End Sub

    <Fact>
    Public Sub REK2_contributions_added_with_Dodaj_get_the_income_type_and_are_saved_on_closing()
        WNDATA.INSERTDR(WNDATA.ocnod, "doh", {"sifra", "naziv"}, {"D1", "Avtorski honorar"})
        Using frm = Prikazi(New sifdohodnine)
            frm.Buttonprispevki.PerformClick()
            ' Not in a Using: the test closes it itself and then checks it was disposed.
            Dim rek As sifREK2prisp = Application.OpenForms.OfType(Of sifREK2prisp).Single
            For Each s In {"P1", "P2"}
                rek.AddNewItem.PerformClick()
                Vpisi(rek.DGtabela, "sifra", s)
                Vpisi(rek.DGtabela, "naziv", s)
                ' The type is picked in its list, as the user picks it (the form's row check asks for it).
                rek.DGtabela.CurrentCell = rek.DGtabela.CurrentRow.Cells("dgcoltip")
                rek.DGtabela.BeginEdit(True)
                ' Index 0 is the type that ends up as '1' in the check below.
                CType(rek.DGtabela.EditingControl, ComboBox).SelectedIndex = 0
            Next
            rek.Close()
            Assert.True(rek.IsDisposed)
        End Using
        ' Each row was saved under D1, with naziv equal to sifra, and tip '1'.
        Assert.Equal(2, Stevilo("select count(*) from prisprek where sd='D1' and naziv=sifra and tip='1'"))
    End Sub

    <Fact>
    Public Sub The_first_dependant_is_added_to_an_empty_list()
        Using frm = Prikazi(New sifprometvdc(New Date(2026, 3, 31), "P"))
            frm.AddNewItem.PerformClick()
            ' The first row added to an empty list becomes row 0.
            Assert.Equal(0, frm.DGtabela.CurrentCell.RowIndex)
        End Using
    End Sub

    <Fact>
    Public Sub Dependants_relief_rows_are_kept_for_the_period_they_were_opened_for()
        Dim d As New Date(2026, 3, 31)
        ' One row in the form's period and one a month earlier. Only the first should be shown.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvdc", {"datumo", "delavec", "ime"}, {d, "001", "Ana"})
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvdc", {"datumo", "delavec", "ime"}, {d.AddMonths(-1), "001", "Ana"})
        Using frm = Prikazi(New sifprometvdc(d, "P"))
            Dim bs = frm.TABELABindingSource
            Assert.Equal(1, bs.Count)
            frm.AddNewItem.PerformClick()
            Dim drv As DataRowView = bs.Current
            drv("delavec") = "002"
            drv("ime") = "Jan"
            drv.EndEdit()
            ' Saved with the period the form was opened for.
            frm.sqlupdate()
            Assert.Equal(1, Stevilo("select count(*) from prometvdc where delavec='002' and datumo=#03/31/2026#"))
            drv("ime") = "Janez"
            drv.EndEdit()
            frm.sqlupdate()
            Assert.Equal("Janez", Vrednost(WNDATA.ocnod, "select ime from prometvdc where delavec='002'"))
            ' The change after the first save is logged once as an Update.
            Assert.Equal(1, Dnevnik("PROMETVDC", "Update"))
        End Using
    End Sub

    <Fact>
    Public Sub Dependants_typed_into_the_grid_are_checked_and_saved_on_closing()
        Zaposleni("001")
        Zaposleni("002")
        ' This local ura hides the field of the same name for the rest of the method. The field's
        ' timer keeps running.
        Dim sporocila As New List(Of String), ura = Odgovarjaj(sporocila)
        Dim frm = Prikazi(New sifprometvdc(New Date(2026, 3, 31), "P"))
        frm.DGtabela.Focus()
        For Each z In {"001", "002"}
            frm.AddNewItem.PerformClick()
            ' A code not in the list first: the form's message, and the code is typed again.
            Vpisi(frm.DGtabela, "delavec", "9" & z)
            frm.DGtabela.CurrentCell = frm.DGtabela.CurrentRow.Cells("dgcolime")
            ' Moving to the name cell shows the message, and the editor is still open on the code
            ' for it to be typed again.
            frm.DGtabela.EditingControl.Text = z
            Vpisi(frm.DGtabela, "ime", "Jan")
            Vpisi(frm.DGtabela, "letor", "2015")
        Next
        frm.Close()
        ' Disposed only after Close, so boxes raised on closing are still answered and collected.
        ura.Dispose()
        ' One message for each of the two rows.
        Assert.Equal(Enumerable.Repeat("Zaposleni ne obstaja v šifrantu!", 2), sporocila)
        ' Both rows saved with the form's period, name and year.
        Assert.Equal(2, Stevilo("select count(*) from prometvdc where datumo=#03/31/2026# and ime='Jan' and letor=2015"))
    End Sub

    <Fact>
    Public Sub Dependants_rows_without_an_employee_are_not_saved()
        Zaposleni("001")
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvdc", {"datumo", "delavec", "ime"}, {New Date(2026, 3, 31), "001", "Ana"})
        Dim sporocila As New List(Of String), ura = Odgovarjaj(sporocila)
        Dim frm = Prikazi(New sifprometvdc(New Date(2026, 3, 31), "P"))
        frm.DGtabela.Focus()
        ' A new row left untouched for another row, then a new row with a code not in the list.
        frm.AddNewItem.PerformClick()
        frm.DGtabela.CurrentCell = frm.DGtabela(0, 0)
        frm.AddNewItem.PerformClick()
        ' A code not in the list.
        Vpisi(frm.DGtabela, "delavec", "X9")
        frm.DGtabela.CurrentCell = frm.DGtabela.CurrentRow.Cells("dgcolime")
        frm.Close()
        ura.Dispose()
        ' The first message is the unknown-employee one.
        Assert.Equal("Zaposleni ne obstaja v šifrantu!", sporocila.First)
        ' Only the row inserted before opening is in the table.
        Assert.Equal(1, Stevilo("select count(*) from prometvdc"))
    End Sub

    <Fact>
    Public Sub Payment_order_settings_start_from_defaults_and_are_saved()
        Using frm = Prikazi(New sifvnosnastavitev)
            ' Opening the form already writes the defaults, as KodaNeto shows.
            Assert.Equal("SALA", Vrednost(WNDATA.ocnod, "select KodaNeto from defvir"))
            frm.VPneto.Text = "N01"
            frm.gumbpotrdi.PerformClick()
            ' Confirming saves and closes the form.
            Assert.True(frm.IsDisposed)
        End Using
        ' One settings row, not a second one added.
        Assert.Equal(1, Stevilo("select count(*) from defvir"))
        Assert.Equal("N01", Vrednost(WNDATA.ocnod, "select VPneto from defvir"))
        Using frm = Prikazi(New sifvnosnastavitev)
            ' Reopening reads back the saved value.
            Assert.Equal("N01", frm.VPneto.Text)
        End Using
    End Sub

    <Fact>
    Public Sub Registration_periods_refuse_overlaps_and_are_saved_on_closing()
        Zaposleni("001")
        ' A closed period for employee 001 and a later, open-ended one.
        WNDATA.INSERTDR(WNDATA.ocnod, "prijave", {"delavec", "prijava", "odjava"}, {"001", New Date(2026, 1, 1), New Date(2026, 3, 31)})
        WNDATA.INSERTDR(WNDATA.ocnod, "prijave", {"delavec", "prijava"}, {"001", New Date(2026, 5, 1)})
        Dim frm = Prikazi(New sifprijave("001"))
        Dim bs = frm.DGtabela.BS
        bs.Position = 1
        ' The second period's start moved into the first one's range makes them overlap.
        bs.Current("prijava") = New Date(2026, 3, 15)
        Odgovori("OK")
        frm.Close()
        ' The close is refused and the form stays open.
        Assert.False(frm.IsDisposed)
        ' The queued OK was used, so a box was shown.
        Assert.Equal(0, vrsta.Count)
        ' A start after the first period ends removes the overlap.
        bs.Current("prijava") = New Date(2026, 4, 1)
        frm.Close()
        Assert.True(frm.IsDisposed)
        ' Saved with no end date.
        Assert.Equal(1, Stevilo("select count(*) from prijave where prijava=#04/01/2026# and odjava is null"))
    End Sub

    <Fact>
    Public Sub A_refused_overlapping_period_is_not_saved_when_the_window_is_closed()
        Zaposleni("001")
        WNDATA.INSERTDR(WNDATA.ocnod, "prijave", {"delavec", "prijava", "odjava"}, {"001", New Date(2026, 1, 1), New Date(2026, 3, 31)})
        ' Two closed periods, back to back.
        WNDATA.INSERTDR(WNDATA.ocnod, "prijave", {"delavec", "prijava", "odjava"}, {"001", New Date(2026, 4, 1), New Date(2026, 5, 31)})
        Dim frm = Prikazi(New sifprijave("001"))
        frm.AddNewItem.PerformClick()
        ' Dates are typed in ISO form. This period lies inside the second one.
        Vpisi(frm.DGtabela, "prijava", "2026-04-15")
        Vpisi(frm.DGtabela, "odjava", "2026-04-30")
        Using ura = Odgovarjaj(New List(Of String))
            ' Moving back to the first row's prijava cell checks the new row.
            frm.DGtabela.CurrentCell = frm.DGtabela(frm.DGtabela.Columns("dgcolprijava").Index, 0)
            frm.Close()
            ' The refused period is not saved by the close.
            Assert.Equal(0, Stevilo("select count(*) from prijave where prijava=#04/15/2026#"))
            frm.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub Registration_periods_added_with_Dodaj_are_saved_on_closing()
        Zaposleni("001")
        Dim frm = Prikazi(New sifprijave("001"))
        For Each d In {"2026-01-01", "2026-03-01"}
            frm.AddNewItem.PerformClick()
            Vpisi(frm.DGtabela, "prijava", d)
            ' The string comparison holds only for the first date, so only the first period gets
            ' an end.
            If d < "2026-02" Then Vpisi(frm.DGtabela, "odjava", "2026-01-31")
            Vpisi(frm.DGtabela, "opomba", d)
        Next
        frm.Close()
        Assert.True(frm.IsDisposed)
        ' Both periods are saved with ur 8, a value the form gives and the test never types.
        Assert.Equal(2, Stevilo("select count(*) from prijave where delavec='001' and ur=8"))
    End Sub

    Private Shared Sub Zaposleni(oznaka As String, ParamArray stolpci() As Object)
        Dim cols As New List(Of String) From {"oznaka", "priimek", "ime", "aktiven"}
        Dim vals As New List(Of Object) From {oznaka, "Novak", "Ana", True}
        ' stolpci holds name and value pairs. An odd count throws on the missing value.
        For i = 0 To stolpci.Length - 1 Step 2
            ' A pair naming a default column replaces its value; Continue For keeps the column
            ' from being added twice. For example, "aktiven", False turns the default True off.
            If cols.Contains(stolpci(i)) Then vals(cols.IndexOf(stolpci(i))) = stolpci(i + 1) : Continue For
            ' Any other pair adds a column, as "razred", "5" does.
            cols.Add(stolpci(i))
            vals.Add(stolpci(i + 1))
        Next
        WNDATA.INSERTDR(WNDATA.ocnod, "sifzaposleni", cols.ToArray, vals.ToArray)
    End Sub

    <Fact>
    Public Sub Leave_left_from_last_year_is_carried_to_last_years_leave()
        ' 160 hours of leave with 8 hours a day.
        Zaposleni("001", "dopust", 160, "letnidopust", 160, "prisotnost", 8)
        WNDATA.INSERTDR(WNDATA.ocnod, "vp", {"sifra", "naziv", "dopust"}, {"D01", "Dopust", True})
        ' Twenty-four hours taken last year, so Today's year keeps the test working in any year.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "datumo", "vp", "ur"}, {"001", New Date(Today.Year - 1, 5, 31), "D01", 24})
        Using frm = Prikazi(New sifdopust)
            frm.Leto.Value = Today.Year - 1
            ' 160 − 24 = 136 hours left.
            Assert.Equal(136D, CDec(frm.TABELABindingSource(0)("ostaneur")))
            Odgovori("Yes")
            frm.Prenos.PerformClick()
            ' The 136 hours go to last year's leave.
            Assert.Equal(136D, CDec(Vrednost(WNDATA.ocnod, "select lanskidopust from sifzaposleni where oznaka='001'")))
            ' 160 + 136 = 296 in dopust.
            Assert.Equal(296D, CDec(Vrednost(WNDATA.ocnod, "select dopust from sifzaposleni where oznaka='001'")))
            ' The transfer can't be done twice.
            Assert.False(frm.Prenos.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub Changing_an_employee_code_moves_all_the_employees_rows()
        Zaposleni("001")
        Zaposleni("002")
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "vp", "ur"}, {"001", "R01", 8})
        WNDATA.INSERTDR(WNDATA.ocnod, "vzdrzevani", {"delavec", "ime"}, {"001", "Jan"})
        ' The form is opened for employee 001.
        Dim frm = Prikazi(New FrmSpremembaOznake("001"))
        frm.OznakaNova.Text = "009"
        frm.Button1.PerformClick()
        ' A successful change closes the form.
        Assert.True(frm.IsDisposed)
        Assert.Equal(0, Stevilo("select count(*) from sifzaposleni where oznaka='001'"))
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='009'"))
        Assert.Equal(1, Stevilo("select count(*) from prometvp where delavec='009'"))
        ' The rows in prometvp and vzdrzevani move with the code.
        Assert.Equal(1, Stevilo("select count(*) from vzdrzevani where delavec='009'"))
        ' A code already in use is refused and nothing moves.
        frm = Prikazi(New FrmSpremembaOznake("002"))
        frm.OznakaNova.Text = "009"
        frm.Button1.PerformClick()
        ' 002 is refused, because 009 is now in use.
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='002'"))
        ' An update that fails part-way changes the code in no table.
        WNDATA.INSERTDR(WNDATA.ocnod, "prometvp", {"delavec", "vp", "ur"}, {"002", "R01", 8})
        ' Dropping a table the change updates makes it fail part-way.
        WNDATA.CNexecute(WNDATA.ocnod, "drop table vzdrzevani")
        Using frm2 = Prikazi(New FrmSpremembaOznake("002"))
            frm2.OznakaNova.Text = "003"
            ' The error comes out through the click.
            Assert.ThrowsAny(Of Exception)(Sub() frm2.Button1.PerformClick())
        End Using
        Assert.Equal(1, Stevilo("select count(*) from prometvp where delavec='002'"))
        ' Neither the earlier tables nor the employee row changed, so the change is all or
        ' nothing.
        Assert.Equal(1, Stevilo("select count(*) from sifzaposleni where oznaka='002'"))
    End Sub

    <Fact>
    Public Sub The_tax_tables_Word_button_leaves_its_brackets()
        WNDATA.INSERTDR(WNDATA.ocnod, "davek", {"zg_meja", "procent"}, {999, 10})
        Using frm = Pokazi("siflestvica")
            ' Answers the box shown after the export.
            Odgovori("OK") ' no program here opens the exported file
            CType(Clan(frm, "ToolStripButtonWord"), ToolStripButton).PerformClick()
            ' The export leaves the table's row as it was.
            Assert.Equal("999|10", Pari("select zg_meja, procent from davek"))
        End Using
    End Sub

    <Fact>
    Public Sub Prispevki_zasebnikov_right_click_opens_the_filter_menu()
        For Each r In {({"PIZ", 15.5}), ({"ZZ", 6.36})}
            WNDATA.INSERTDR(WNDATA.ocnod, "zasprisp", {"sifra", "procent"}, r)
        Next
        Using frm = Prikazi(New sifSPprisp)
            ' The filter on the second row's procent, 6.36, finds only ZZ.
            Assert.Equal({"ZZ"}, Filter(frm, frm.dgcolprocent.Index, 1, "sifra"))
        End Using
    End Sub

    <Fact>
    Public Sub Prispevki_zasebnikov_Dodaj_adds_a_row_saved_once_and_a_new_row_left_blank_is_dropped()
        WNDATA.INSERTDR(WNDATA.ocnod, "zasprisp", {"sifra", "naziv"}, {"01", "PIZ"})
        Dim sporocila As New List(Of String)
        Using ura = Odgovarjaj(sporocila), frm = Prikazi(New sifSPprisp)
            Dim grid = frm.DGtabela
            grid.Focus()
            frm.AddNewItem.PerformClick()
            ' Dodaj puts the cursor on the sifra cell of the new row, row 1.
            Assert.Equal(New Drawing.Point(frm.dgcolsifra.Index, 1), grid.CurrentCellAddress)
            Vpisi(grid, "sifra", "07")
            Vpisi(grid, "naziv", "ZZ")
            ' A click back on the first row saves the new row.
            Klik(grid, frm.dgcolnaziv.Index, 0)
            ' A second Dodaj leaves a blank row that the close must drop.
            frm.AddNewItem.PerformClick()
            frm.Close()
        End Using
        Assert.Empty(sporocila)
        ' The table holds the first row and the added one, each only once.
        Assert.Equal("01|PIZ 07|ZZ", Pari("select sifra, naziv from zasprisp order by sifra"))
    End Sub

    <Fact>
    Public Sub Prispevki_zasebnikov_Enter_on_a_cell_moves_to_the_next_cell_of_its_row()
        For Each r In {"01", "02"}
            WNDATA.INSERTDR(WNDATA.ocnod, "zasprisp", {"sifra"}, {r})
        Next
        Using frm = Prikazi(New sifSPprisp)
            Dim grid = frm.DGtabela
            grid.Focus()
            Klik(grid, frm.dgcolmodel.Index, 0)
            ' Enter on the model cell moves to the sklic cell of the same row, not to the next
            ' row.
            Tipka(grid, Keys.Enter)
            Assert.Equal(New Drawing.Point(frm.dgcolsklic.Index, 0), grid.CurrentCellAddress)
        End Using
    End Sub
End Class
