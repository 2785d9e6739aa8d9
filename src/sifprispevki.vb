' Shows the rows of table prisp in an editable grid and saves each change back to the database.
' WNDATA.getds fills dsTABELA and sets the adapter in DAtabela, and the rows reach DGtabela and
' the navigator through TABELABindingSource. ListChanged raises TabelaUpdate whenever the DataSet
' holds changes, and row or grid validation then calls sqlupdate, so rows are written as the user
' leaves them rather than on close. After each load a RowUpdated handler is attached that sends
' updates and deletes, but not inserts, to Pisi_DBlog. A reset button replaces the whole table
' with a fixed set of rows and reloads, and other buttons search, filter, print, export and open a
' history form.
Imports System.ComponentModel
Imports System.Data.OleDb
Public Class sifprispevki

    ''' <summary>
    ''' The DataSet filled by odpriDS and passed back into getds on each reload; sqlupdate and
    ''' ListChanged both test HasChanges on it, and it stays Nothing until the first load.
    ''' </summary>
    Private dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so it can hold either an OleDb or a SqlClient adapter; with late
    ''' binding, the call to daaddhanlerPRISP then picks the overload that matches the runtime type.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged only while the DataSet has changes, and cleared only after a successful
    ''' Update; the validation handlers save only when it is True.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column name used as the key both for searching and for the duplicate check in
    ''' CellValidating.
    ''' </summary>
    Dim sifkljuc As String = "sifra"

    ''' <summary>
    ''' Citaj_TABformo is called with the form and grid before odpriDS binds data; closing passes
    ''' the same pair to Shrani_TABformo.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Shrani_TABformo(Me, DGtabela)
        ' Closing is never blocked here, and this handler does not check for unsaved changes.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Runs on Load and again after a reset, so it rebuilds both lookup tables on every call before
    ''' reloading the data.
    ''' </summary>
    Public Sub odpriDS()
        Dim Selstring As String = "select *  from prisp "
        Dim tab As DataTable
        tab = New DataTable()
        tab.Columns.Add("oznaka")
        tab.Columns.Add("opis")
        tab.Rows.Add("1", "1-Iz bruta")
        tab.Rows.Add("2", "2-Na bruto")
        tab.Rows.Add("5", "5-Dohodnina")
        tab.Rows.Add("6", "6-Davek na izplačane plače")
        ' The CType throws if the designer column dgcoltip is missing or is not a combo column.
        ' With these bindings a stored value "1" is shown as "1-Iz bruta".
        Dim tipColumn As DataGridViewComboBoxColumn = CType(DGtabela.Columns("dgcoltip"), DataGridViewComboBoxColumn)
        tipColumn.DataSource = tab
        tipColumn.ValueMember = tab.Columns(0).ColumnName
        tipColumn.DisplayMember = tab.Columns(1).ColumnName

        Dim tab1 As DataTable
        tab1 = New DataTable()
        tab1.Columns.Add("oznaka")
        tab1.Columns.Add("opis")
        tab1.Rows.Add("D", "D-Da ben.doba")
        tab1.Rows.Add("N", "N-Ne ben.doba")
        Dim BenColumn As DataGridViewComboBoxColumn = CType(DGtabela.Columns("dgcolBen"), DataGridViewComboBoxColumn)
        BenColumn.DataSource = tab1
        BenColumn.ValueMember = tab1.Columns(0).ColumnName
        BenColumn.DisplayMember = tab1.Columns(1).ColumnName

        Try

            ' The adapter check after the Try relies on DAtabela being set through this call. If
            ' getds throws, only the message is shown and the grid keeps whatever binding it had
            ' before.
            dsTABELA = WNDATA.getds(ocnod, Selstring, DAtabela, True, dsTABELA)
            ' Only the designer columns appear; they find their data through DataPropertyName, not
            ' through generated columns.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' This runs on every reload; because daaddhanlerPRISP removes the handler before adding
        ' it, each row update raises the log handler once, not once per reload.
        If DAtabela IsNot Nothing Then daaddhanlerPRISP(DAtabela)
    End Sub

    Public Sub daaddhanlerPRISP(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        ' RemoveHandler does nothing when the handler is not attached, so this pair always leaves
        ' exactly one subscription.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedPRISP
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedPRISP
    End Sub

    Public Sub daaddhanlerPRISP(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedPRISP
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedPRISP
    End Sub

    Private Sub oleOnRowUpdatedPRISP(ByVal sender As Object, _
        ByVal args As OleDb.OleDbRowUpdatedEventArgs)
        ' Inserts are skipped, so only updated and deleted rows go to the log through ocnODlog,
        ' with table name "PRISP".
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(ocnODlog, "PRISP", args.StatementType, args.Row, True)

        End If
    End Sub

    Private Sub sqlOnRowUpdatedPRISP(ByVal sender As Object, _
    ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        ' Same rule as the OleDb handler: updates and deletes are logged and inserts are not.
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(ocnODlog, "PRISP", args.StatementType, args.Row, True)
        End If
    End Sub


    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character code 13 is Enter, so pressing Enter in the search box runs the same search as
        ' the search button.
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        dgPrint(DGtabela, Me.Text, False)
    End Sub

    Private Sub ToolStripButtonExcel_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGtabela, Me.Text)
    End Sub
    Private Sub Pisigumb_Click(sender As System.Object, e As System.EventArgs) Handles Pisigumb.Click
        ' Switches the grid to read-only and disables adding and deleting; Citajgumb reverses
        ' every setting, and only one of the two buttons is visible at a time.
        DGtabela.ReadOnly = True
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub

    Private Sub Citajgumb_Click(sender As System.Object, e As System.EventArgs) Handles Citajgumb.Click
        DGtabela.ReadOnly = False
        DGtabela.AllowUserToAddRows = True
        DGtabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub


    ''' <summary>
    ''' The navigator's AddNewItem and DeleteItem are set to Nothing in the designer. These handlers
    ''' replace them, and adding adds a new row through the grid.
    ''' </summary>
    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        DGtabela.NoviZapis(True)
    End Sub

    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        ' Only Yes deletes the row; No and Cancel both leave it in place.
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                ' Saved at once, so the deletion reaches the database without waiting for a row or
                ' grid validation event.
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub DGtabela_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        ' A negative column index (the row header) is skipped. In the two combo columns a
        ' non-empty value is cut to its first character, so text such as "D-Da ben.doba" shows as
        ' "D".
        If e.ColumnIndex >= 0 Then
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcoltip", "dgcolben"
                    If Fnc(e.Value) > "" Then
                        e.Value = Microsoft.VisualBasic.Left(CStr(e.Value), 1)
                    End If
            End Select
        End If
    End Sub


    ''' <summary>
    ''' While a text cell is being edited, Enter is sent on as Tab so the edit moves to the next
    ''' cell instead of the next row; returning True stops the default Enter handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim keyCode As Keys = CType(msg.WParam.ToInt32(), Keys)
        Dim textkeypress As Boolean = False
        If (keyCode = Keys.Enter Or keyCode = Keys.Return) AndAlso Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        ' Insert adds a row only while AddNewItem is enabled, so it has no effect in read-only
        ' mode.
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            DGtabela.NoviZapis(True)
        Else
            ' Enter outside an edit moves right along the current row, skipping hidden cells and
            ' wrapping after the last column. With 8 columns and column 7 current, ecol becomes -1
            ' and column 0 gets the focus.
            If e.KeyData = Keys.Enter Or e.KeyData = Keys.Return Then
                Dim ecol As Integer = DGtabela.CurrentCell.ColumnIndex
                Dim rowfocus As Integer = DGtabela.CurrentCell.RowIndex
                ' On the new-row placeholder, Enter is swallowed and the focus does not move.
                If Not rowfocus = DGtabela.NewRowIndex Then
                    If Not ecol = DGtabela.Columns.Count - 1 Then
                    Else
                        ecol = -1
                    End If
                    Do While DGtabela.Item(ecol + 1, rowfocus).Visible = False And ecol < DGtabela.Columns.Count
                        ecol = ecol + 1
                        If ecol = DGtabela.Columns.Count - 1 Then ecol = -1
                    Loop
                    DGtabela.CurrentCell = DGtabela(ecol + 1, rowfocus)
                End If
                ' Marking the key handled stops the grid's default move down to the next row.
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Fills the filter box with the current cell's displayed value. Any exception, such as
            ' having no current cell, is ignored so the menu still opens.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
        End Try
    End Sub


    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' The exclusion menu item makes the same call, with True instead of False as the fourth
        ' argument.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' An empty filter shows every row, and FilterCaption is passed "" so the caption matches.
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' sender is late bound. An empty or all-blank text is not greater than " ", so clearing
        ' the box applies no filter.
        If sender.text > " " Then
            ' If NastaviFilter returns False, the caption and the menu are left as they were.
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes every pending change through the adapter. On failure the message is shown and
    ''' TabelaUpdate stays True, so the next row or grid validation tries again.
    ''' </summary>
    Public Sub sqlupdate()
        If dsTABELA.HasChanges Then
            Try
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    Private Sub TabelaBindingSource_ListChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If Not dsTABELA Is Nothing Then
            ' The flag is raised only when the DataSet really holds changes, so list changes that
            ' change no data do not cause a save.
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub

    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        ' Saving on RowValidated writes each row to the database as soon as the user leaves it.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        ' Validated fires when focus leaves the grid, which saves an edit the user made without
        ' moving to another row.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    ''' <summary>
    ''' Checks a row with an empty first cell. It is refused if any cell from the second column to
    ''' the second-to-last holds a value other than a Boolean. For example, a row with only a name
    ''' filled in is refused, while an untouched new row passes this test and its edit is cancelled.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim checkvrstica As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            ' The last column is left out of this check (Count - 2), and checkbox Booleans do not
            ' count as entered data.
            For nc As Integer = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(nc).Value) Then
                    If Not DGtabela.Rows(e.RowIndex).Cells(nc).Value.GetType.Name = "Boolean" Then
                        checkvrstica = False
                        Exit For
                    End If
                End If
            Next
            If Not checkvrstica Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra je obvezen podatek!"
                MsgBox("Šifra ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
                Exit Sub
            End If

            ' Cancelling the edit drops the blank row. DoEvents lets the pending window messages
            ' run before validation continues.
            Me.TABELABindingSource.CancelEdit()
            Application.DoEvents()
        Else
            ' A row that has a key clears any error left from an earlier rejected attempt.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded
    End Sub


    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cell As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        ' The check runs only while the user is editing the cell, so values set in code are not
        ' tested here.
        If Not cell.IsInEditMode Then Exit Sub
        Dim ctl As Control = DGtabela.EditingControl
        Dim ti As Integer
        Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Case "dgcolsifra"
                Dim rw As Integer = DGtabela.CurrentCellAddress.Y
                ' Compares the typed text, not yet committed, with the keys in the binding source.
                ' If "02" is typed in row 5 while "02" sits at row 1, Find returns 1, which is not
                ' 5, and the edit is refused. This relies on binding-source positions matching
                ' grid row indexes.
                ti = TABELABindingSource.Find(sifkljuc, ctl.Text)
                If ti >= 0 Then
                    If Not ti = rw Then
                        MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                    End If
                End If
        End Select
    End Sub

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As System.Windows.Forms.TextBox
        tb = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            ' The maximum length comes from the size of the bound field in the loaded table, so
            ' users cannot type past what the column can store.
            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            ' Grid columns 0 and 7 are forced to upper case; every other text column keeps normal
            ' casing.
            If DGtabela.CurrentCell.ColumnIndex = 0 Or DGtabela.CurrentCell.ColumnIndex = 7 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets table prisp to a fixed list of twelve rows (01 to 09, 15, 16 and 99). If a log
    ''' connection exists, each current row is first logged as a delete. The inserts themselves are
    ''' not logged, which matches the RowUpdated handlers.
    ''' </summary>
    Private Sub NapolniPrispevkeLoceniSklici()
        Dim tab As DataTable
        Dim dr As DataRow

        If Not IsNothing(ocnODlog) Then
            tab = WNDATA.getdt(ocnod, "select * from prisp")
            For Each dr In tab.Rows
                WNDATA.Pisi_DBlog(ocnODlog, "prisp", StatementType.Delete, dr, True)
            Next
        End If
        ' The old rows are removed before the inserts, so the fixed keys cannot collide with keys
        ' already in the table.
        WNDATA.CNexecute(ocnod, "delete * from prisp")

        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"01", "Prisp.iz plač za zdravstvo", 6.36, "1", "01100-8883000073", "19", "45004", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"02", "Prisp.iz plač za pok. in inv.", 15.5, "1", "01100-8882000003", "19", "44008", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"03", "Prisp.iz plač za zaposlovanje", 0.14, "1", "01100-8881000030", "19", "42005", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"04", "Prisp.iz plač za starš.varstvo", 0.1, "1", "01100-8881000030", "19", "43001", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"05", "Prisp.na plače za zdravstvo", 6.56, "2", "01100-8883000073", "19", "45004", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"06", "Prisp.na plače za pok. in inv.", 8.85, "2", "01100-8882000003", "19", "44008", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"07", "Prisp.na plače za zaposlovanje", 0.06, "2", "01100-8881000030", "19", "42005", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"08", "Prisp.na plače za starš.varstvo", 0.1, "2", "01100-8881000030", "19", "43001", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"09", "Prisp.na plače za zav.poškodb", 0.53, "2", "01100-8883000073", "19", "45004", "N"})

        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"15", "Pok.in inv.od raz.do min.plače", 15.5, "2", "01100-8882000003", "19", "44008", "N"})

        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"16", "Pok.in inv.od nepl.odsotnosti", 15.5, "2", "01100-8882000003", "19", "44008", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"99", "Akontacija dohodnine", 0.0, "5", "01100-8881000030", "19", "40002", "N"})

    End Sub
    ''' <summary>
    ''' Writes the same twelve keys, names, rates and types as NapolniPrispevkeLoceniSklici. It
    ''' differs in the sklic value of several rows, and it does not log the rows it deletes.
    ''' </summary>
    Private Sub NapolniPrispevke()

        WNDATA.CNexecute(ocnod, "delete * from prisp")

        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"01", "Prisp.iz plač za zdravstvo", 6.36, "1", "01100-8883000073", "19", "45004", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"02", "Prisp.iz plač za pok. in inv.", 15.5, "1", "01100-8882000003", "19", "44008", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"03", "Prisp.iz plač za zaposlovanje", 0.14, "1", "01100-8881000030", "19", "99996", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"04", "Prisp.iz plač za starš.varstvo", 0.1, "1", "01100-8881000030", "19", "99996", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"05", "Prisp.na plače za zdravstvo", 6.56, "2", "01100-8883000073", "19", "45004", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"06", "Prisp.na plače za pok. in inv.", 8.85, "2", "01100-8882000003", "19", "44008", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"07", "Prisp.na plače za zaposlovanje", 0.06, "2", "01100-8881000030", "19", "99996", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"08", "Prisp.na plače za starš.varstvo", 0.1, "2", "01100-8881000030", "19", "99996", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"09", "Prisp.na plače za zav.poškodb", 0.53, "2", "01100-8883000073", "19", "45004", "N"})

        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"15", "Pok.in inv.od raz.do min.plače", 15.5, "2", "01100-8882000003", "19", "44008", "N"})

        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"16", "Pok.in inv.od nepl.odsotnosti", 15.5, "2", "01100-8882000003", "19", "44008", "N"})
        WNDATA.INSERTDR(ocnod, "prisp", _
        New String() {"sifra", "naziv", "procent", "tip", "ziro", "model", "sklic", "ben"}, _
        New Object() {"99", "Akontacija dohodnine", 0.0, "5", "01100-8881000030", "19", "99996", "N"})

    End Sub

    Private Sub ToolStripButtonPonastavi_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonPonastavi.Click
        If MsgBox("Ste prepričani, da želite ponastaviti šifrant prispevkov  - obstoječa vsebina v šifrantu se bo prekrila?", MsgBoxStyle.YesNo, "Opozorilo") = MsgBoxResult.Yes Then
            SetHourglass()
            ' The reset writes straight to the database, and odpriDS then reloads the grid so it
            ' shows the new rows.
            NapolniPrispevkeLoceniSklici()
            Setnormal()
            odpriDS()
            MsgBox("Prispevki so ponastavljeni.", MsgBoxStyle.Information, "Opravilo je končano!")
        End If
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' This is a string comparison, so "01", "02" and "03" are allowed and "04" is not; a log
        ' connection is also needed.
        If M_nivo <= "03" Then
            If Not IsNothing(ocnODlog) Then
                Dim nazivsifre As String = ""
                If Not IsNothing(TABELABindingSource.Current) Then
                    ' The current row's SIFRA is passed to the history form, or an empty string if
                    ' no row is current.
                    nazivsifre = Fnc(TABELABindingSource.Current("SIFRA"))
                End If
                Dim obrazec As New sifzgodovinaTAB("OD", ocnODlog, "PRISP", "SIFRA", "NAZIV", "Šifra prispevka", nazivsifre, "")
                obrazec.Show()
            End If
        End If
    End Sub
End Class
