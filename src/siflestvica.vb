' Edits the davek table, whose rows hold zg_meja and procent, in a bound grid and writes each
' change back to the database. odpriDS loads the table through WNDATA.getds into dsTABELA. It
' binds the table via TABELABindingSource to the grid and navigator, and hooks the adapter's
' RowUpdated event so each non-insert statement is logged to ocnODlog. Edits set TabelaUpdate
' through ListChanged, and row or grid validation then calls sqlupdate, which pushes dsTABELA
' through DAtabela; a deletion is saved at once. Validation refuses a duplicate zg_meja and a row
' whose first cell is empty while other cells hold data. The paste button replaces all rows with a
' fixed set and reloads by calling odpriDS again.
Imports System.Data
Imports System.Windows.Forms
Public Class siflestvica
    ''' <summary>
    ''' Holds the table loaded by odpriDS; sqlupdate checks it for pending changes, and ListChanged
    ''' skips its test while it is still Nothing.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so it is Object: the Update call on it and the daaddhanlerdavek
    ''' overload used by odpriDS are picked at run time from the adapter's actual type.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged when dsTABELA has changes and cleared only by a successful sqlupdate, so
    ''' a failed save is tried again at the next row or grid validation.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column searched by DGisci and by the duplicate check in CellValidating.
    ''' </summary>
    Dim sifkljuc As String = "zg_meja"


    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Paired with Shrani_TABformo on closing; both get this form and DGtabela.
        Citaj_TABformo(Me, DGtabela)
        odpriDS()

    End Sub


    Private Sub Sif_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Shrani_TABformo(Me, DGtabela)
        ' Closing is never stopped here, whatever state the grid is in.
        e.Cancel = False
    End Sub

    Public Sub odpriDS()
        Dim qSTRING As String
        qSTRING = "select *  from davek "
        Try
            ' DAtabela is passed along with the current dataset; the check after the Try relies on
            ' it being set after this call to hook the logging handlers.
            dsTABELA = WNDATA.getds(ocnod, qSTRING, DAtabela, True, dsTABELA)
            WNDATA.daaddhanlerwod(DAtabela) ' a row added gets its key back (a later change or delete finds it)
            ' With generation off, only the designer's columns show, each bound through its
            ' DataPropertyName.
            DGtabela.AutoGenerateColumns = False
            'Bindingsource
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

        ' Kept outside the Try, so the handlers are wired even when binding failed, as long as an
        ' adapter came back.
        If DAtabela IsNot Nothing Then daaddhanlerdavek(DAtabela)

    End Sub
   
    Sub daaddhanlerdavek(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        ' Removing first keeps a single handler per adapter when odpriDS runs again after a paste;
        ' removing a handler that is not attached does nothing.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdateddavek
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdateddavek
    End Sub
    Sub daaddhanlerdavek(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdateddavek
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdateddavek
    End Sub
    Private Sub oleOnRowUpdateddavek(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        ' Inserts are not logged; other statements pass the saved row to Pisi_DBlog with the table
        ' name and statement type.
        If args.StatementType = StatementType.Insert Then Exit Sub
        Pisi_DBlog(ocnODlog, "davek", args.StatementType, args.Row)
    End Sub
    Private Sub sqlOnRowUpdateddavek(ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        ' Same rule as the OleDb handler, for an SqlClient adapter.
        If args.StatementType = StatementType.Insert Then Exit Sub
        Pisi_DBlog(ocnODlog, "davek", args.StatementType, args.Row)
    End Sub

#Region "iskalnoorodje"


    Private Sub Iscitext_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character 13 is Enter, so pressing Enter in the search box runs the same search as the
        ' toolbar button.
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc)

    End Sub

#End Region

#Region "Exceli"
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click

        ' Print and Word export also receive the form caption, which the filter handlers rewrite
        ' through FilterCaption.
        dgPrint(DGtabela, Text)

    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGtabela, Text)
    End Sub
#End Region

#Region "gumbafunkcije"


    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Locks the grid and the navigator's add and delete buttons; Citajgumb undoes each
        ' setting, and the two buttons swap visibility so just one shows.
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
        ' Pressing Insert in the grid leads to the same call.
        DGtabela.NoviZapis(True)
    End Sub


    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        Dim answer As Integer
        ' Only Yes deletes; No and Cancel leave the row as it is.
        answer = MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo")
        If answer = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                ' Saved at once rather than waiting for row validation.
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        Else
        End If
    End Sub

   
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' For key messages WParam holds the bare virtual key code, so Enter held with Shift or
        ' Ctrl matches too.
        Dim code As Keys = msg.WParam.ToInt32()
        ProcessCmdKey = False
        If code = Keys.Enter Or code = Keys.Return Then

            ' Enter is turned into Tab only while a text cell is being edited, so committing a
            ' value moves right instead of down; returning True swallows the original Enter.
            If Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
                If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                    SendKeys.Send("{tab}")
                    Return True
                End If
            End If

        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        ' Insert adds a record only while AddNewItem is enabled, which Citajgumb and Pisigumb
        ' switch.
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            DGtabela.NoviZapis(True)
        Else
            ' KeyData must equal Enter alone, so Enter with a modifier is passed on.
            If e.KeyData = Keys.Enter Then
                Dim colindex As Integer = DGtabela.CurrentCell.ColumnIndex
                Dim rowindex As Integer = DGtabela.CurrentCell.RowIndex
                ' On the new row Enter is still swallowed, and the cell stays put.
                If rowindex <> DGtabela.NewRowIndex Then
                    ' From the last column the search wraps back to column 0.
                    If colindex = DGtabela.Columns.Count - 1 Then
                        colindex = -1
                    End If
                    ' Steps past hidden columns, resetting to -1 whenever the last index is
                    ' reached so colindex + 1 stays in range. With four columns, column 0 hidden
                    ' and the cell in column 3: colindex becomes -1, column 0 is hidden so it
                    ' becomes 0, and column 1, visible, becomes current.
                    Do While Not (DGtabela(colindex + 1, rowindex).Visible) And colindex < DGtabela.Columns.Count
                        colindex += 1
                        If colindex = DGtabela.Columns.Count - 1 Then colindex = -1
                    Loop
                    DGtabela.CurrentCell = DGtabela(colindex + 1, rowindex)
                End If
                e.Handled = True
            End If
        End If

    End Sub


#End Region

#Region "filtermenu"

    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' With no current cell this throws, and the text box keeps its old content.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try

    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' The two filter items differ only in the fourth argument to DGsetfilter.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)

    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' An empty Filter shows all rows, and FilterCaption is given an empty filter to match.
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)

    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' String comparison: empty text or a single space is not greater than " ", so nothing is
        ' filtered, while text such as "abc" is.
        If sender.text > " " Then
            ' When NastaviFilter returns False, the caption and menu stay as they are.
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
#End Region

#Region "Handlerji"

    Sub sqlupdate()
        ' Update sends every added, changed and deleted row in dsTABELA and raises RowUpdated for
        ' each, so the logging handlers see them.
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
            ' Sets the flag but never clears it; clearing is left to a successful sqlupdate.
            If dsTABELA.HasChanges Then TabelaUpdate = True

        End If
    End Sub


    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        ' Saving here writes a row as soon as the user leaves it.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub


    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        ' Catches changes still pending when the grid itself is validated on losing focus.
        If TabelaUpdate Then
            sqlupdate()
        End If

    End Sub


    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim ispolnjeno As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then ' če je v šifra prazna

            ' Scans columns 1 to Count-2, skipping the first and last; with five columns that is
            ' cells 1, 2 and 3. A Boolean counts as empty, so a check box alone does not mark the
            ' row as filled.
            For i As Integer = 1 To DGtabela.Columns.Count - 2
                If Not (IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value)) AndAlso DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name <> "Boolean" Then
                    ispolnjeno = False
                    Exit For
                End If
            Next

            ' A row with data but no key is held with an error; a row with nothing typed is
            ' discarded instead.
            If Not ispolnjeno Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Zg. meja je obvezen podatek!"
                MsgBox("Zg. meja ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                ' Cancelling undoes the pending edit of the blank row, and DoEvents lets the grid
                ' process that before validation goes on.
                TABELABindingSource.CancelEdit()
                System.Windows.Forms.Application.DoEvents()

            End If
        Else
            ' Clears an error left by an earlier refused attempt.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If


    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim dgc As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        ' Only values being typed are checked; values set while the cell is not in edit mode pass.
        If dgc.IsInEditMode Then
            Dim cb As Control = DGtabela.EditingControl
            Dim colname As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
            Select Case colname
                Case "dgcolzg_meja"
                    Dim najden As Integer
                    Dim staroc As Integer

                    staroc = DGtabela.CurrentCellAddress.Y

                    ' Find returns the list index of the first row whose zg_meja matches the typed
                    ' text, or -1.
                    najden = TABELABindingSource.Find(sifkljuc, cb.Text)

                    ' The current row's own value does not count. If row 2 is edited to the value
                    ' held by row 0, najden is 0 and the edit is refused; retyping row 0's own
                    ' value in row 0 gives 0 = 0 and passes.
                    If najden >= 0 AndAlso najden <> staroc Then
                        MsgBox("Takšna zg_meja že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                    End If
            End Select
        End If


    End Sub

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim validationTextBox As TextBox = TryCast(e.Control, TextBox)

        If Not (validationTextBox Is Nothing) Then
            ' Limit the number of characters that can be entered in the text box.
            validationTextBox.MaxLength = DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
        End If
    End Sub
#End Region
    Private Sub ToolStripButtonPaste_Click09(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Replaces every row with three fixed zg_meja and procent pairs directly on the
        ' connection, bypassing dsTABELA and the adapter, then reloads so the grid shows them.
        CNexecute(ocnod, "delete * from davek")
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {7410.42, 16})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {14820.83, 27})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {99999999, 41})


        odpriDS()
    End Sub

    Private Sub ToolStripButtonPaste_Click10(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CNexecute(ocnod, "delete * from davek")
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {7528.99, 16})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {15057.96, 27})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {99999999, 41})


        odpriDS()
    End Sub

    Private Sub ToolStripButtonPaste_Click11(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CNexecute(ocnod, "delete * from davek")
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {7634.4, 16})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {15268.77, 27})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {99999999, 41})


        odpriDS()
    End Sub

    Private Sub ToolStripButtonPaste_Click12(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CNexecute(ocnod, "delete * from davek")
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {7840.53, 16})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {15681.03, 27})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {99999999, 41})


        odpriDS()
    End Sub

    Private Sub ToolStripButtonPaste_Click12NOVI(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CNexecute(ocnod, "delete * from davek")
       
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {7841, 16})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {18534, 27})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {99999999, 41})


        odpriDS()
    End Sub

    Private Sub ToolStripButtonPaste_Click13(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPaste.Click
        Dim dt As DataTable
        ' The bulk delete skips the adapter, so RowUpdated logging would miss it; when a log
        ' connection exists, each current row is logged as a delete first.
        If Not IsNothing(ocnODlog) Then
            dt = getdt(ocnod, "select * from davek")
            For Each dr As DataRow In dt.Rows
                    Pisi_DBlog(ocnODlog, "davek", StatementType.Delete, dr)  'logiranje  
            Next
        End If
        CNexecute(ocnod, "delete * from davek")
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {8021.34, 16})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {18960.28, 27})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {70907.2, 41})
        '----------------------------
        INSERTDR(ocnod, "davek", New String() {"zg_meja", "procent"}, New Object() {99999999, 50})


        ' Reloading rebinds the grid and rewires the adapter handlers.
        odpriDS()
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        Dim fpoj As sifzgodovinaTAB
        ' m_nivo is compared as a string: "01" to "03" pass, while "04" or "1" do not.
        If m_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim filtr As String = ""
            ' Opens the change log for davek from ocnODlog with an empty filter.
            fpoj = New sifzgodovinaTAB("OD", ocnODlog, "davek", "", "", "", filtr)
            fpoj.Show()
        End If

    End Sub


End Class
