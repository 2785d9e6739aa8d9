Imports System.data
Imports System.Data.OleDb
Public Class sifrelacije
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Untyped, so calls on it, Update and the choice of daaddhanlerRelacije overload included, are
    ''' bound at run time by the kind of adapter it holds.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged when the dataset has pending changes and cleared only after a successful
    ''' Update, so a failed save is tried again on the next row or grid validation.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Key column name shared by the search calls and by the duplicate check in CellValidating
    ''' through BindingSource.Find.
    ''' </summary>
    Dim sifkljuc As String = "relacija"
    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vbmir.Citaj_TABformo(Me, DGtabela, "", True)

        odpriDS()
    End Sub
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        vbmir.Shrani_TABformo(Me, DGtabela)

        e.Cancel = False
    End Sub
    ''' <summary>
    ''' Any failure while loading or binding is only shown in a message box, and the grid keeps
    ''' whatever source it had before.
    ''' </summary>
    Public Sub odpriDS()
        Dim SQL As String
        '**** nastavitev Data seta
        SQL = "select *  from relacije "
        Try
            dsTABELA = WNDATA.getds(ocnod, SQL, DAtabela, True, dsTABELA)

            ' Only the designer's columns are shown; no columns are generated from the table's
            ' fields.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch Ex As Exception
            MsgBox(Ex.Message)
        End Try

        'PRIPRAVA DBLOGGER
        If DAtabela IsNot Nothing Then daaddhanlerRelacije(DAtabela)
    End Sub
    ''' <summary>
    ''' Removing before adding keeps exactly one subscription even when odpriDS runs again on the
    ''' same adapter, because removing a handler that is not attached does nothing. Because DAtabela
    ''' is untyped, the overload taken depends on whether it holds an OLE DB or a SQL Server
    ''' adapter.
    ''' </summary>
    Sub daaddhanlerRelacije(ByVal da As OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedRelacije
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedRelacije
    End Sub
    Sub daaddhanlerRelacije(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedRelacije
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedRelacije
    End Sub
    ''' <summary>
    ''' Fires after each row the adapter writes. Inserts are skipped, so updates and deletes are
    ''' passed with their row to the log on ocnODlog.
    ''' </summary>
    Private Sub oleOnRowUpdatedRelacije(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(ocnODlog, "Relacije", args.StatementType, args.Row, True)

        End If
    End Sub
    ''' <summary>
    ''' Same logging as the OLE DB handler, for the SQL Server adapter.
    ''' </summary>
    Private Sub sqlOnRowUpdatedRelacije(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(ocnODlog, "Relacije", args.StatementType, args.Row, True)

        End If
    End Sub
    ''' <summary>
    ''' Only Enter starts the search, found by comparing the typed character's code with the Enter
    ''' key code; other keys type normally.
    ''' </summary>
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub
    Private Sub ToolStripButtonIsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        vbmir.dgPrint(DGtabela, Me.Text, False)
    End Sub
    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        vbmir.TabelaVexcel(DGtabela)
    End Sub
    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        vbmir.TabelaVword(DGtabela, Me.Text)
    End Sub
    ''' <summary>
    ''' Locks the grid against editing, adding and deleting, and disables the add and delete
    ''' buttons. Citajgumb_Click undoes each of these settings, and the two buttons swap visibility
    ''' so only one of them shows.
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
        ' A new row is added through the grid (Mono's grid has no new row of its own).
        DGtabela.NoviZapis(True)
    End Sub
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        ' Only Yes deletes; No and Cancel both leave the row in place.
        Dim answer As MsgBoxResult = MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo")
        If answer = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                ' The deletion is written at once instead of waiting for row validation.
                sqlupdate()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' While a text cell is being edited, Enter is sent on as Tab so it moves to the next cell
    ''' instead of going down a row. Returning True stops the grid from also handling that Enter,
    ''' and every other key goes to the base handler.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim KeyCode As Keys = CType(msg.WParam.ToInt32(), Keys)
        Dim ret As Boolean = False

        If (KeyCode = Keys.Enter Or KeyCode = Keys.Enter) AndAlso Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
   
    ''' <summary>
    ''' Insert adds a row only while adding is enabled. Outside the new row, Enter moves right to
    ''' the next visible column and wraps from the last column to the first. For example, with four
    ''' columns and the cursor in column 3, col becomes -1 and the target is column 0; if column 0
    ''' is hidden, the loop steps on to column 1.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            DGtabela.NoviZapis(True)
        ElseIf e.KeyData = Keys.Enter Then
            Dim col As Integer = DGtabela.CurrentCell.ColumnIndex
            Dim row As Integer = DGtabela.CurrentCell.RowIndex

            If row <> DGtabela.NewRowIndex Then
                If col = DGtabela.Columns.Count - 1 Then
                    col = -1
                End If
                While Not DGtabela(col + 1, row).Visible And col < DGtabela.Columns.Count
                    col += 1
                    If col = DGtabela.Columns.Count - 1 Then col = -1
                End While
                DGtabela.CurrentCell = DGtabela(col + 1, row)
            End If
            ' Enter is marked handled even on the new row, so the grid never applies its own move
            ' down.
            e.Handled = True
        End If
    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Prefills the filter text with the current cell's displayed value; when there is no
            ' current cell, the error is ignored and the text stays as it was.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click

        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        ' The caption is rebuilt with an empty filter so it matches the unfiltered list.
        Me.Text = vbmir.FilterCaption(Me.Text, "")

    End Sub
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        ' Same as FilterToolStripMenuItem_Click except that it passes True instead of False as the
        ' fourth argument to DGsetfilter.
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Compared as strings, so an empty entry or a single space does nothing. When
        ' NastaviFilter returns False, the caption and the menu are left as they were.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = vbmir.FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Writes all pending inserts, updates and deletes through the adapter. With no changes it does
    ''' nothing and leaves TabelaUpdate as it is; on failure the error is shown and the flag stays
    ''' set.
    ''' </summary>
    Sub sqlupdate()
        If dsTABELA.HasChanges Then
            Try
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch Ex As Exception
                MsgBox(Ex.Message)
            End Try

        End If

    End Sub
    ''' <summary>
    ''' Raised on changes to the bound list; the flag is set only while the dataset really holds
    ''' unsaved changes.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If dsTABELA IsNot Nothing AndAlso dsTABELA.HasChanges Then
            TabelaUpdate = True
        End If
    End Sub

    ''' <summary>
    ''' Saving on both row and grid validation writes each edited row when the cursor leaves it or
    ''' when focus leaves the grid.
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
    ''' <summary>
    ''' A row with no key in column 0 is rejected if any other column except the last holds a
    ''' non-null value that is not a Boolean, so check boxes alone do not count as data. Such a row
    ''' keeps focus and gets an error text. A row with no real data is instead discarded by
    ''' CancelEdit, and DoEvents lets the grid process that before moving on.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating

        Dim vneto As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then

            For col As Integer = 1 To DGtabela.Columns.Count - 2

                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(col).Value) Then
                    If DGtabela.Rows(e.RowIndex).Cells(col).Value.GetType.Name <> "Boolean" Then
                        vneto = False
                        Exit For
                    End If
                End If
            Next
            If Not vneto Then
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
    ''' Duplicate key check while the relacija column is edited. Find looks up the typed text in the
    ''' key field, and a hit on a list position other than the current row cancels the edit. For
    ''' example, typing a code already held at position 5 while on row 2 makes Find return 5, and
    ''' the edit is refused.
    ''' </summary>
    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgtabela.CellValidating
        Dim myDGCeli As DataGridViewCell
        myDGCeli = DGtabela(e.ColumnIndex, e.RowIndex)
        If myDGCeli.IsInEditMode Then
            Dim myTXT As Control
            Dim currentrow As Integer
            myTXT = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolrelacija"
                    currentrow = Me.DGtabela.CurrentCellAddress.Y
                    Dim row As Integer = TABELABindingSource.Find(sifkljuc, myTXT.Text)
                    If row >= 0 AndAlso row <> currentrow Then
                        MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                    End If
            End Select
        End If
    End Sub
   
    ''' <summary>
    ''' The grid reuses its text box editor, so casing is set each time the editor is shown: column
    ''' 0 is upper-cased and all other columns are reset to normal. MaxLength comes from the size of
    ''' the bound field in the table.
    ''' </summary>
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As Windows.Forms.TextBox = TryCast(e.Control, TextBox)
        If Not tb Is Nothing Then

            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If

    End Sub
    
    ''' <summary>
    ''' After a confirmation whose default answer is No, sets znesekdan to znesekmes divided by the
    ''' number of days, rounded to two places, for every row the binding source lists, so only rows
    ''' that pass the filter. Each row is saved as it is changed. For example, 100 over 30 days
    ''' gives 3.33. A days value of zero or less is refused before any division.
    ''' </summary>
    Private Sub ButtonIzracunajDnevno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonIzracunajDnevno.Click
        If MessageBox.Show("Res želiš PRERAČUN DNEVNIH VREDNOSTI?", _
            "POZOR!", _
             MessageBoxButtons.YesNoCancel, _
             MessageBoxIcon.Question, _
             MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            If mdni.Value > 0 Then
                For Each drv As DataRowView In TABELABindingSource

                    drv.Item("znesekdan") = Math.Round(drv.Item("znesekmes") / mdni.Value, 2)
                    drv.EndEdit()
                    sqlupdate()

                Next
                DGtabela.Refresh()
                MsgBox("Preračun je končan!", MsgBoxStyle.OkOnly, "Opravljeno")
            Else
                MsgBox("Preračun ni možen - vnesi število dni!", MsgBoxStyle.OkOnly, "Opozorilo")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the change history only when a log connection exists and M_nivo, compared as text, is
    ''' at most "03". The current row's relacija value preselects the entry, or an empty string is
    ''' passed when no row is current.
    ''' </summary>
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        If M_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim zgodovina As sifzgodovinaTAB
            Dim strakt As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then
                strakt = Fnc(TABELABindingSource.Current("relacija"))
            End If
            zgodovina = New sifzgodovinaTAB("OD", ocnODlog, "relacije", "relacija", _
                                            "opis", "Šifra relacije", strakt, "")
            zgodovina.Show()
        End If
    End Sub

End Class
