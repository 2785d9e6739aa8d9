' Binds a grid, through TABELABindingSource, to a DataSet that is written back by a late-bound
' data adapter, and lets the user switch the grid between read-only browsing and editing. The
' row-updated handlers copy the database identity into each inserted row and log every other
' statement. sqlupdate pushes pending changes; deletion then removes dependent rows with direct
' SQL. A separate record panel, saved with Shrani and cancelled with preklici, trades focus with
' the grid: entering the grid saves a pending record, while NoviZapis disables the grid until the
' new record is saved or cancelled. Typing in the read-only grid builds a search string that
' Timer1 uses to locate rows.
Imports System.Data.SqlClient
Imports System.Data.OleDB
Partial Public Class Vrek2
    Inherits System.Windows.Forms.Form

    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared as Object so it can hold either an OleDb or a Sql adapter; sqlupdate calls Update
    ''' on it late-bound.
    ''' </summary>
    Dim DAtabela As Object
    ''' <summary>
    ''' Set by the ListChanged handler whenever the DataSet holds changes, and cleared only after a
    ''' successful Update.
    ''' </summary>
    Dim TabelaUpdate As Boolean
    ''' <summary>
    ''' Time of the last key typed into the read-only grid; a gap of more than one second starts a
    ''' new search string.
    ''' </summary>
    Dim Zadnji_cas As Date
    ''' <summary>
    ''' Search text the timer last searched for, so an unchanged string on the next tick ends the
    ''' search.
    ''' </summary>
    Dim Zadnji_iscitext As String
    Dim Vcancel As Boolean
    Dim novi As Boolean
    Dim sifkljuc As String
    ''' <summary>
    ''' True while the grid counts as entered; DGtabela_Enter runs its save-and-switch work only
    ''' when this is False.
    ''' </summary>
    Dim Vtabeli As Boolean
    ''' <summary>
    ''' While True, leaving the grid keeps Vtabeli and the change events as they are.
    ''' </summary>
    Dim Vpositionchange As Boolean

    ''' <summary>
    ''' Removing the handler before adding it keeps a single subscription however often this is
    ''' called, because removing a handler that is not attached does nothing.
    ''' </summary>
    Sub daaddhanlerREK2(ByVal da As OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedrek2
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedrek2
    End Sub
    Sub daaddhanlerREK2(ByVal da As SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedrek2
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedrek2
    End Sub
    ''' <summary>
    ''' For an insert, asks the connection for the last identity and writes it into the row's id, so
    ''' the DataSet row carries the database key that later deletes and lookups use.
    ''' </summary>
    Private Sub oleOnRowUpdatedrek2(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim IDcmd As OleDbCommand
            Dim newID As Integer = 0
            IDcmd = New OleDbCommand("SELECT @@IDENTITY", ocnod)
            newID = IDcmd.ExecuteScalar()
            args.Row.Item("id") = newID
        Else
            Pisi_DBlog(ocnODlog, "REK2", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub sqlOnRowUpdatedrek2(ByVal sender As Object, ByVal args As SqlRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim IDcmd As SqlCommand
            Dim newID As Integer = 0
            IDcmd = New SqlCommand("SELECT @@IDENTITY", ocnod)
            newID = IDcmd.ExecuteScalar()
            ' Assigning to a read-only column throws, so the flag is cleared before the new id is
            ' written.
            If args.Row.Table.Columns("id").ReadOnly Then args.Row.Table.Columns("id").ReadOnly = False
            args.Row.Item("id") = newID
        Else
            Pisi_DBlog(ocnODlog, "REK2", args.StatementType, args.Row, True)
        End If
    End Sub
    ''' <summary>
    ''' Focus moves to the grid only when DGisci reports True.
    ''' </summary>
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False) Then DGtabela.Focus()
        End If
    End Sub
    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        If DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False) Then DGtabela.Focus()
    End Sub
    ''' <summary>
    ''' Hands the grid and the form caption to the print form, with the landscape option cleared.
    ''' </summary>
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        Frmtisk.PRINTGRID = DGtabela
        Frmtisk.Naslov.Text = Me.Text
        Frmtisk.Lezece.Checked = False
        Frmtisk.Show()
    End Sub
    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub
    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGtabela, Me.Text)
    End Sub
    ''' <summary>
    ''' The two buttons swap visibility, so only the button for the opposite mode is shown.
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
        DGtabela.AllowUserToAddRows = Not ucTabela.JeMono ' under Mono payments are added with Nov alone: its grid's own new-row line ended the program
        DGtabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub
    ''' <summary>
    ''' ID, worker and date are read before the row is deleted, because Current no longer gives them
    ''' afterwards.
    ''' </summary>
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If TABELABindingSource.Position >= 0 Then
            If MsgBox("Ste prepričani, da res želite izbrisati to izplačilo?", MsgBoxStyle.YesNo, "Opozorilo") = MsgBoxResult.Yes Then
                Dim idrek2 As Object = Fn(TABELABindingSource.Current("ID"))
                Dim delavec As String = Fn(TABELABindingSource.Current("delavec"))
                Dim datumo As Date = Me.datumo.Value

                Dim newsql As String
                Try
                    Dim tposition As Integer = TABELABindingSource.Position
                    If tposition >= 0 Then
                        ' Cancelling an edit can move the position, for example when an
                        ' uncommitted new row is discarded, so the delete goes ahead only if the
                        ' same row is still current.
                        DGtabela.CancelEdit()
                        If TABELABindingSource.Position = tposition Then
                            TABELABindingSource.Current.row.delete
                            sqlupdate()
                        Else
                            Exit Sub
                        End If
                    End If

                    sqlupdate()
                    ' If changes remain, the update failed and sqlupdate has already shown its
                    ' message, so the dependent rows are left untouched.
                    If dsTABELA.HasChanges Then Exit Sub

                    ' The dependent deletes run only for a positive ID, that is, only for a row
                    ' that has received a database key.
                    If idrek2 > 0 Then _
                    CNexecute(ocnod, "delete * from REK2promet where idrek2=" & idrek2)
                    If idrek2 > 0 Then _
                    CNexecute(ocnod, "delete * from rekdetajli where rek2id=" & idrek2)
                    ' Apostrophes are doubled, so the worker O'Neil becomes 'O''Neil'; the date
                    ' comes from the datumo control, not from the deleted row.
                    newsql = "delete * from prometvdc where delavec='" & Replace(delavec, "'", "''") & "'" & " and datumo=" _
                    & sqlDatevalue(ocnod, datumo)
                    CNexecute(ocnod, newsql)
                Catch ex As Exception
                    MsgBox(ex.Message, MsgBoxStyle.Exclamation)
                End Try
            End If
        End If
    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter in the list is taken before the grid's own: Mono's grid also moves down after a KeyDown that handled it.
        If keyData = Keys.Enter AndAlso DGtabela.Focused Then DGTabelaKeyDown(DGtabela, New KeyEventArgs(keyData)) : Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Enter moves to the next visible cell in the same row, wrapping from the last column to the
    ''' first. On the new-row line the cell stays put, but the key is still marked handled. Insert
    ''' is left to default handling.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode <> Keys.Insert Then
            If e.KeyData = Keys.Enter Then
                Dim column As Integer = DGtabela.CurrentCell.ColumnIndex
                Dim row As Integer = DGtabela.CurrentCell.RowIndex
                If Not row = DGtabela.NewRowIndex Then
                    If Not column = DGtabela.Columns.Count - 1 Then
                        ' With columns 0 to 4, current column 2 and column 3 hidden, the loop
                        ' steps to 3, finds column 4 visible and selects it.
                        Do While Not DGtabela(column + 1, row).Visible And _
                        column < DGtabela.Columns.Count
                            column += 1
                            ' Reaching the last index resets the search to -1, so it continues
                            ' from column 0.
                            If column = DGtabela.Columns.Count - 1 Then column = -1
                        Loop
                        DGtabela.CurrentCell = DGtabela(column + 1, row)
                    Else
                        column = -1
                        Do While Not DGtabela(column + 1, row).Visible And _
                        column < DGtabela.Columns.Count
                            column += 1
                        Loop
                        DGtabela.CurrentCell = DGtabela(column + 1, row)
                    End If
                End If
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Fails when there is no current cell; the exception is swallowed and the text is left
            ' as it was.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FilterTextkeydown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles filtertext.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' String comparison: the text must be non-empty and sort after a space.
            If filtertext.Text > " " Then
                Call FilterToolStripMenuItem_Click(sender, New System.EventArgs)
                Filtermenu.Hide()
            End If
        End If
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        ' The caption loses its filter part through FilterCaption with an empty filter.
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        ' Same call as the plain filter, but with True passed where that one passes False.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub


    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        If sender.text > " " Then
            ' The combo text is handed to NastaviFilter, and the caption is updated only if that
            ' call returns True.
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
    Sub sqlupdate()
        If dsTABELA.HasChanges Then
            Try
                ' On failure the message is shown, the DataSet keeps its changes, and TabelaUpdate
                ' stays set.
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch exq As Exception
                MsgBox(exq.Message)
            End Try
        End If
    End Sub
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If Not dsTABELA Is Nothing Then
            If dsTABELA.HasChanges Then TabelaUpdate = True
        End If
    End Sub
    Private Sub DGtabela_Leave(ByVal sender As Object, ByVal e As System.EventArgs)
        ' While a position change is in progress, leaving the grid does not count as leaving.
        If Not Vpositionchange Then
            Vtabeli = False

            Call setChangeEvents(True)
        End If
    End Sub
    Private Sub DGtabela_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Enter
        If Not Vtabeli Then
            Vtabeli = True
            Call setChangeEvents(False)
            ' A pending record in the panel is saved first, unless Shrani itself has focus. If
            ' Shrani_zapis returns False, the flag and change events are restored so the next
            ' entry tries again.
            If Not Shrani.Focused AndAlso Shrani.Enabled AndAlso Not Shrani_zapis() Then
                Vtabeli = False
                Call setChangeEvents(True)
                Exit Sub
            End If
            If Shrani.Enabled Then Shrani.Enabled = False
            If preklici.Enabled Then preklici.Enabled = False
        End If
    End Sub
    Private Sub DGtabela_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DGtabela.KeyPress
        If DGtabela.ReadOnly = True Then
            ' Printable characters extend the search string, and any control character clears it.
            If e.KeyChar >= " " Then
                ' DateDiff counts whole seconds, so two keys 1.5 seconds apart may still join one
                ' string.
                If iscitext.Text = "" Or DateDiff(DateInterval.Second, Zadnji_cas, Now) > 1 Then
                    iscitext.Text = e.KeyChar
                Else
                    iscitext.Text = iscitext.Text & e.KeyChar
                End If
                ' Each key restarts a 500 ms timer that runs the actual search.
                Timer1.Interval = 500
                Timer1.Enabled = True
                Zadnji_cas = Now
            Else
                iscitext.Text = ""
            End If
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Typing "ab" quickly makes the next tick search "ab"; the tick after that sees no change,
        ' so it stops the timer and resets both strings.
        If iscitext.Text <> Zadnji_iscitext Then
            Zadnji_iscitext = iscitext.Text
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        Else
            Timer1.Enabled = False
            iscitext.Text = ""
            Zadnji_iscitext = ""
        End If
    End Sub
    Private Sub ToolNovvnos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolNovvnos.Click
        NoviZapis()
    End Sub
    Sub NoviZapis()
        Vtabeli = False
        ' Filter and sort are removed first so the added row is not hidden or moved by them.
        TABELABindingSource.RemoveFilter()
        TABELABindingSource.RemoveSort()

        DodajVrstico(TABELABindingSource)
        Call setChangeEvents(False)
        Shrani.Enabled = True
        preklici.Enabled = True
        ' The grid stays disabled until the record is saved or cancelled; novi remembers that a
        ' row was added.
        Call TabelaEnabled(False)
        novi = True
        delavec.Focus()
    End Sub
    Sub TabelaEnabled(ByVal eb As Boolean)
        ' The navigator follows the grid, and nothing is written when the state already matches.
        If DGtabela.Enabled <> eb Then
            DGtabela.Enabled = eb
            TabelabindingNavigator.Enabled = eb
        End If
    End Sub
    Private Sub Prekliči_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles preklici.Click
        Vcancel = True
        Shrani.Enabled = False
        preklici.Enabled = False
        Call TabelaEnabled(True)
        Call setChangeEvents(False)
        PrekliciVrstico(TABELABindingSource)
        bindOD()
        preklici.Enabled = False
        Shrani.Enabled = False
        ' DoEvents runs queued events, and focusing the grid can raise DGtabela_Enter, so the
        ' buttons and grid state are set again after each of these.
        Application.DoEvents()
        Call TabelaEnabled(True)
        Vcancel = False
        ' Clearing Vtabeli before focusing makes DGtabela_Enter take its first-entry branch; with
        ' Shrani disabled that branch skips saving.
        Vtabeli = False
        DGtabela.Focus()
        Vtabeli = True
        Call setChangeEvents(False)
        preklici.Enabled = False
        Shrani.Enabled = False
        Call TabelaEnabled(True)
        If novi Then
            novi = False
            If Not IsNothing(DGtabela.CurrentCell) Then DGtabela.CurrentCell.Selected = True
        End If
    End Sub
    Private Sub Shrani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Shrani.Click
        Shrani_zapis()
    End Sub
    ''' <summary>
    ''' Ending an edit on a sorted source can re-sort the row away from the current position, so its
    ''' ID is remembered and the row is found again. For example, if row id 7 is renamed and moves
    ''' from position 2 to 5, Find returns 5. A new row without an ID (DBNull, stored as -1) is not
    ''' looked up.
    ''' </summary>
    Public Sub TABELABindingSourceEndEdit()
        Dim stid As Long
        If IsDBNull(TABELABindingSource.Current("ID")) Then
            stid = -1
        Else
            stid = TABELABindingSource.Current("ID")
        End If
        ' bindODclear and bindOD surround the EndEdit only when the source is sorted.
        If TABELABindingSource.IsSorted Then bindODclear()
        TABELABindingSource.EndEdit()
        If TABELABindingSource.IsSorted Then
            If stid >= 0 Then
                If TABELABindingSource.Current("id") <> stid Then
                    Dim ifind As Integer = TABELABindingSource.Find("id", stid)
                    If ifind >= 0 Then TABELABindingSource.Position = ifind
                End If
            End If
            bindOD()

        End If
    End Sub
End Class
