' Shows the olajsave table in an editable grid and writes each change back to the database. The
' Type column picks from a fixed list of three codes. odpriDS fills dsTABELA and gets the adapter
' DAtabela. Grid edits raise ListChanged, which sets TabelaUpdate. Leaving a row or the grid then
' calls sqlupdate, which sends the changes through the adapter. The adapter's RowUpdated handlers
' pass each update or delete to Pisi_DBlog. A read-only mode and an edit mode swap which toolbar
' buttons are active.
Imports wn.WNApp
Imports CYTELIO.WNDATA
Partial Public Class sifolajsave
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled by odpriDS and bound to the grid; sqlupdate sends this same dataset back through
    ''' DAtabela, so both must come from the one getds call.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Left untyped, so it can hold either an OleDb or a SqlClient adapter; the Update call and the
    ''' choice of daaddhanlerolajsave overload are resolved at run time from the object actually
    ''' stored.
    ''' </summary>
    Dim DAtabela

    ''' <summary>
    ''' Set by ListChanged while the dataset has pending changes and cleared after a successful
    ''' Update; it gates the writes done from RowValidated and Validated.
    ''' </summary>
    Dim TabelaUpdate As Boolean
    Dim sifkljuc As String

    Friend WithEvents TabelabindingNavigator As System.Windows.Forms.BindingNavigator
    Friend WithEvents AddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents iscitext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents Pisigumb As System.Windows.Forms.ToolStripButton
    Friend WithEvents Citajgumb As System.Windows.Forms.ToolStripButton
    Friend WithEvents Filtermenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents filtertext As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripComboBox1 As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents dgcolsifra As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcoltip As System.Windows.Forms.DataGridViewComboBoxColumn

    ''' <summary>
    ''' Citaj_TABformo at load and Shrani_TABformo at close are called as a pair on the same grid;
    ''' the data is opened after the first call.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Shrani_TABformo(Me, DGTabela)
        e.Cancel = False
    End Sub

    Sub odpriDS()
        Dim sqlnd = "select *  from olajsave "

        ' An in-memory lookup for the Type combo: the oznaka code is what gets stored and opis is
        ' what the list shows.
        Dim VirDt = New DataTable
        VirDt.Columns.Add("oznaka")
        VirDt.Columns.Add("opis")
        VirDt.Rows.Add("S", "Splošna olajšava")
        VirDt.Rows.Add("P", "Posebna (otroci)")
        ' Codes are single characters, as the grid shows only the first character of a type
        ' value.
        VirDt.Rows.Add("O", "Osebna ")

        ' Fetched from the grid's Columns by name, so it stays tied to the column named
        ' "dgcoltip".
        Dim dgcoltip = CType(Me.DGtabela.Columns.Item("dgcoltip"), DataGridViewComboBoxColumn)
        dgcoltip.DataSource = VirDt
        dgcoltip.ValueMember = VirDt.Columns.Item(0).ColumnName
        dgcoltip.DisplayMember = VirDt.Columns.Item(1).ColumnName


        Try


            ' DAtabela is passed in here and checked after the call; sqlupdate later calls Update
            ' on whatever adapter it holds.
            dsTABELA = getds(ocnod, sqlnd, DAtabela, True, dsTABELA)


            ' With generation off, only the columns defined on the grid appear, each bound by its
            ' DataPropertyName.
            DGtabela.AutoGenerateColumns = False

            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

          
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


        ' Hooks the update logging only when an adapter was obtained; the overload that runs
        ' depends on whether it is OleDb or SqlClient.
        If DAtabela IsNot Nothing Then daaddhanlerolajsave(DAtabela)

    End Sub

    Sub daaddhanlerolajsave(da As OleDb.OleDbDataAdapter)
        ' Removing before adding keeps the handler attached once if odpriDS runs again; removing a
        ' handler that is not attached does nothing.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedolajsave
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedolajsave
    End Sub


    Sub daaddhanlerolajsave(da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedolajsave
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedolajsave
    End Sub
    ''' <summary>
    ''' spremeni podatke v logiranju 
    ''' </summary>
    Private Sub oleOnRowUpdatedolajsave(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)

        ' Inserts are not logged here; updates and deletes pass their statement type and row to
        ' Pisi_DBlog.
        If args.StatementType <> StatementType.Insert Then
            Pisi_DBlog(ocNODlog, "olajsave", args.StatementType, args.Row, True)
        End If

    End Sub

    Private Sub sqlOnRowUpdatedolajsave(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)

        ' Same rule as the OleDb handler, for a SqlClient adapter.
        If args.StatementType <> StatementType.Insert Then
            Pisi_DBlog(ocNODlog, "olajsave", args.StatementType, args.Row, True)
        End If

    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character 13 is Enter, so pressing Enter in the search box runs the same search as the
        ' search button.
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        dgPrint(DGtabela, Text, False)
    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Switches to read-only mode. Citajgumb_Click sets the same five things the opposite way,
        ' so exactly one of the two buttons is visible.
        DGTabela.ReadOnly = True
        DGTabela.AllowUserToAddRows = False
        DGTabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False

    End Sub

    Private Sub Citajgumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        DGTabela.ReadOnly = False
        DGTabela.AllowUserToAddRows = True
        DGTabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True

    End Sub

    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        DGTabela.NoviZapis(True)
    End Sub

    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close

        ' Position is negative when there is no current row; only a Yes answer deletes, and No or
        ' Cancel leave the row.
        If TABELABindingSource.Position >= 0 AndAlso MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                ' Writes the deletion at once instead of waiting for a row or grid validation
                ' event.
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)

            End Try

        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Takes the key code from WParam, so modifier keys are not part of the comparison.
        Dim code As Keys = msg.WParam.ToInt32()
        ProcessCmdKey = False

        If code = Keys.Enter Or code = Keys.Return Then
            ' Only while a text cell is being edited, Enter is turned into Tab, so the focus moves
            ' to the next cell instead of ending the edit and going down.
            If Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
                If DGTabela.CurrentCellAddress.X < DGTabela.ColumnCount Then
                    SendKeys.Send("{tab}")
                    Return True
                End If
            End If
        End If

        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGTabela.KeyDown
        ' Insert adds a row only in edit mode, the only mode in which AddNewItem is enabled.
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled = True Then
            DGTabela.NoviZapis(True)
            ' ki vnaset skrijes vidnt v gridu
        ElseIf e.KeyData = Keys.Enter Then
            Dim cindex As Integer = DGTabela.CurrentCell.ColumnIndex
            Dim rindex As Integer = DGTabela.CurrentCell.RowIndex
            If rindex <> DGTabela.NewRowIndex Then
                ' Moves right to the next visible column on the same row, wrapping at the end.
                ' With four columns and the current cell in column 1, if column 2 is hidden the
                ' loop sets cindex to 2, finds column 3 visible and selects it. From column 3 it
                ' wraps to column 0.
                If cindex = DGTabela.Columns.Count - 1 Then cindex = -1
                Do Until DGTabela.Item(cindex + 1, rindex).Visible = True Or cindex >= DGTabela.Columns.Count
                    cindex = cindex + 1
                    If cindex = DGTabela.Columns.Count - 1 Then cindex = -1
                Loop

                DGTabela.CurrentCell = DGTabela.Item(cindex + 1, rindex)
            End If

            ' Marks the key handled so the grid does not also apply its default Enter move to the
            ' next row.
            e.Handled = True
        End If
    End Sub
    Private Sub Filtermenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Prefills the filter box with the current cell's displayed text; if that fails, for
            ' example with no current cell, the previous text is kept.
            filtertext.Text = CStr(DGTabela.CurrentCell.FormattedValue)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' Same call as the other filter item except for the fifth argument, False here and True
        ' there.
        DGsetfilter(DGTabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Text)
    End Sub
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' An empty Filter shows every row again, and the caption is rebuilt with no filter.
        TABELABindingSource.Filter = ""
        Text = FilterCaption(Text, "")
    End Sub
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGTabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Text)

    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Late-bound string comparison that skips an empty or single-space selection.
        If sender.text > " " Then
            ' If NastaviFilter reports failure, the caption and menu are left as they are.
            If Not NastaviFilter(DGTabela, TABELABindingSource, sender.text) Then Exit Sub
            Text = FilterCaption(Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGTabela.Focus()
        End If

    End Sub

    Sub sqlupdate()
        ' Update sends every pending insert, update and delete and raises RowUpdated for each row.
        ' The flag is cleared only on success, so a failed write is tried again at the next
        ' validation.
        If dsTABELA.HasChanges Then
            Try

                DAtabela.Update(dsTABELA)

                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        ' dsTABELA is Nothing until odpriDS has filled it, so list changes during binding set
        ' nothing.
        If Not dsTABELA Is Nothing AndAlso dsTABELA.HasChanges Then
            TabelaUpdate = True
        End If


    End Sub
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGTabela.RowValidated
        ' Saves when the user leaves a changed row.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub
    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGTabela.Validated
        ' Also saves when focus leaves the grid, covering an edit made without changing rows.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub

    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGTabela.CellFormatting
        ' A negative column index is the row header, which has no value to format.
        If e.ColumnIndex < 0 Then Exit Sub
        Dim colname = DGTabela.Columns.Item(e.ColumnIndex).Name.ToLower
        Select Case colname
            Case "dgcoltip" 'uskladiš v bazo kot string ali format ni == da se znebiš spaceov '
                ' Shows only the first character of the stored type, so a padded value such as "S
                ' " displays as "S" and matches a combo code.
                If Fnc(e.Value) > "" Then
                    e.Value = Strings.Left(e.Value, 1)
                End If

        End Select
    End Sub

    Private Sub DGtabela_RowValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGTabela.RowValidating
        Dim valueok As Boolean = True
        ' With an empty key, the loop looks at columns 1 to Count-2 for any value that is not
        ' empty and not Boolean. If it finds one, the row has data but no Šifra and leaving it is
        ' refused. If it finds none, the blank row is discarded by cancelling the edit.
        If IsDBNull(DGTabela.Rows(e.RowIndex).Cells.Item(0).Value) Then
            For i = 1 To DGTabela.Columns.Count - 2
                If Not IsnullE(DGTabela.Rows(e.RowIndex).Cells.Item(i).Value) AndAlso DGTabela.Rows(e.RowIndex).Cells.Item(i).Value.GetType.Name <> "Boolean" Then
                    valueok = False
                    Exit For
                End If
            Next

            If Not valueok Then
                e.Cancel = True
                DGTabela.Rows(e.RowIndex).ErrorText = "Šifra je obvezen podatek!"
                MsgBox("Šifra ne sme biti prazna!", MsgBoxStyle.Exclamation, "Napaka")
            Else
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            ' A row that has a key clears any error text left from an earlier refusal.
            DGTabela.Rows(e.RowIndex).ErrorText = ""

        End If
    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGTabela.DefaultValuesNeeded


    End Sub
   
   
    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGTabela.CellValidating
        ' Runs only while the cell is in edit mode. For the Šifra column, the typed text is looked
        ' up in the sifra field. A match on another row is refused, but a match on the same row is
        ' allowed. Example: typing A on row 3 while row 0 holds A gives k=0 and j=3, so the edit
        ' is cancelled and the editor stays open.
        Dim Celltest As DataGridViewCell = DGTabela(e.ColumnIndex, e.RowIndex)
        If Celltest.IsInEditMode = True Then
            Dim k As Integer
            Dim j As Integer
            Dim ctrltest As Control = DGTabela.EditingControl
            Select Case DGTabela.Columns.Item(e.ColumnIndex).Name.ToLower
                Case "dgcolsifra"
                    j = DGTabela.CurrentCellAddress.Y
                    k = TABELABindingSource.Find("sifra", ctrltest.Text)

                    If k >= 0 AndAlso k <> j Then
                        MsgBox("Ta šifra že obstaja!", MsgBoxStyle.Exclamation, "Napaka")
                        e.Cancel = True

                    End If


            End Select
        End If
    End Sub


    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGTabela.EditingControlShowing
        Dim TextBox_Edit As TextBox = TryCast(e.Control, TextBox)
        If TextBox_Edit IsNot Nothing Then
            ' The text length is capped at the size of the bound field, and only columns 0 and 2
            ' are forced to upper case.
            TextBox_Edit.MaxLength = DTFieldssize(dsTABELA.Tables(0), DGTabela.Columns(DGTabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGTabela.CurrentCell.ColumnIndex = 0 Or DGTabela.CurrentCell.ColumnIndex = 2 Then
                TextBox_Edit.CharacterCasing = CharacterCasing.Upper
            Else
                TextBox_Edit.CharacterCasing = CharacterCasing.Normal
            End If

        End If
    End Sub

    Private Sub DGtabela_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGTabela.DataError
        ' Only a DataError whose message is exactly this text is cancelled; every other error
        ' keeps the grid's default handling.
        If e.Exception.Message = "Neveljavna vrednost!" Then
            e.Cancel = True
        End If
    End Sub

End Class
