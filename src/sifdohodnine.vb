''' <summary>
''' Lets the user view and edit the "doh" table in a grid bound through TABELABindingSource. On
''' load, odpriDS sets up the lookup columns, fills dsTABELA through getds, binds the grid and the
''' navigator, and attaches a RowUpdated handler that logs every update and delete. A ListChanged
''' event sets TabelaUpdate once the dataset holds changes. Row or grid validation then calls
''' sqlupdate, which writes everything back, while a delete is saved at once. Toolbar and menu
''' handlers add search, print, export, filters, a read-only switch, and forms for contributions and
''' change history.
''' </summary>
Public Class sifdohodnine
    ''' <summary>
    ''' Assigned only from getds in odpriDS. Its first table backs the binding source, and its
    ''' HasChanges decides whether anything is written or flagged.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type because it holds whichever adapter getds hands back. The late-bound
    ''' call in odpriDS therefore picks the OleDb or SqlClient overload of daaddhanlerdoh at run
    ''' time.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by TabelaBindingSource_ListChanged and cleared only after a successful Update. A failed
    ''' save leaves it True, so the next row or grid validation tries again.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column name used as the key both for the search (DGisci) and for the duplicate-code check
    ''' through TABELABindingSource.Find.
    ''' </summary>
    Dim sifkljuc As String = "Sifra"

    ''' <summary>
    ''' The stored grid layout is read before odpriDS binds the data, and Sif_FormClosing saves it
    ''' again.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
    End Sub
    ''' <summary>
    ''' The layout is stored on every close, and this handler never cancels the close.
    ''' </summary>
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Sets up the lookup columns first and loads the data afterwards. If getds throws, the message
    ''' is shown, the binding steps are skipped and the grid stays unbound.
    ''' </summary>
    Sub odpriDS()
        Dim sqlstring As String = "select *  from doh "
        Dim dgcstr As DGcomboColumn
        Dim dgcneto As DGcomboColumn
        Dim dgcdavka As DGcomboColumn
        Dim dgcprispiz As DGcomboColumn
        Dim dgcprispna As DGcomboColumn
        ' The five account columns receive identical settings. The dropdown lists accounts whose
        ' stran is 'O', validation looks up the typed konto, and the other strings are the filters
        ' used for searching by number or by name. #Text# marks the place of the typed text.
        dgcstr = DirectCast(DGtabela.Columns("dgcolkontostr"), DGcomboColumn)
        dgcstr.SQLcn = "WIS"
        dgcstr.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti where stran='O'"
        dgcstr.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        dgcstr.SQLwherenum = "konto>='#Text#'"
        dgcstr.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        dgcstr.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        dgcstr.DovoliPrazno = True

        dgcneto = DirectCast(DGtabela.Columns("dgcolkontoneto"), DGcomboColumn)
        dgcneto.SQLcn = "WIS"
        dgcneto.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti where stran='O'"
        dgcneto.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        dgcneto.SQLwherenum = "konto>='#Text#'"
        dgcneto.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        dgcneto.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        dgcneto.DovoliPrazno = True

        dgcdavka = DirectCast(DGtabela.Columns("dgcolkontodavka"), DGcomboColumn)
        dgcdavka.SQLcn = "WIS"
        dgcdavka.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti where stran='O'"
        dgcdavka.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        dgcdavka.SQLwherenum = "konto>='#Text#'"
        dgcdavka.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        dgcdavka.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        dgcdavka.DovoliPrazno = True

        dgcprispiz = DirectCast(DGtabela.Columns("dgcolkontoprispiz"), DGcomboColumn)
        dgcprispiz.SQLcn = "WIS"
        dgcprispiz.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti where stran='O'"
        dgcprispiz.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        dgcprispiz.SQLwherenum = "konto>='#Text#'"
        dgcprispiz.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        dgcprispiz.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        dgcprispiz.DovoliPrazno = True

        dgcprispna = DirectCast(DGtabela.Columns("dgcolkontoprispna"), DGcomboColumn)
        dgcprispna.SQLcn = "WIS"
        dgcprispna.SQLdropdown = "Select konto as Konto, naziv as [Naziv konta] from konti where stran='O'"
        dgcprispna.SQLvalid = "Select konto,  naziv from konti where konto='#Text#'"
        dgcprispna.SQLwherenum = "konto>='#Text#'"
        dgcprispna.sqlwherestring = "naziv like '%#Text#%' ORDER BY NAZIV "
        dgcprispna.sqlwherestringdo2 = "naziv >= '#Text#' ORDER BY NAZIV"
        dgcprispna.DovoliPrazno = True

        Dim dgckodaN As DGcomboColumn

        ' The purpose-code column queries the "GK" connection instead of "WIS" and searches both
        ' code and description. DovoliPrazno is not set here, so this column keeps its default.
        dgckodaN = DirectCast(DGtabela.Columns("dgcolkodanamena"), DGcomboColumn)
        dgckodaN.SQLcn = "GK"
        dgckodaN.SQLdropdown = "Select Koda, Opis from Kodenamena"
        dgckodaN.SQLvalid = "Select Koda, Opis from Kodenamena where koda='#TEXT#'"
        dgckodaN.SQLwherenum = "koda>='#Text#'"
        dgckodaN.sqlwherestring = "koda like '%#Text#%'  or opis like  '%#Text#%' "
        dgckodaN.sqlwherestringdo2 = "koda>='#Text#'"
        Try
            dsTABELA = getds(WNDATA.ocnod, sqlstring, DAtabela, True, dsTABELA)
            ' Without AutoGenerateColumns = False, every table field would get its own extra
            ' column next to the designer columns.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' DAtabela stays Nothing if getds failed before assigning it, so no handler is attached in
        ' that case.
        If DAtabela IsNot Nothing Then daaddhanlerdoh(DAtabela)

    End Sub
    ''' <summary>
    ''' The handler is removed before it is added, so running odpriDS again still leaves one
    ''' registration and each row is logged once. Removing a handler that was never added does
    ''' nothing.
    ''' </summary>
    Sub daaddhanlerdoh(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdateddoh
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdateddoh
    End Sub
    Sub daaddhanlerdoh(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdateddoh
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdateddoh
    End Sub
    ''' <summary>
    ''' Inserts are not logged. Updates and deletes each write one entry for table "doh" through
    ''' ocnODlog, carrying the affected row; for example, deleting one row and saving gives one
    ''' Delete entry.
    ''' </summary>
    Private Sub oleOnRowUpdateddoh(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "doh", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub sqlOnRowUpdateddoh(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "doh", args.StatementType, args.Row, True)
        End If
    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Enter (character 13) in the search box runs the same search as the search button.
        If Asc(e.KeyChar) = 13 Then DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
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
        TabelaVword(DGtabela, Me.Text)
    End Sub

    ''' <summary>
    ''' Switches the grid to read-only and blocks adding and deleting rows; Citajgumb_Click undoes
    ''' every one of these settings.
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
        ' Only Yes deletes the row; No and Cancel leave it in place.
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = _
               MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                ' The delete is written straight away instead of waiting for a row or grid
                ' validation.
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Enter pressed while a grid text cell is being edited becomes a Tab, so the editor moves to
    ''' the next cell instead of committing and dropping down a row. Every other key, or Enter in
    ''' any other control, goes to the base handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, _
                                                        ByVal keyData As Keys) As Boolean
        Dim nextc As Boolean
        Dim key As Keys = CType(msg.WParam.ToInt32(), Keys)
        nextc = False
        If key = Keys.Enter Or key = Keys.Return Then
            If (Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl") Then
                If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                    SendKeys.Send("{tab}")
                    Return True
                End If

            End If

        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Insert adds a row only while AddNewItem is enabled, that is, in edit mode. Enter outside a
    ''' cell editor moves right to the next visible column and wraps around. With 5 columns and the
    ''' last one current, kolone becomes -1 and the target is column 0; if column 0 is hidden, the
    ''' loop moves on to column 1. On the new row nothing moves, and Enter is consumed in both
    ''' cases.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            DGtabela.NoviZapis(True)
        ElseIf e.KeyData = Keys.Enter Then
            Dim kolone As Integer = DGtabela.CurrentCell.ColumnIndex
            Dim vrsta As Integer = DGtabela.CurrentCell.RowIndex
            If vrsta <> DGtabela.NewRowIndex Then
                If kolone = DGtabela.Columns.Count - 1 Then kolone = -1
                While Not DGtabela(kolone + 1, vrsta).Visible And kolone < DGtabela.Columns.Count
                    kolone += 1
                    If kolone = DGtabela.Columns.Count - 1 Then kolone = -1
                End While
                DGtabela.CurrentCell = DGtabela(kolone + 1, vrsta)
            End If
            e.Handled = True
        End If
    End Sub
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Any exception, for example when there is no current cell, is swallowed so the menu
            ' still opens with the old text.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' Differs from the menu item below only in the False passed to DGsetfilter where that item
        ' passes True.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' An empty filter shows all rows again, and FilterCaption with "" updates the window title
        ' to match.
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' This is an ordinal string comparison. An empty text or a lone space is not greater than
        ' " " and is ignored, while "a" passes.
        If sender.text > " " Then
            ' If NastaviFilter returns False, the caption, the menu and the focus are left
            ' unchanged.
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Writes every pending insert, update and delete through the adapter. On error the message is
    ''' shown, and the changes stay in dsTABELA with TabelaUpdate still True.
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

    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) _
                Handles TABELABindingSource.ListChanged
        ' ListChanged also fires for changes that leave the dataset without pending changes, so
        ' the flag is set only when HasChanges is True.
        If dsTABELA IsNot Nothing AndAlso dsTABELA.HasChanges Then
            TabelaUpdate = True
        End If
    End Sub
    ''' <summary>
    ''' Saves when the user leaves a row; DGTabelaValidated covers focus leaving the whole grid.
    ''' </summary>
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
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
            Dim colname As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
        End If
    End Sub
    ''' <summary>
    ''' A row with a null code (cell 0) is checked for content in columns 1 to Count-2; the last
    ''' column is not looked at. A non-empty value that is not a Boolean rejects the row and keeps
    ''' the user on it. Otherwise the row counts as empty and its edit is cancelled; for example, a
    ''' new row with only a checkbox ticked is dropped.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim OK As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            For k As Integer = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(k).Value) _
                AndAlso DGtabela.Rows(e.RowIndex).Cells(k).Value.GetType.Name <> "Boolean" Then
                    OK = False
                    Exit For
                End If
            Next
            If Not OK Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra je obvezen podatek!"
                MsgBox("Šifra ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub

    ''' <summary>
    ''' Runs only while a cell of the code column is in edit mode. Find returns the list position of
    ''' the first row whose key equals the typed text. Typing a code that sits at position 0 while
    ''' editing row 2 gives 0 ≠ 2, so the edit is rejected. Retyping a row's own code finds that
    ''' same row and is allowed.
    ''' </summary>
    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim tekocel As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        If tekocel.IsInEditMode Then
            Dim ctrl As Control = DGtabela.EditingControl
            Dim kolona As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Select Case kolona
                Case "dgcolsifra"
                    Dim vr, oldvr As Integer
                    oldvr = DGtabela.CurrentCellAddress.Y
                    vr = TABELABindingSource.Find(sifkljuc, ctrl.Text)
                    If vr >= 0 AndAlso vr <> oldvr Then
                        MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                        Exit Sub
                    End If
            End Select
        End If
    End Sub
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            ' The editor's length limit is taken from the size of the bound field in the first
            ' table.
            tb.MaxLength = DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            ' Text in column 0 is forced to upper case; every other column keeps the casing the
            ' user types.
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

    Private Sub Buttonprispevki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonprispevki.Click
        ' Opens a non-modal form for the current row's sifra. Nothing happens when there is no
        ' current row.
        If Not IsnullE(TABELABindingSource.Current) Then
            Dim Vprispevki As New sifREK2prisp(Fnc(TABELABindingSource.Current("sifra")))

            Vprispevki.Show()
        End If
    End Sub
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' M_nivo is compared as a string, so "02" passes and "04" does not. The form opens only
        ' when the log connection exists, and sifra stays "" when no row is current.
        If M_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim sifra As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then sifra = Fnc(TABELABindingSource.Current("SIFRA"))
            Dim obrprispevka As New sifzgodovinaTAB("OD", ocnODlog, "doh", "SIFRA", "NAZIV", "Šifra vrste dohodkov", sifra, "")
            obrprispevka.Show()
        End If
    End Sub

End Class
