''' <summary>
''' Edits the rows of the dodatki table in a bound grid. On load, odpriDS fills two combo columns
''' from small in-memory tables, sets up the dropdown list of dgcolboznaka, then loads the table
''' through WNDATA.getds into dsTABELA and DAtabela and binds it via TABELABindingSource. Edits are
''' flagged in TabelaUpdate by ListChanged and written back by sqlupdate when a row or the whole
''' grid is validated, and right after a delete; the adapter's RowUpdated handlers pass each
''' non-insert change to WNDATA.Pisi_DBlog. Row and cell validation keep the Sifra key filled and
''' unique among the rows the binding source holds, while the toolbar switches read-only mode and
''' runs search, filter, print, export and history.
''' </summary>
Public Class sifdodatki

    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so the adapter returned by getds is used late-bound; the
    ''' daaddhanlerDODATKI overload is then picked by its actual type at run time.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged once the dataset holds pending changes and cleared only after a
    ''' successful Update, so a failed save keeps it True and the next row or grid validation tries
    ''' again.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column name used both by the search buttons and by the duplicate-code lookup in
    ''' CellValidating.
    ''' </summary>
    Dim sifkljuc As String = "Sifra"

    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Runs before odpriDS binds any data; FormClosing passes the same grid to Shrani_TABformo.
        Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Shrani_TABformo(Me, DGtabela)
        e.Cancel = False
    End Sub

    Sub odpriDS()
        Dim SQLT As String

        ' Every column is fetched, but AutoGenerateColumns is turned off below, so only the
        ' designer columns whose DataPropertyName matches a field are shown.
        SQLT = "select *  from dodatki "

        ' The cell stores oznaka and shows opis, so a stored "3" is displayed as "3-Prevoz iz
        ' relacij na dan".
        Dim dtizracun As New DataTable
        dtizracun.Columns.Add("oznaka")
        dtizracun.Columns.Add("opis")

        With dtizracun.Rows
            .Add("1", "1-Prehrana na dan")
            .Add("2", "2-Prevoz na dan")
            .Add("3", "3-Prevoz iz relacij na dan")
            .Add("4", "4-Prevoz iz relacij na mesec")
            ' The blank item gives cells holding a single space a matching entry in the list.
            .Add(" ", " ")
        End With

        Dim izracun As DataGridViewComboBoxColumn = DirectCast(DGtabela.Columns("dgcolizracun"), DataGridViewComboBoxColumn)
        izracun.DataSource = dtizracun
        izracun.ValueMember = dtizracun.Columns(0).ColumnName
        izracun.DisplayMember = dtizracun.Columns(1).ColumnName

        Dim dtizracunDA As New DataTable
        dtizracunDA.Columns.Add("oznaka")
        dtizracunDA.Columns.Add("opis")

        With dtizracunDA.Rows
            .Add("D", "Da")
            .Add("N", "Ne")
            .Add(" ", " ")
        End With

        Dim izracunda As DataGridViewComboBoxColumn = DirectCast(DGtabela.Columns("dgcolTip"), DataGridViewComboBoxColumn)
        izracunda.DataSource = dtizracunDA
        izracunda.ValueMember = dtizracunDA.Columns(0).ColumnName
        izracunda.DisplayMember = dtizracunDA.Columns(1).ColumnName

        dgcolboznaka.Tag = "U"
        dgcolboznaka.SQLcn = "DT,Oznaka,Opis"
        Dim SQL11 As String
        ' Items are separated by "/" and each holds a code and a text separated by a comma; the
        ' last item has no trailing slash.
        SQL11 = "B04,Prehrana/"
        SQL11 = SQL11 & "B05,Prevoz/"
        SQL11 = SQL11 & "B06,Stroški službene poti/"
        SQL11 = SQL11 & "B07,Terenski dodatek/"
        SQL11 = SQL11 & "B08,Nadomestilo za ločeno življenje/"
        SQL11 = SQL11 & "B09,Odpravnine zaradi odpovedi pogodbe o zaposlitvi/"
        SQL11 = SQL11 & "B09A,Odpravnine zaradi prenehanja pogodbe o zaposlitvi za določen čas/"
        SQL11 = SQL11 & "B010,Odpravnine ob upokojitvi/"
        SQL11 = SQL11 & "B011,Jubilejne nagrade/"
        SQL11 = SQL11 & "B012,Solidarnostne pomoči/"
        SQL11 = SQL11 & "B013,Premije prostovoljnega dodatnega zavarovanja/"
        SQL11 = SQL11 & "B014,Boniteta - uporaba osebnega vozila/"
        SQL11 = SQL11 & "B015,Boniteta - nastanitev/"
        SQL11 = SQL11 & "B016,Boniteta - zavarovalne premij/"
        SQL11 = SQL11 & "B017,Boniteta - drugo"
        dgcolboznaka.SQLdropdown = SQL11
        dgcolboznaka.DGwidth = 0

        Try
            ' If loading throws, only the message is shown and the grid stays unbound; DAtabela is
            ' tested afterwards before handlers are attached.
            dsTABELA = WNDATA.getds(WNDATA.ocnod, SQLT, DAtabela, True, dsTABELA)
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Because DAtabela is late-bound, this call reaches the OleDb or the SqlClient overload
        ' depending on the adapter getds returned.
        If Not DAtabela Is Nothing Then daaddhanlerDODATKI(DAtabela)

    End Sub

    Sub daaddhanlerDODATKI(ByVal da As OleDb.OleDbDataAdapter)
        ' Removing first keeps a second odpriDS call from attaching the handler twice; removing a
        ' handler that is not attached does nothing.
        RemoveHandler da.RowUpdated, New OleDb.OleDbRowUpdatedEventHandler(AddressOf oleOnRowUpdatedDODATKI)

        AddHandler da.RowUpdated, New OleDb.OleDbRowUpdatedEventHandler(AddressOf oleOnRowUpdatedDODATKI)
    End Sub
    Sub daaddhanlerDODATKI(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, New SqlClient.SqlRowUpdatedEventHandler(AddressOf sqlOnRowUpdatedDODATKI)
        AddHandler da.RowUpdated, New SqlClient.SqlRowUpdatedEventHandler(AddressOf sqlOnRowUpdatedDODATKI)
    End Sub
    ''' <summary>
    ''' Inserts are not logged; every other statement type is passed to Pisi_DBlog with the affected
    ''' row.
    ''' </summary>
    Private Sub oleOnRowUpdatedDODATKI(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "DODATKI", args.StatementType, args.Row, True)
        End If

    End Sub
    Private Sub sqlOnRowUpdatedDODATKI(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "DODATKI", args.StatementType, args.Row, True)
        End If
    End Sub


    Private Sub Iscitext_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character code 13 is Enter, so pressing Enter in the search box does the same as the
        ' search button.
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub

    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        dgPrint(DGtabela, Me.Text, False)
    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(Me.DGtabela, Me.Text)
    End Sub

    ''' <summary>
    ''' Pisigumb and Citajgumb swap visibility so only one shows; this one locks the grid and
    ''' disables adding and deleting, Citajgumb undoes all of it.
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
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = vbYes Then

            Try
                ' sqlupdate is called even when TabelaUpdate is False, so the delete reaches the
                ' database at once.
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                sqlupdate()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim keyCode As Keys
        keyCode = CType(msg.WParam.ToInt32, Keys)
        ProcessCmdKey = False
        ' Enter inside a text cell editor becomes a Tab, moving to the next cell;
        ' CurrentCellAddress.X is a column index below ColumnCount whenever a cell is current, so
        ' the inner test passes in that case.
        If (keyCode = Keys.Enter Or keyCode = Keys.Return _
            ) AndAlso Me.ActiveControl.GetType().Name = "DataGridViewTextBoxEditingControl" Then

            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                System.Windows.Forms.SendKeys.Send("{tab}")
                Return True

            End If

        End If

        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown

        ' Insert adds a row only while adding is allowed, that is, after Citajgumb.
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled = True Then
            DGtabela.NoviZapis(True)
        ElseIf e.KeyData = Keys.Enter Then
            Dim i%, r%
            i = DGtabela.CurrentCell.ColumnIndex
            r = DGtabela.CurrentCell.RowIndex
            ' On the new-row line Enter is only swallowed; elsewhere it moves right to the next
            ' visible column of the same row, wrapping to the start.
            If r <> DGtabela.NewRowIndex Then
                ' Example with four columns: on column 3, i becomes -1 and column 0 is tried; if
                ' column 0 is hidden, i becomes 0 and column 1 is tried next.
                If i = DGtabela.Columns.Count - 1 Then
                    i = -1
                End If
                While Not DGtabela.Item(i + 1, r).Visible And i < DGtabela.Columns.Count
                    i = i + 1
                    If i = DGtabela.Columns.Count - 1 Then i = -1
                End While
                DGtabela.CurrentCell = DGtabela.Item(i + 1, r)
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try

            ' The current cell's displayed text becomes the default filter text; when there is no
            ' current cell the error is ignored and the box keeps its old text.
            filtertext.Text = CStr(DGtabela.CurrentCell.FormattedValue)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' The other filter menu item makes the same call with the fourth argument True.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, Me.ToolStripComboBox1, Me.Text)
    End Sub
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Late-bound string comparison: an empty or single-space selection is not greater than "
        ' ", so nothing is filtered.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Me.Filtermenu.Hide()
            Me.DGtabela.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Update sends every pending insert, update and delete in dsTABELA through the adapter's
    ''' commands; on failure the changes stay pending and TabelaUpdate stays True.
    ''' </summary>
    Sub sqlupdate()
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
        If Not dsTABELA Is Nothing Then
            ' ListChanged also fires for changes that leave nothing to save, so the flag is raised
            ' only when the dataset reports changes.
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        ' Saves when the user leaves a row.
        If TabelaUpdate = True Then
            sqlupdate()
        End If
    End Sub
    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        ' Saves when the grid loses focus, covering edits not followed by a row change.
        If TabelaUpdate = True Then
            sqlupdate()
        End If
    End Sub

    Private Sub DGtabela_CellFormatting(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting

        ' Both combo columns are shown cut to their first character, for example "D " becomes "D";
        ' values Fnc reports as empty are left as they are.
        If e.ColumnIndex >= 0 Then

            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolizracun"
                    If Fnc(e.Value) > "" Then
                        e.Value = Strings.Left(CStr(e.Value), 1)
                    End If
                Case "dgcoltip"
                    If Fnc(e.Value) > "" Then
                        e.Value = Strings.Left(CStr(e.Value), 1)
                    End If
            End Select
        End If
    End Sub

    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        ' šifra ne sme ostat prazno

        Dim jeprazno As Boolean = True

        ' A row whose first cell is DBNull counts as blank unless a column from 1 to the
        ' next-to-last holds a non-empty value; Boolean values do not count as content.
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            For j As Integer = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(j).Value) _
                AndAlso DGtabela.Rows(e.RowIndex).Cells(j).Value.GetType.Name <> "Boolean" Then
                    jeprazno = False
                    Exit For
                End If
            Next
            If Not jeprazno Then
                ' Cancelling keeps the user on the row until a code is entered.
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra je obvezen podatek!"

                MsgBox("Šifra ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")

            Else
                ' A blank row is discarded instead of saved.
                TABELABindingSource.CancelEdit()
                System.Windows.Forms.Application.DoEvents()
            End If
        Else
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub
    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating

        Dim DGcell As DataGridViewCell = Me.DGtabela(e.ColumnIndex, e.RowIndex)
        ' Checked only while editing, so moving through cells without typing does not search
        ' again.
        If DGcell.IsInEditMode Then
            Dim i As Integer
            Dim tb As Control = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolsifra"
                    Dim r As Integer = DGtabela.CurrentCellAddress.Y
                    ' Find returns the binding-source index of the first row with this code; since
                    ' the grid is bound to the same source, that index matches the grid row.
                    ' Typing a code held by row 5 while on row 2 gives 5, cancels and keeps the
                    ' editor open.
                    i = TABELABindingSource.Find(sifkljuc, tb.Text)
                    If i >= 0 AndAlso i <> r Then
                        MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                    End If
            End Select
        End If
    End Sub
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If Not tb Is Nothing Then
            ' The editor's length limit comes from the size of the bound field in the loaded
            ' table.
            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            ' Column 0 and any column bound to oznaka are typed in upper case.
            If DGtabela.CurrentCell.ColumnIndex = 0 Or DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName.ToLower = "oznaka" Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click

        ' M_nivo is compared as text, so "02" passes and "04" does not; a log connection is also
        ' required.
        If M_nivo <= "03" AndAlso Not IsNothing(WNDATA.ocnODlog) Then
            Dim cc As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then
                ' The current row's SIFRA is passed so the history window can start at that code.
                cc = Fnc(TABELABindingSource.Current("SIFRA"))
            End If

            Dim zgp As New sifzgodovinaTAB("OD", WNDATA.ocnODlog, _
            "dodatki", "SIFRA", "NAZIV", "Šifra dodatka", cc, "")
            zgp.Show()
        End If

    End Sub

    Private Sub DGtabela_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellContentClick

    End Sub
End Class
