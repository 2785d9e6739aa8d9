' A grid form for editing rows that pair a delavec with an strm and a PROCENT, bound through
' TABELABindingSource to dsTABELA and written back with DAtabela. The grid switches between a
' read-only view and an edit mode. In edit mode each code is checked against its lookup table and
' against duplicate pairs while it is typed, and rows missing a required value are rejected or
' dropped. The ListChanged handler raises TabelaUpdate when the dataset has pending changes, and
' row or grid validation then calls sqlupdate to save. A separate button rebuilds a period's strm*
' tables by splitting the prometvp, prometp, prometd and prometo entries across the stored shares.
Partial Public Class sifdelstrm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the grid to the read-only view: no edits, adds or deletes, and Citajgumb is shown in
    ''' place of Pisigumb.
    ''' </summary>
    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        DGtabela.ReadOnly = True
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub

    Private Sub Citajgumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        TabelaZapisanje()
    End Sub

    ''' <summary>
    ''' Puts the grid into edit mode and is the inverse of Pisigumb_Click. AllowUserToAddRows stays
    ''' False, so new rows come only through novi.
    ''' </summary>
    Sub TabelaZapisanje()
        DGtabela.ReadOnly = False
        For Each c As DataGridViewColumn In DGtabela.Columns : c.ReadOnly = False : Next ' Mono keeps the designer's column flags that .NET drops while the grid is read-only
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub

    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        novi()
    End Sub
    Sub novi()
        ' The current row is committed and saved before a new one is added, but only when both
        ' strm and delavec are filled. An incomplete current row is left pending.
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not vbmir.IsnullE(TABELABindingSource.Current("strm")) AndAlso Not vbmir.IsnullE(TABELABindingSource.Current("delavec")) Then
                TABELABindingSource.EndEdit()
                sqlupdate()
            End If
        End If
        If DGtabela.ReadOnly = True Then TabelaZapisanje()
        DGtabela.Focus() ' a filter box left is validated (and the list loaded) before the row is added
        DodajVrstico(TABELABindingSource)
        ' Passing Nothing as the event args works because the handler reads only
        ' TabelaBindingSource.Current, which is now the new row, and sets its PROCENT to 100.
        DGtabela_DefaultValuesNeeded(DGtabela, Nothing) ' the grid raises no DefaultValuesNeeded for a row added through the binding source (Mono)
        ' Puts the current cell at column 0 of the row at the binding source's Position, which is
        ' the column typed in upper case.
        DGtabela.CurrentCell = DGtabela(0, TABELABindingSource.Position)
    End Sub
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        'Izbrisat zapis
        'Spremenljivke       ------------------------------------------------
        Dim cpos As Integer
        ' There is nothing to delete without a current item. Only an explicit Yes goes on, so No
        ' and Cancel both abort.
        If IsNothing(TABELABindingSource.Current) Then Exit Sub
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") <> MsgBoxResult.Yes Then Exit Sub

        Try
            cpos = TABELABindingSource.Position
            If cpos < 0 Then Exit Sub

            ' Pending edits are dropped first. If the pending item was a new row, CancelEdit
            ' removes it and the position can shift, so the delete runs only when Position still
            ' equals the saved cpos.
            TABELABindingSource.CancelEdit()
            Application.DoEvents()
            If TabelaBindingSource.Position = cpos Then
                ' The DataRow behind the current view item is marked deleted, and sqlupdate then
                ' sends the deletion to the database.
                TabelaBindingSource.Current.row.delete()
                sqlupdate()
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)
        End Try
    End Sub
    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        ' Row-header cells come with a negative column index and are skipped.
        If e.ColumnIndex < 0 Then Exit Sub
        Dim tcname As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
    End Sub
    'novo---------------------------------------------
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim wParam As Keys = msg.WParam.ToInt32
        processcmdkey = False
        ' Enter on the focused grid (not while a cell is edited) goes straight to DGTabelaKeyDown
        ' and is consumed here.
        If keyData = Keys.Enter AndAlso DGtabela.Focused Then DGTabelaKeyDown(DGtabela, New KeyEventArgs(keyData)) : Return True ' Mono's grid also moves down after a KeyDown that handled Enter
        ' While a text cell is being edited, Enter is replaced by Tab, so the edit is committed
        ' and the next cell becomes current.
        If (wParam = Keys.Enter Or wParam = Keys.Return) AndAlso Me.ActiveControl.GetType().Name = "DataGridViewTextBoxEditingControl" Then
            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Insert adds a row when AddNewItem is enabled. Enter moves to the next visible cell to the
    ''' right in the same row and wraps from the last column to the first. Example with four columns
    ''' and column 1 hidden: from column 0 the loop skips column 1 and lands on 2, and from column 3
    ''' xcol becomes -1 and column 0 is chosen.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        Dim xcol As Integer
        Dim yrow As Integer

        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            novi()
        ElseIf Not IsNothing(TABELABindingSource.Current) And e.KeyData = Keys.Enter Then
            xcol = DGtabela.CurrentCell.ColumnIndex
            yrow = DGtabela.CurrentCell.RowIndex
            ' The grid's new-row placeholder is not navigated, but Enter is still marked handled
            ' there.
            If yrow <> DGtabela.NewRowIndex Then
                If xcol = DGtabela.Columns.Count - 1 Then xcol = -1
                ' Each pass steps over one hidden column. Reaching the last column resets xcol to
                ' -1 so the search continues from column 0.
                Do While DGtabela(xcol + 1, yrow).Visible = False And xcol < DGtabela.Columns.Count
                    xcol += 1
                    If xcol = DGtabela.Columns.Count - 1 Then xcol = -1
                Loop
                DGtabela.CurrentCell = DGtabela(xcol + 1, yrow)
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Prefills the filter box with the current cell's displayed text. Without a current
            ' cell the exception is swallowed and the old text stays.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, tabelabindingsource, filtertext.Text, False, Toolstripcombobox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' An empty Filter shows every row again, and the caption is rebuilt for an empty filter.
        tabelabindingsource.Filter = ""
        Me.Text = vbmir.FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        ' Differs from the plain filter item only in passing True as the fourth argument to
        ' DGsetfilter.
        vbmir.DGsetfilter(DGtabela, tabelabindingsource, filtertext.Text, True, Toolstripcombobox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' The string comparison lets only text that sorts after a single space through, so an
        ' empty entry or a lone space sets no filter.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, tabelabindingsource, sender.text) Then Exit Sub
            Me.Text = vbmir.FilterCaption(Me.Text, tabelabindingsource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub

    Sub sqlupdate()
        ' Skips the round trip when the dataset has no pending changes.
        If Not dsTABELA.HasChanges Then Exit Sub
        If Not IsNothing(TABELABindingSource.Current) Then
            ' Only the current row gets today's date when its datumo is empty. Other changed rows
            ' are written as they are.
            If IsDBNull(TABELABindingSource.Current("datumo")) Then
                TABELABindingSource.Current("datumo") = Today
                TABELABindingSource.EndEdit()
            End If
        End If
        Try
            ' Update writes every added, changed and deleted row of dsTABELA. TabelaUpdate is
            ' cleared only on success, so after a failure the next row validation tries again.
            DAtabela.Update(dsTABELA)
            TabelaUpdate = False
        Catch ex As Exception
            MsgBox(ex.message)
        End Try
    End Sub

    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TabelaBindingSource.ListChanged
        ' The flag is raised only when the dataset really holds changes, and it is consumed by the
        ' RowValidated and Validated handlers.
        If Not Dstabela Is Nothing AndAlso Dstabela.HasChanges Then TabelaUpdate = True
    End Sub

    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        If tabelaupdate Then sqlupdate()
    End Sub

    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        ' KoncajVrstico ends the pending row through the RowValidating handler. If it reports
        ' failure, nothing is saved.
        If Not KoncajVrstico(DGtabela, TABELABindingSource, AddressOf DGtabela_RowValidating, sender Is DGtabela) Then Exit Sub
        If tabelaupdate Then sqlupdate()
    End Sub


    ''' <summary>
    ''' A row needs values in cells 0 and 2. When either is DBNull, the row is rejected if any of
    ''' cells 1 through Count-2 holds a non-empty value that is not Boolean; otherwise it counts as
    ''' blank and its edit is cancelled. The last column is never inspected.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim continu As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Or IsDBNull(DGtabela.Rows(e.RowIndex).Cells(2).Value) Then
            For i As Integer = 1 To DGtabela.Columns.Count - 2
                If Not vbmir.IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value) Then
                    If DGtabela.Rows(e.RowIndex).Cells(i).Value.GETtype().Name <> "Boolean" Then
                        continu = False
                        Exit For
                    End If
                End If
            Next
            If Not continu Then
                e.Cancel = True
                ' Cell 0 is tested first, so when both required values are missing only the
                ' employee message is shown.
                If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
                    DGtabela.Rows(e.RowIndex).ErrorText = "Zaposleni je obvezen podatek!"
                    MsgBox("Šifra zaposlenega ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
                Else
                    DGtabela.Rows(e.RowIndex).ErrorText = "Vrsta plačila je obvezen podatek!"
                    MsgBox("Stroškovno mesto ne sme biti prazno!", MsgBoxStyle.Exclamation, "Opozorilo")
                End If
            Else
                ' A row holding nothing but empty or Boolean cells is discarded instead of being
                ' reported.
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            ' Clears an earlier error marker once both required cells hold values.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub


    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded
        ' Writes through the binding source's current item rather than e.Row, so the handler works
        ' for any caller that has made the new row current.
        TabelaBindingSource.Current("PROCENT") = 100
    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        ' Only a cell in edit mode is checked. Its text is read from the editing control because
        ' the cell value is not committed yet.
        Dim cell As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        If Not cell.IsInEditMode Then Exit Sub
        Dim editCtl As Control = DGtabela.EditingControl()
        Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Case "dgcoldelavec"
                ' The code must exist in sifzaposleni, with single quotes doubled for the SQL
                ' literal. It also must not form, with the current row's strm, a pair already held
                ' by another row.
                If Not WNDATA.Najdiv(WNDATA.ocnod, "select oznaka from sifzaposleni where oznaka='" & editCtl.Text.Replace("'", "''") & "' ") Then
                    MsgBox("Zaposleni ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True
                ElseIf Not okrow(editCtl.Text, vbmir.Fnc(TABELABindingSource.Current("strm"))) Then
                    MsgBox("Delavec ima ta stroškovni nosilec že vnešen!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True
                    Dim dgc As DropDownEditingControl = TryCast(DGtabela.EditingControl, DropDownEditingControl)
                    dgc.ValidCancel = True
                End If
            Case "dgcolstrm"
                ' The code is looked up in nalogi on the ocnwis connection, not on ocnod, and is
                ' then checked for a duplicate pair with the current delavec.
                If Not WNDATA.Najdiv(WNDATA.ocnwis, "select nalog from nalogi where nalog='" & editCtl.Text.Replace("'", "''") & "' ") Then
                    MsgBox("Stroškovni nosilec ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True
                ElseIf Not okrow(vbmir.Fnc(TABELABindingSource.Current("delavec")), editCtl.Text) Then
                    MsgBox("Delavec ima ta stroškovni nosilec že vnešen!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True
                    Dim dgc As DropDownEditingControl = TryCast(DGtabela.EditingControl, DropDownEditingControl)
                    dgc.ValidCancel = True
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Scans the items of the binding source and returns False at the first row, other than the
    ''' current position, that has the same DELAVEC and STRM. Only rows visible through the current
    ''' filter are compared.
    ''' </summary>
    Function okrow(ByVal tdelavec As String, ByVal tvp As String) As Boolean
        okrow = True
        For i As Integer = 0 To TABELABindingSource.Count - 1
            If i <> TABELABindingSource.Position _
                AndAlso (TABELABindingSource(i)("DELAVEC") = tdelavec And TABELABindingSource(i)("STRM") = tvp) Then okrow = False : Exit For
        Next i
    End Function

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim dTextBox As TextBox = TryCast(e.Control, TextBox)
        If Not dTextBox Is Nothing Then
            ' MaxLength comes from the dataset's size for the column's bound field. Only column 0
            ' is forced to upper case, and other columns are reset to normal casing because
            ' editing controls can be reused.
            dTextBox.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                dTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
            Else
                dTextBox.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
            End If
        End If
    End Sub

    Private Sub DGOsnova_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGzap.Validated, DGstrm.Validated
        DGTabelaValidated(sender, e) ' a row typed in is saved before the list is loaded again
        If DGzap.Text & vbTab & DGstrm.Text <> nalozeno Then odpriDS() ' Mono validates these boxes on closing too, where a reload fails on the grid's cell
    End Sub

    Private Sub Buttonstrm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonstrm.Click
        ' Any earlier instance is disposed before a new one is shown, so frmstrm and frmzap each
        ' keep only one open form.
        If Not frmstrm Is Nothing Then frmstrm.Dispose()
        frmstrm = New Sifstrm
        frmstrm.Show()
    End Sub

    Private Sub Buttonzap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonzap.Click
        If Not frmzap Is Nothing Then frmzap.Dispose()
        frmzap = New sifzaposleni
        frmzap.Show()
    End Sub

    ''' <summary>
    ''' Prepares the period's entries split by cost centre: each row of prometvp, prometp, prometd
    ''' and prometo from UCDatumOd to UCDatumDo is copied (kopiraj) into its strm* twin once per
    ''' share of the employee, with the share's cost centre as nalog and its amounts in proportion
    ''' (the rounding rest on the last share). Pay entries are split only with CheckDelitevPlacil,
    ''' else they keep their own nalog; with CheckGledenaplacila the other entries follow the split
    ''' of the employee's pay, else the shares in strmdel. Entries of an employee without shares
    ''' are copied whole. The period's earlier preparation is replaced.
    ''' </summary>
    Private Sub Buttonpripravi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonpripravi.Click
        If IsNothing(UCDatumOd.Value) OrElse IsNothing(UCDatumDo.Value) Then
            MsgBox("Vnesite obdobje!", MsgBoxStyle.Exclamation, "Opozorilo")
            Exit Sub
        End If
        ' Both bounds are inclusive, and the same clause serves the delete from the strm* tables
        ' and the read from the source tables.
        Dim obdobje As String = " where datumo>=" & WNDATA.sqlDatevalue(WNDATA.ocnod, UCDatumOd.Value) & " and datumo<=" & WNDATA.sqlDatevalue(WNDATA.ocnod, UCDatumDo.Value)
        ' Only columns named here are split proportionally. All other columns are copied unchanged
        ' by kopiraj.
        Dim zneski() As String = {"ur", "dni", "osnova", "vrednost", "neizplacano", "neplacano", "prispevki", "davek", "neto", "tock", "olajsava"}
        SetHourglass()
        Try
            ' prometvp is processed first. With CheckGledenaplacila the other tables read
            ' strmprometvp, which must already hold this period's split pay.
            For Each tabela As String In New String() {"prometvp", "prometp", "prometd", "prometo"}
                ' The period's earlier preparation is removed before the rebuild, so running it
                ' twice gives the same result.
                WNDATA.CNexecute(WNDATA.ocnod, "delete from strm" & tabela & obdobje)
                Dim dav As Object = Nothing
                ' The schema of the target table is only used to create new rows of the right
                ' shape.
                Dim dtv As DataTable = WNDATA.getdsSchema(WNDATA.ocnod, "select * from strm" & tabela, dav, False).Tables(0)
                For Each rsiz As DataRow In WNDATA.getdt(WNDATA.ocnod, "select * from " & tabela & obdobje).Rows
                    Dim sql As String = "select strm, procent from strmdel where delavec=@delavec"
                    If tabela = "prometvp" AndAlso Not CheckDelitevPlacil.Checked Then
                        sql = ""
                    ElseIf tabela <> "prometvp" AndAlso CheckGledenaplacila.Checked Then
                        sql = "select nalog, sum(vrednost) from strmprometvp where delavec=@delavec and datumo=@datumo group by nalog"
                    End If
                    ' Sqlpar fills @delavec and @datumo from the source row in that order. An
                    ' empty sql yields an empty table, so the entry is copied whole.
                    Dim deli As DataTable = If(sql = "", New DataTable, WNDATA.getdt(WNDATA.ocnod, WNDATA.Sqlpar(sql, rsiz("delavec"), rsiz("datumo"))))
                    Dim vsota As Decimal = 0
                    For Each d As DataRow In deli.Rows
                        vsota += vbmir.Fn(d(1))
                    Next
                    ' A zero total would divide by zero in the split, so the entry is copied whole
                    ' instead.
                    If vsota = 0 Then deli = New DataTable
                    Dim ostanek As New Dictionary(Of String, Decimal)
                    ' Math.Max makes one pass when there are no shares, which gives one whole
                    ' copy.
                    For i As Integer = 0 To Math.Max(deli.Rows.Count, 1) - 1
                        Dim rsv As DataRow = dtv.NewRow
                        kopiraj(rsiz, rsv)
                        If deli.Rows.Count > 0 Then
                            rsv("nalog") = deli.Rows(i)(0)
                            For Each z As String In zneski
                                ' An amount is split only if the target column exists as Decimal
                                ' and the source value is not null.
                                If dtv.Columns.Contains(z) AndAlso dtv.Columns(z).DataType Is GetType(Decimal) AndAlso Not IsDBNull(rsiz(z)) Then
                                    If i = 0 Then ostanek(z) = rsiz(z)
                                    ' Each share except the last is rounded to two decimals, and
                                    ' the last takes what remains. Example: vrednost 100.00 with
                                    ' shares 1, 1 and 1 (vsota 3) gives 33.33, 33.33 and then
                                    ' 100.00 − 66.66 = 33.34.
                                    rsv(z) = If(i = deli.Rows.Count - 1, ostanek(z), Math.Round(rsiz(z) * vbmir.Fn(deli.Rows(i)(1)) / vsota, 2))
                                    ostanek(z) -= rsv(z)
                                End If
                            Next
                        End If
                        ' Each share becomes its own inserted row in the strm table.
                        WNDATA.INSERTDR(WNDATA.ocnod, "strm" & tabela, rsv)
                    Next
                Next
            Next
        Catch ex As Exception
            ' An error stops the remaining tables, but deletions and inserts already made stay in
            ' the database.
            MsgBox(ex.Message)
        End Try
        ' Placed after the Try block, so the cursor is restored whether or not an error was
        ' reported.
        Setnormal()
    End Sub

    ''' <summary>
    ''' Copies each target column by name from the source row, skipping KLJUC and UPSIZE_TS. DataRow
    ''' lookup by name is case-insensitive, so the upper-cased name still matches. A target column
    ''' missing from the source raises, which ends the preparation through the caller's Catch.
    ''' </summary>
    Sub kopiraj(ByVal rsiz As DataRow, ByVal rsv As DataRow)
        Dim kolona As String

        For s = 0 To rsv.Table.Columns.Count - 1
            kolona = rsv.Table.Columns(s).ColumnName.ToUpper
            If kolona <> "KLJUC" And kolona <> "UPSIZE_TS" Then rsv(s) = rsiz(kolona)
        Next
    End Sub

End Class
