' Shows every row of the zasprisp table in the grid DGtabela through TABELABindingSource and
' writes edits back through the data adapter DAtabela. odpriDS loads the DataSet and attaches the
' RowUpdated handlers, so it must run before any save. ListChanged raises TabelaUpdate whenever
' the DataSet has changes, and RowValidated or Validated then call sqlupdate; deleting a row and
' closing the form save directly. Each update or delete the adapter sends is written to the log
' connection. Row and cell validation keep the key column filled and unique, and search, filter,
' print and export are handed to vbmir.
Imports System.ComponentModel

Public Class sifSPprisp


    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before odpriDS binds any data; Sif_FormClosing passes the same form and grid to
        ' vbmir.Shrani_TABformo.
        vbmir.Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
    End Sub
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        vbmir.Shrani_TABformo(Me, DGtabela)
        ' EndEdit commits the cell still being edited; otherwise that last change would not be in
        ' the DataSet when it is saved. A new row is left to the grid, which checks it and saves it or
        ' drops it while blank after this (ucTabela).
        If Not IsNothing(TABELABindingSource.Current) AndAlso Not TABELABindingSource.Current.IsNew Then
            TABELABindingSource.EndEdit()
            sqlupdate()
        End If
        ' Closing always goes on, also when sqlupdate only showed an error message.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Stays Nothing until odpriDS has run; sqlupdate, ListChanged and EditingControlShowing all
    ''' read it, and odpriDS passes it back into getds on a reload.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Untyped so it can hold either an OleDb or a SqlClient adapter; the call to
    ''' daaddhanlerzasprisp is then bound late and picks the overload by the adapter's run-time
    ''' type.
    ''' </summary>
    Dim DAtabela

    Public Sub odpriDS()
        Dim sqlstring As String = "select *  from zasprisp "
        Try
            ' dsTABELA goes in as an argument as well as taking the result, and DAtabela is tested
            ' for Nothing afterwards.
            dsTABELA = WNDATA.getds(WNDATA.ocnod, sqlstring, DAtabela, True, dsTABELA)
            ' Only the designer's columns are shown, each bound through its DataPropertyName.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Outside the Try, so it runs after a failed load too, guarded by the Nothing check.
        If DAtabela IsNot Nothing Then daaddhanlerzasprisp(DAtabela)
    End Sub
    '##################################################
    '# log zapis
    Public Sub daaddhanlerzasprisp(ByVal da As OleDb.OleDbDataAdapter)
        ' Removing first keeps a second odpriDS call from subscribing twice, so each row is logged
        ' once; removing a handler that was never added does nothing.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedzasprisp
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedzasprisp
    End Sub
    Public Sub daaddhanlerzasprisp(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedzasprisp
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedzasprisp
    End Sub
    Private Sub oleOnRowUpdatedzasprisp(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        ' Inserts are skipped; updates and deletes are logged with their row, and the SqlClient
        ' handler below does the same.
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "zasprisp", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub sqlOnRowUpdatedzasprisp(ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "zasprisp", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character 13 is the carriage return that Enter produces; the search then runs exactly
        ' like the toolbar button.
        If Asc(e.KeyChar) = 13 Then
            vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub
    Private Sub ToolStripButtonIsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        vbmir.dgPrint(DGtabela, Text, False)
    End Sub
    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        vbmir.TabelaVexcel(DGtabela)
    End Sub
    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        vbmir.TabelaVword(DGtabela, Text)
    End Sub

    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Switches the grid to read-only. The two buttons swap visibility so only one shows at a
        ' time, and AddNewItem.Enabled also gates the Insert key in DGTabelaKeyDown.
        DGtabela.ReadOnly = True
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub
    Private Sub Citajgumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        DGtabela.ReadOnly = False
        DGtabela.AllowUserToAddRows = True
        DGtabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub
    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        DGtabela.NoviZapis(True)
    End Sub
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        ' Only Yes deletes; No and Cancel both leave the row.
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", vbYesNoCancel, "Opozorilo") = vbYes Then
            Try
                ' Current is a DataRowView reached late-bound; Delete only marks the row, and
                ' sqlupdate then sends the delete at once, which also writes the log entry.
                TABELABindingSource.Current.row.delete()
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' For key messages WParam carries the virtual key code.
        Dim keyCode As Keys = CType(msg.WParam.ToInt32(), Keys)
        ProcessCmdKey = False
        If keyCode = Keys.Enter Or keyCode = Keys.Return Then
            If (keyCode = Keys.Enter Or keyCode = Keys.Return) And Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
                If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                    ' Enter inside a text cell editor becomes Tab, which commits the cell and
                    ' moves on; returning True swallows the Enter.
                    System.Windows.Forms.SendKeys.Send("{tab}")
                    Return True
                End If
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        With DGtabela
            ' Insert adds a new row only in edit mode, which is when AddNewItem is enabled.
            If e.KeyCode = Keys.Insert And AddNewItem.Enabled = True Then
                .NoviZapis(True)
            ElseIf e.KeyData = Keys.Enter Or e.KeyData = Keys.Return Then
                Dim col As Integer
                Dim row As Integer
                col = .CurrentCell.ColumnIndex
                row = .CurrentCell.RowIndex
                'Move one cell to the right
                If row <> .NewRowIndex Then
                    If col = .Columns.Count - 1 Then
                        col = -1
                    End If
                    Do While .Item(col + 1, row).Visible = False And col < .Columns.Count
                        col = col + 1
                        If col = .Columns.Count - 1 Then col = -1
                    Loop
                    .CurrentCell = .Item(col + 1, row)
                End If
                ' Marked handled on the new row as well, so the grid's own Enter never moves down
                ' a row.
                e.Handled = True
            End If
        End With
    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Fills the filter box with the current cell's displayed text; the empty Catch covers
            ' a grid with no current cell.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' The same call as the FilterZIzločitvijoVsebine item, with False instead of True as the
        ' fourth argument.
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' An empty Filter shows all rows again, and FilterCaption rebuilds the window title
        ' without a filter.
        TABELABindingSource.Filter = ""
        Text = vbmir.FilterCaption(Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' A string comparison: empty or blank text is not greater than a space, so it sets no
        ' filter. If NastaviFilter returns False, the caption stays unchanged.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Text = vbmir.FilterCaption(Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
    Public Sub sqlupdate()
        ' On failure TabelaUpdate stays True and the changes stay pending, so the next
        ' RowValidated or Validated tries the update again.
        If dsTABELA.HasChanges Then
            Try
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Set by ListChanged while the DataSet has changes; cleared only by a successful update.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False

    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        ' ListChanged can fire while dsTABELA is still Nothing.
        If Not (dsTABELA Is Nothing) Then
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If

    End Sub
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        ' Saves each time the user leaves a changed row; DGTabelaValidated below also covers focus
        ' leaving the grid.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        If e.ColumnIndex >= 0 Then
            Dim dgcolname As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
        End If
    End Sub

    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        ' preveris ali je kljuc prazen
        Dim ok = True
        ' The key is column 0. Columns 1 to Count-2 are checked, so with 5 columns that is 1 to 3.
        ' Any non-empty, non-Boolean value refuses the row; otherwise the row counts as blank and
        ' its edit is cancelled, which drops a new row.
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            For i = 1 To DGtabela.Columns.Count - 2
                If Not vbmir.IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value) Then
                    If DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name <> "Boolean" Then
                        ok = False
                        Exit For
                    End If
                End If
            Next i
            If Not ok Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra je obvezen podatek!"
                MsgBox("Šifra ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
            Exit Sub
        End If
        ' A row whose key is present loses any earlier error text.
        DGtabela.Rows(e.RowIndex).ErrorText = ""
    End Sub
    ''' <summary>
    ''' Column name passed to TABELABindingSource.Find and to vbmir.DGisci.
    ''' </summary>
    Dim sifkljuc As String = "Sifra"
    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cell As DataGridViewCell = DGtabela.Item(e.ColumnIndex, e.RowIndex)
        ' Only a value the user typed into the editor is checked.
        If cell.IsInEditMode Then
            Dim tb As Control = DGtabela.EditingControl
            Dim hcol As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Select Case hcol
                Case "dgcolsifra"
                    Dim ii As Integer
                    Dim fndi As Integer
                    ii = DGtabela.CurrentCellAddress.Y
                    ' Both indexes are list positions of the bound source. If the code is found at
                    ' 7 while row 2 is edited, the edit is refused; if it is found at 2, it is the
                    ' row itself.
                    fndi = TABELABindingSource.Find(sifkljuc, tb.Text)
                    If fndi >= 0 AndAlso fndi <> ii Then
                        MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                    End If
            End Select
        End If
    End Sub
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tBox As TextBox = TryCast(e.Control, TextBox)
        If tBox IsNot Nothing Then
            ' Length limit comes from the DataTable column that the grid column is bound to.
            tBox.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            ' The grid reuses one editing TextBox for many cells, so casing is set back to Normal
            ' for every column other than column 0 and oznaka.
            If DGtabela.CurrentCell.ColumnIndex = 0 Or DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName.ToLower = "oznaka" Then
                tBox.CharacterCasing = CharacterCasing.Upper
            Else
                tBox.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' A string comparison, so levels "01" to "03" pass. It needs the log connection, and it
        ' passes the current row's SIFRA, or an empty string when there is no current row.
        If vbmir.M_nivo <= "03" Then
            If Not IsNothing(WNDATA.ocnODlog) Then
                Dim zgodovinadogodkov As String = ""
                If Not IsNothing(TABELABindingSource.Current) Then
                    zgodovinadogodkov = vbmir.Fnc(TABELABindingSource.Current("SIFRA"))
                End If
                Dim zac As New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "zasPRISP", "SIFRA", "NAZIV", "Šifra prispevka", zgodovinadogodkov, "")
                zac.Show()
            End If
        End If

    End Sub

End Class
