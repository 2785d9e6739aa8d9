''' <summary>
''' A maintenance form for the "lestvica" table, loaded into DGtabela through TABELABindingSource
''' and saved back through the adapter kept in DAtabela. odpriDS loads the data and hooks the
''' adapter's RowUpdated events, which pass every non-insert change to Pisi_DBlog. Grid edits raise
''' ListChanged, which sets TabelaUpdate; row and grid validation then call sqlupdate, so changes
''' reach the database row by row. The form also checks input, moves between cells with Enter, and
''' offers search, filters and export. A reset button logs and deletes all rows, inserts a generated
''' scale of 45 rows and reloads.
''' </summary>
Public Class sifminulo

    ''' <summary>
    ''' Filled by getds and handed back to it as its last argument on each reload; sqlupdate saves
    ''' it through DAtabela.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so it can hold an OleDb or a SqlClient adapter, and Update and the
    ''' handler overload are resolved at run time.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged when the dataset has changes and cleared only after a successful Update,
    ''' so a failed save is tried again on the next validation.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column name used both for the search and for the duplicate check in CellValidating.
    ''' </summary>
    Dim sifkljuc As String = "let"

    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Runs before odpriDS, so the grid exists before any data is bound to it.
        Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()

    End Sub


    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Called on load and again after the reset, so it must be safe to repeat on the same form.
    ''' </summary>
    Public Sub odpriDS()

        Dim SQ As String
        SQ = "select *  from lestvica "
        Try
            dsTABELA = WNDATA.getds(WNDATA.ocnod, SQ, DAtabela, True, dsTABELA)

            DGtabela.AutoGenerateColumns = False

            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' This runs outside the Try and is skipped when loading left no adapter. DAtabela is
        ' untyped, so the overload is chosen at run time from the adapter's actual type.
        If DAtabela IsNot Nothing Then daaddhanlerlestvica(DAtabela)
    End Sub


    ''' <summary>
    ''' RemoveHandler before AddHandler keeps a single subscription when odpriDS runs again with the
    ''' same adapter; otherwise each change would be logged twice. Removing a handler that is not
    ''' attached does nothing.
    ''' </summary>
    Public Sub daaddhanlerlestvica(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedlestvica
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedlestvica
    End Sub
    Public Sub daaddhanlerlestvica(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedlestvica
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedlestvica
    End Sub

    ''' <summary>
    ''' Inserts are not logged; updates and deletes are passed on with their row and statement type.
    ''' </summary>
    Private Sub oleOnRowUpdatedlestvica(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then Pisi_DBlog(WNDATA.ocnODlog, "lestvica", args.StatementType, args.Row, True)
    End Sub

    Private Sub sqlOnRowUpdatedlestvica(ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then Pisi_DBlog(WNDATA.ocnODlog, "lestvica", args.StatementType, args.Row, True)
    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character code 13 is Enter, so the search starts only when Enter is pressed.
        If Asc(e.KeyChar) = 13 Then 'ce <enter>

            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If

    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        dgPrint(DGtabela, Me.Text, False)
    End Sub


    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGtabela, Me.Text)
    End Sub

    ''' <summary>
    ''' Puts the grid into read-only mode: no editing, adding or deleting, and the add and delete
    ''' buttons are disabled.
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

    ''' <summary>
    ''' Reverse of Pisigumb_Click: it turns editing, adding and deleting back on and swaps which
    ''' button is visible.
    ''' </summary>
    Private Sub Citajgumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        DGtabela.ReadOnly = False
        DGtabela.AllowUserToAddRows = True
        DGtabela.AllowUserToDeleteRows = True

        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub

    Private Sub AddNewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        DGtabela.NoviZapis(True)
    End Sub


    Private Sub DeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        ' If the cell being edited cannot be ended, nothing is deleted.
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        ' Only Yes deletes; No and Cancel both leave the record as it is.
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                ' Saves at once, so the deletion reaches the database without waiting for row
                ' validation.
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' While a cell's text editor is active, Enter is turned into Tab and returning True consumes
    ''' the key, so editing moves to the next cell instead of the row below.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim key As Keys = msg.WParam.ToInt32()
        ProcessCmdKey = False
        If key = Keys.Enter Or key = Keys.Return Then
            If Me.ActiveControl.GetType().Name = "DataGridViewTextBoxEditingControl" Then
                If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                    SendKeys.Send("{tab}")
                    Return True
                End If
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Insert adds a record only in edit mode, because it is gated on AddNewItem.Enabled.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            DGtabela.NoviZapis(True)
        ElseIf e.KeyData = Keys.Return Then
            Dim i As Integer = DGtabela.CurrentCell.ColumnIndex
            Dim j As Integer = DGtabela.CurrentCell.RowIndex
            ' Return on the new-row placeholder does not move the current cell, but it is still
            ' marked handled below.
            If j <> DGtabela.NewRowIndex Then
                ' -1 stands for "before the first column", so the target i + 1 wraps to 0. Example
                ' with 3 columns: from column 2, i = -1 and the target is 0; if column 0 is
                ' hidden, the loop makes i 0 and the target becomes 1.
                If i = DGtabela.Columns.Count - 1 Then
                    i = -1
                End If
                Do While Not DGtabela.Item(i + 1, j).Visible And i < DGtabela.Columns.Count
                    i = i + 1
                    If i = DGtabela.Columns.Count - 1 Then i = -1
                Loop
                DGtabela.CurrentCell = DGtabela(i + 1, j)
            End If
            ' Handling Return stops the grid from moving down a row.
            e.Handled = True
        End If

    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        ' Copies the current cell's shown value into the filter box; any error, such as there
        ' being no current cell, is ignored and the box keeps its text.
        Try
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub
    ''' <summary>
    ''' Same call as FilterToolStripMenuItem_Click, except that the fourth argument is True.
    ''' </summary>
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' sender is late-bound; an empty entry or a lone space does nothing.
        If sender.text > " " Then
            ' If NastaviFilter returns False, the caption and the menu stay as they were.
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Update writes inserts, updates and deletes through the adapter, which raises the RowUpdated
    ''' handlers that log the changes.
    ''' </summary>
    Public Sub sqlupdate()
        If dsTABELA.HasChanges() Then
            Try
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Only ever sets the flag; it is cleared only in sqlupdate.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If Not dsTABELA Is Nothing Then
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub

    Private Sub DGTabelaRowValidated(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        ' Saving after each validated row keeps unsaved edits to one row at a time.
        If TabelaUpdate Then sqlupdate()

    End Sub


    ''' <summary>
    ''' Catches changes that are still pending when focus leaves the grid.
    ''' </summary>
    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        If TabelaUpdate Then sqlupdate()
    End Sub

    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim OK As Boolean = True
        ' No key in column 0: the row counts as blank if every cell from 1 to Count-2 is null for
        ' IsnullE or holds a Boolean. A blank row is cancelled; any other value blocks leaving the
        ' row until a key is entered.
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            ' 1.Če ni ključ je v redu, 
            ' 2. če je key, morajo biti vse ostale ncll
            For n = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(n).Value) AndAlso DGtabela.Rows(e.RowIndex).Cells(n).Value.GetType().Name <> "Boolean" Then
                    OK = False
                    Exit For
                End If
            Next
            If Not OK Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Število let je obvezen podatek!"
                MsgBox("Število let ne sme biti prazno!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                ' Drops the blank row instead of saving a row without a key.
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim dgcel As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        ' Only a value typed in the editor is checked, not values set by code.
        If dgcel.IsInEditMode() Then
            Dim txbox As Control = DGtabela.EditingControl
            Dim colname As String
            colname = DGtabela.Columns(e.ColumnIndex).Name.ToLower

            Select Case colname
                Case "dgcollet"
                    Dim poz As Integer
                    Dim rowindex As Integer = DGtabela.CurrentCellAddress.Y
                    ' Find searches the "let" column for the typed text. Example: typing 5 in row
                    ' 2 while row 7 already holds 5 gives poz 7, which is not 2, so the edit is
                    ' rejected; a match on the row itself is allowed.
                    poz = TABELABindingSource.Find(sifkljuc, txbox.Text)
                    If poz >= 0 Then
                        'še preveri, a ni trenuten record
                        If poz <> rowindex Then
                            MsgBox("Takšno število let že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                            e.Cancel = True
                        End If
                    End If

            End Select
        End If

    End Sub
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim InfoTextBox As TextBox = TryCast(e.Control, TextBox)
        If Not InfoTextBox Is Nothing Then
            ' The grid reuses one editing TextBox, so MaxLength and the casing are set again for
            ' each cell; column 0 is forced to upper case and the others are reset to normal.
            InfoTextBox.MaxLength = DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                InfoTextBox.CharacterCasing = CharacterCasing.Upper
            Else
                InfoTextBox.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

    Private Sub ToolStripButtonPonastavi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonPonastavi.Click
        If MsgBox("Ste prepričani, da želite ponastaviti procente?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            ' The old rows are read and logged as deletions before the delete below removes them.
            If Not IsNothing(WNDATA.ocnODlog) Then
                Dim DTstari As DataTable = WNDATA.getdt(WNDATA.ocnod, "select * from lestvica")
                For Each row As DataRow In DTstari.Rows
                    Pisi_DBlog(WNDATA.ocnODlog, "lestvica", StatementType.Delete, row, True)
                Next
            End If

            WNDATA.CNexecute(WNDATA.ocnod, "delete * from lestvica")
            Dim procstd As Decimal
            Dim procmin As Decimal
            Dim i As Integer

            ' Example for the JEjavnauprava case: at i = 10 both values are 3.3; at i = 30 procstd
            ' is 9.9 and procmin is 9.9 + 5 × 0.1 = 10.4.
            If JEjavnauprava Then
                For i = 1 To 45 'poznejše
                    procstd = i * 0.33
                    If i < 26 Then
                        procmin = i * 0.33
                    Else
                        procmin = procstd + (i - 25) * 0.1
                    End If
                    ' The values are stored in the order let, min_delo, stalnost.
                    WNDATA.INSERTDR(WNDATA.ocnod, "lestvica", New String() {"let", "min_delo", "stalnost"}, New Object() {i, procstd, procmin})


                Next i

            Else
                procmin = 0
                ' Otherwise stalnost is always 0 and min_delo rises by 0.5 per year, for example
                ' 5.0 at i = 10.
                For i = 1 To 45
                    procstd = i * 0.5

                    WNDATA.INSERTDR(WNDATA.ocnod, "lestvica", New String() {"let", "min_delo", "stalnost"}, New Object() {i, procstd, procmin})


                Next i
            End If

            ' Reloads the grid, because the rows were changed straight in the database and the
            ' dataset no longer matches.
            odpriDS()
        End If

    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' A plain string comparison: the history opens only when M_nivo sorts at or below "03" and
        ' a log connection exists.
        If M_nivo <= "03" Then
            If Not IsNothing(WNDATA.ocnODlog) Then
                Dim frmz As New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "lestvica", "", "", "", "", "")
                frmz.Show()
            End If

        End If

    End Sub

End Class
