' Maintains the vp table in an editable grid, where rows are loaded, validated, defaulted and
' written back through a data adapter. On load the saved grid layout is restored, Init configures
' the lookup and code-list columns, and OdpriDS loads and binds the data. Edits raise TabelaUpdate
' through ListChanged, and sqlupdate saves them when a row or the whole grid is validated. Adapter
' RowUpdated handlers log every saved change except inserts. Toolbar and menu handlers toggle
' read-only mode, search, filter, print, export and open the related lookup and history forms.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Math
Imports vb = Microsoft.visualbasic
Public Class Sifvp
    ''' <summary>
    ''' Holds the loaded vp rows. On each reload it is passed back into getds and replaced by its
    ''' result.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so it can hold the adapter that getds fills for either provider,
    ''' and the daaddhanlerVP overload is then picked at run time from its actual type.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged only while the dataset has pending changes, and cleared only after a
    ''' successful save. RowValidated and Validated save only when it is set.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column name that both search handlers pass to DGisci.
    ''' </summary>
    Dim sifkljuc As String = "sifra"
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Restores the saved grid layout before the columns are configured and bound. FormClosing
        ' stores it again.
        Citaj_TABformo(Me, DGtabela, "", True)
        Init()
        OdpriDS()
        ' Only the current row is tested. If its dodatninaziv is empty, one statement copies naziv
        ' into every row whose dodatninaziv is null, for example naziv "X" becomes dodatninaziv
        ' "X". The table is then reloaded so the grid shows the copied values.
        If TABELABindingSource.Current IsNot Nothing AndAlso Fnc(TABELABindingSource.Current("dodatninaziv")) = "" Then
            WNDATA.CNexecute(oCnod, "update vp set dodatninaziv=naziv where " & WNDATA.sqlISNULL(Ocnod, "dodatninaziv"))
            OdpriDS()
        End If
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        ' Closing is always allowed to proceed once the layout is stored.
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Wires lookup metadata into the grid. The three DGcomboColumn columns get their dropdown and
    ''' validation query templates against connection "OD". The five DataGridViewComboBoxColumn
    ''' columns get fixed in-memory code lists, where the stored value is the code and the label is
    ''' shown.
    ''' </summary>
    Sub Init()
        Dim pdg As DGcomboColumn

        pdg = Me.DGtabela.Columns("dgcolsk_osnove")
        pdg.SQLcn = "OD"
        ' These templates carry a #Text# token, and the same three where clauses are repeated for
        ' each of the three lookup columns.
        pdg.SQLdropdown = "Select sifra as Osnova,Naziv  from osnove"
        pdg.SQLvalid = "Select Sifra,Naziv from osnove where sifra='#Text#'"
        pdg.SQLwherenum = "sifra>='#Text#'"
        pdg.sqlwherestring = "sifra>='#Text#'"
        pdg.sqlwherestringdo2 = "sifra>='#Text#'"

        pdg = Me.DGtabela.Columns("dgcolsk_za_doh")
        pdg.SQLcn = "OD"
        pdg.SQLdropdown = "Select sifra as [Šifra], naziv as [Naziv] from doh"
        pdg.SQLvalid = "Select sifra, naziv from doh where sifra='#Text#'"
        pdg.SQLwherenum = "sifra>='#Text#'"
        pdg.sqlwherestring = "sifra>='#Text#'"
        pdg.sqlwherestringdo2 = "sifra>='#Text#'"

        pdg = Me.DGtabela.Columns("dgcolsk_prisp")
        pdg.SQLcn = "OD"
        pdg.SQLdropdown = "Select sifra as [Šifra],Naziv from skupineprisp"
        pdg.SQLvalid = "Select sifra,naziv from skupineprisp where sifra='#Text#'"
        pdg.SQLwherenum = "sifra>='#Text#'"
        pdg.sqlwherestring = "sifra>='#Text#'"
        pdg.sqlwherestringdo2 = "sifra>='#Text#'"
        Dim cbc As DataGridViewComboBoxColumn
        Dim Dtvrsta As New DataTable
        Dtvrsta.Columns.Add("oznaka")
        Dtvrsta.Columns.Add("opis")

        ' Every label starts with its one-character code, which CellFormatting relies on when it
        ' shortens the shown value to one character.
        Dtvrsta.Rows.Add(New String() {"U", "U-Ure "})
        Dtvrsta.Rows.Add(New String() {"N", "N-Nadure "})
        Dtvrsta.Rows.Add(New String() {"V", "V-Vrednost"})
        Dtvrsta.Rows.Add(New String() {"P", "P-Procent"})
        Dtvrsta.Rows.Add(New String() {"M", "M-Min.delo"})
        Dtvrsta.Rows.Add(New String() {"S", "S-Stalnost"})
        Dtvrsta.Rows.Add(New String() {"T", "T-Točke"})
        Dtvrsta.Rows.Add(New String() {"D", "D-Točke(s)"})
        Dtvrsta.Rows.Add(New String() {"L", "L-lestvica"})
        ' Columns() returns a DataGridViewColumn, so this assignment is an implicit narrowing
        ' cast. It throws if the designer column is of another type.
        cbc = Me.DGtabela.Columns("dgcolure_proc")
        cbc.DataSource = Dtvrsta
        cbc.ValueMember = Dtvrsta.Columns(0).ColumnName
        cbc.DisplayMember = Dtvrsta.Columns(1).ColumnName

        '  VRSTE prejemkov
        Dim Dtvrstvp As New DataTable
        Dtvrstvp.Columns.Add("oznaka")
        Dtvrstvp.Columns.Add("opis")
        Dtvrstvp.Rows.Add(New String() {"R", "R-Redno delo "})
        Dtvrstvp.Rows.Add(New String() {"D", "D-Dodatki "})
        Dtvrstvp.Rows.Add(New String() {"N", "N-Nadomestila"})
        Dtvrstvp.Rows.Add(New String() {"F", "F-Refundacije"})
        Dtvrstvp.Rows.Add(New String() {"I", "I-Invalidnine"})
        cbc = Me.DGtabela.Columns("dgcoltip")
        cbc.DataSource = Dtvrstvp
        cbc.ValueMember = Dtvrstvp.Columns(0).ColumnName
        cbc.DisplayMember = Dtvrstvp.Columns(1).ColumnName

        Dim Dtboniteta As New DataTable
        Dtboniteta.Columns.Add("oznaka")
        Dtboniteta.Columns.Add("opis")
        Dtboniteta.Rows.Add(New String() {"N", "N-Ni boniteta "})
        Dtboniteta.Rows.Add(New String() {"B", "B-Boniteta "})
        Dtboniteta.Rows.Add(New String() {"I", "I-Nepl.izost."})
        Dtboniteta.Rows.Add(New String() {"M", "M-Razl.do min."})
        cbc = Me.DGtabela.Columns("dgcolboniteta")
        cbc.DataSource = Dtboniteta
        cbc.ValueMember = Dtboniteta.Columns(0).ColumnName
        cbc.DisplayMember = Dtboniteta.Columns(1).ColumnName

        Dim Dtpretmes As New DataTable
        Dtpretmes.Columns.Add("oznaka")
        Dtpretmes.Columns.Add("opis")
        Dtpretmes.Rows.Add(New String() {"N", "N-Ne "})
        Dtpretmes.Rows.Add(New String() {"R", "R-Redno "})
        Dtpretmes.Rows.Add(New String() {"D", "D-Z Dodatki "})
        Dtpretmes.Rows.Add(New String() {"P", "P-Posamični"})
        Dtpretmes.Rows.Add(New String() {"F", "F-Pos./fond ur"})
        Dtpretmes.Rows.Add(New String() {"T", "T-Ta mesec"})
        Dtpretmes.Rows.Add(New String() {"+", "+-Se prišteva"})
        cbc = Me.DGtabela.Columns("dgcolpretmes")
        cbc.DataSource = Dtpretmes
        cbc.ValueMember = Dtpretmes.Columns(0).ColumnName
        cbc.DisplayMember = Dtpretmes.Columns(1).ColumnName

        Dim Dtm4 As New DataTable
        Dtm4.Columns.Add("oznaka")
        Dtm4.Columns.Add("opis")
        Dtm4.Rows.Add(New String() {"R", "R-Redno delo "})
        Dtm4.Rows.Add(New String() {"B", "B-Boleznine "})
        Dtm4.Rows.Add(New String() {"P", "P-Preko časa"})
        Dtm4.Rows.Add(New String() {"N", "N-Ni všteto"})
        cbc = Me.DGtabela.Columns("dgcolM4")
        cbc.DataSource = Dtm4
        cbc.ValueMember = Dtm4.Columns(0).ColumnName
        cbc.DisplayMember = Dtm4.Columns(1).ColumnName
    End Sub
    ''' <summary>
    ''' Reloads every vp row and rebinds the grid, navigator and binding source. It runs on load and
    ''' again after the dodatninaziv backfill. Any error is only shown in a message box, and the
    ''' earlier binding stays in place.
    ''' </summary>
    Sub OdpriDS()
        Dim sqlstavek As String = "select *  from vp "

        Try

            ' The existing dataset and adapter are handed to getds, and the returned dataset
            ' replaces the field.
            dsTABELA = WNDATA.getds(oCnod, sqlstavek, DAtabela, True, dsTABELA)
            ' Only the designer columns are shown, each bound by its DataPropertyName.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            Me.DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            Me.DGtabela.DataSource = TABELABindingSource
            Me.TabelabindingNavigator.BindingSource = TABELABindingSource
            ' The handler is removed before it is added, so repeated reloads never leave more than
            ' one subscription on the table.
            RemoveHandler dsTABELA.Tables(0).TableNewRow, AddressOf DataTableNewRow
            AddHandler dsTABELA.Tables(0).TableNewRow, AddressOf DataTableNewRow
            daaddhanlerVP(DAtabela)

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Private Sub DataTableNewRow(ByVal sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs)
        ' Each new DataRow created for the table passes through SETDEFtofalse before the grid
        ' edits it.
        WNDATA.SETDEFtofalse(e.Row)
    End Sub
    '-----------    handlerji
    Public Sub daaddhanlerVP(ByVal da As OleDb.OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedVP
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedVP
    End Sub
    Public Sub daaddhanlerVP(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedVP
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedVP
    End Sub

    Private Sub oleOnRowUpdatedVP(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        ' Inserts are skipped. Updates and deletes are written to the log connection with table
        ' name "VP" and the affected row.
        If args.StatementType <> StatementType.Insert Then
            ' daje napako, prevec prejme podatkov
            WNDATA.Pisi_DBlog(oCnODlog, "VP", args.StatementType, args.Row, True)
        End If
    End Sub

    Private Sub sqlOnRowUpdatedVP(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            WNDATA.Pisi_DBlog(oCnODlog, "VP", args.StatementType, args.Row, True)
        End If
    End Sub
    '------------------
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Keys.Return has value 13, the same as the Enter character code, so pressing Enter in the
        ' search box runs the same search as the toolbar button.
        If Asc(e.KeyChar) = Keys.Return Then
            DGisci(Me.DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(Me.DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
    End Sub
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        dgPrint(DGtabela, Me.Text, False)
    End Sub
    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGtabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGtabela, Text)
    End Sub

    ''' <summary>
    ''' Switches the grid to read-only, with no adding or deleting. The two buttons swap visibility
    ''' so only the opposite action is offered, and Citajgumb reverses every setting.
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
        novizapis()
    End Sub
    ''' <summary>
    ''' Shared by the toolbar button and the Insert key in DGTabelaKeyDown.
    ''' </summary>
    Sub novizapis()
        ' The grid adds a new record and moves to it.
        DGtabela.NoviZapis(True)
    End Sub

    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        ' Only Yes deletes. No and Cancel both leave the row untouched.
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                Dim trenutna As Integer = TABELABindingSource.Position
                If trenutna >= 0 Then

                    ' A pending edit is discarded first. If that moves the position, for example
                    ' because an uncommitted new row disappears, nothing is removed, so a
                    ' different row is never deleted.
                    DGtabela.CancelEdit()
                    If TABELABindingSource.Position = trenutna Then
                        TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                        ' The deletion is saved at once instead of waiting for row validation.
                        sqlupdate()
                    End If
                End If

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub


    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        ' Index -1 is the row header and is skipped.
        If e.ColumnIndex >= 0 Then
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolure_proc", "dgcoltip", "dgcolboniteta", "dgcolpretmes", "dgcolm4"
                    ' The five code-list columns show only the first character. Whether the cell
                    ' carries the code or its label, the result is the code, for example
                    ' "P-Procent" becomes "P".
                    If Fnc(e.Value) > "" Then
                        e.Value = vb.Left(e.Value, 1)
                    End If

            End Select
        End If
    End Sub


    ''' <summary>
    ''' While a grid text editor has focus, Enter is turned into Tab, so editing moves on to the
    ''' next cell instead of dropping to the next row. Returning True marks the key as handled, and
    ''' every other key falls through to the base class.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim keyCode As Keys = CType(msg.WParam.ToInt32(), Keys)
        ProcessCmdKey = False
        If ((keyCode = Keys.Enter) Or (keyCode = Keys.Enter)) _
         AndAlso (Me.ActiveControl.GetType().Name = "DataGridViewTextBoxEditingControl") Then
            If DGtabela.CurrentCellAddress.X < (DGtabela.ColumnCount) Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Insert adds a record only while adding is enabled, so not in read-only mode. Enter moves
    ''' right within the same row to the next visible cell, wrapping from the last column to the
    ''' first. On the new-row line it does nothing, but the key is still swallowed.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            novizapis()
        ElseIf e.KeyData = Keys.Enter Then
            ' preskoci col, ki niso vidne 18.08.2009
            Dim currleft As Integer = DGtabela.CurrentCell.ColumnIndex
            Dim currtop As Integer = DGtabela.CurrentCell.RowIndex
            If currtop <> DGtabela.NewRowIndex Then
                ' preskoci col, ki niso vidne
                If currleft = (DGtabela.Columns.Count - 1) Then
                    currleft = -1
                End If

                Do While Not DGtabela(currleft + 1, currtop).Visible And currleft < DGtabela.Columns.Count
                    currleft = currleft + 1
                    If currleft = (DGtabela.Columns.Count - 1) Then currleft = -1
                Loop

                DGtabela.CurrentCell = DGtabela(currleft + 1, currtop)
            End If
            e.Handled = True
        End If
    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Pre-fills the filter box with the shown value of the current cell. Any exception,
            ' such as no current cell, is ignored and the previous text stays.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' This is the same call as the other filter item except the fourth argument, which is
        ' False here and True there.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        ' Clearing the filter shows every row, and the caption is rebuilt with an empty filter.
        TABELABindingSource.Filter = ""
        Me.Text = FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Only text that sorts above a space sets a filter. If NastaviFilter returns False, the
        ' caption, menu and focus are left unchanged.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Writes all pending dataset changes through the adapter. The flag is cleared only on success,
    ''' so a failed save keeps its changes pending and is retried at the next validation.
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
    ''' <summary>
    ''' ListChanged also fires for moves and resets, so the flag is set only when the dataset really
    ''' holds changes.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If dsTABELA IsNot Nothing AndAlso dsTABELA.HasChanges Then
            TabelaUpdate = True
        End If
    End Sub


    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated

        ' Saving here writes each row as the user leaves it, after RowValidating has accepted it.
        If TabelaUpdate Then
            sqlupdate()

        End If
    End Sub

    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated

        ' Covers focus leaving the grid while changes are still pending.
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub
    ''' <summary>
    ''' A row is checked only when sifra (column 0), ure_proc or tip is null. If any column from 1
    ''' to the second-to-last holds a non-Boolean value, the row is rejected and the user stays on
    ''' it. Otherwise the row counts as empty, since checkbox values alone are ignored, and its edit
    ''' is cancelled so it is dropped.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating

        Dim valfl As Boolean = True
        Dim i As Integer
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Or IsDBNull(DGtabela.Rows(e.RowIndex).Cells("dgcolure_proc").Value) Or IsDBNull(DGtabela.Rows(e.RowIndex).Cells("dgcoltip").Value) Then
            For i = 1 To DGtabela.Columns.Count - 2
                If Not (IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value)) Then
                    If Not DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name = "Boolean" Then
                        valfl = False
                        Exit For
                    End If
                End If
            Next i
            If Not valfl Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra,  Način obračuna  in Vrsta prejemka so obvezen podatek!"
                MsgBox("Šifra,  Način obračuna  in Vrsta prejemka so obvezen podatek!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                ' Cancels the empty row's edit, and DoEvents lets the grid process the resulting
                ' messages before validation returns.
                TABELABindingSource.CancelEdit()

                Application.DoEvents()

            End If
            Exit Sub
        End If

        ' Once a row is accepted, null dopust, prehrana and prevoz become False, so these flags
        ' are not stored as null.
        If IsDBNull(TABELABindingSource.Current("dopust")) Then
            TABELABindingSource.Current("dopust") = False
        End If

        If IsDBNull(TABELABindingSource.Current("prehrana")) Then
            TABELABindingSource.Current("prehrana") = False
        End If
        If IsDBNull(TABELABindingSource.Current("prevoz")) Then
            TABELABindingSource.Current("prevoz") = False
        End If
        DGtabela.Rows(e.RowIndex).ErrorText = ""
    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded
    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim fld As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        Dim dgcontrol As Windows.Forms.Control
        Dim dr As Integer, r As Integer
        ' Only cells in edit mode are checked, and the check uses the editor's text, which is not
        ' yet committed to the row.
        If fld.IsInEditMode Then
            dgcontrol = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolsifra"
                    dr = DGtabela.CurrentCellAddress.Y
                    ' Find returns the index of the first row with that sifra, which is compared
                    ' with the current grid row. For example, typing in row 3 a code that row 1
                    ' holds gives r=1 and is rejected, while retyping row 3's own code gives r=3
                    ' and is accepted.
                    r = TABELABindingSource.Find("sifra", dgcontrol.Text)
                    If r >= 0 AndAlso (r <> dr) Then
                        MsgBox("Vrsta plačila s to šifro že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                        e.Cancel = True
                    End If

                Case "dgcolsk_osnove"
                    ' A blank value is allowed. Any other value must exist in its lookup table,
                    ' and single quotes are doubled inside the SQL literal.
                    If dgcontrol.Text > " " Then
                        If Not WNDATA.Najdiv(oCnod, "select sifra from sk_osnov where sifra='" & Replace(dgcontrol.Text, "'", "''") & "' ") Then
                            MsgBox("Osnova ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Opozorilo")
                            e.Cancel = True
                        End If
                    End If

                Case "dgcolsk_prisp"
                    If dgcontrol.Text > " " Then
                        If Not WNDATA.Najdiv(oCnod, "select sifra from sk_prisp where sifra='" & Replace(dgcontrol.Text, "'", "''") & "' ") Then
                            MsgBox("Skupina prispevkov ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Opozorilo")
                            e.Cancel = True
                        End If
                    End If

                Case "dgcolsk_za_doh"
                    If dgcontrol.Text > " " Then
                        If Not WNDATA.Najdiv(oCnod, "select sifra from doh where sifra='" & Replace(dgcontrol.Text, "'", "''") & "' ") Then
                            MsgBox("Vrsta dohodka ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Opozorilo")
                            e.Cancel = True
                        End If
                    End If

            End Select
        End If
    End Sub
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox
        tb = TryCast(e.Control, TextBox)
        If Not tb Is Nothing Then
            ' dobi maxleght
            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            ' Upper case is forced for the columns at positions 2, 7, 8, 9 and 13, and for columns
            ' bound to aoprek or oznaka. All other text editors keep normal casing.
            If DGtabela.CurrentCell.ColumnIndex = 2 Or DGtabela.CurrentCell.ColumnIndex = 7 Or DGtabela.CurrentCell.ColumnIndex = 8 Or DGtabela.CurrentCell.ColumnIndex = 9 Or DGtabela.CurrentCell.ColumnIndex = 13 Or DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName.ToLower = "aoprek" Or DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName.ToLower = "oznaka" Then
                tb.CharacterCasing = Windows.Forms.CharacterCasing.Upper
            Else
                tb.CharacterCasing = Windows.Forms.CharacterCasing.Normal
            End If
        End If

    End Sub

    Private Sub ToolStripButtonOsnove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonOsnove.Click
        ' Each of these buttons opens a related lookup maintenance form without blocking this one.
        ShowForm(My.Forms.sifosnove, False, FormWindowState.Normal)
    End Sub

    Private Sub ToolStripButtonPrispevki_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPrispevki.Click
        ShowForm(My.Forms.sifskupineprisp, False, FormWindowState.Normal)
    End Sub

    Private Sub ToolStripButtonDohodnine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonDohodnine.Click
        ShowForm(My.Forms.sifdohodnine, False, FormWindowState.Normal)
    End Sub

    Private Sub DGtabela_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellValidated
        Dim fld As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        Dim dgcontrol As Windows.Forms.Control
        ' After sifra is entered, empty fields get defaults. For example, a fresh row gets
        ' ure_proc "U", procent 100, tip "R", bon "N", pretmes "N", M4 "R" and tock 0. An empty
        ' ure_proc also fills any empty sk_za_doh and sk_prisp and sets prehrana and prevoz to
        ' True, even if they were already set.
        If fld.IsInEditMode Then
            dgcontrol = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolsifra"
                    If IsnullE(TABELABindingSource.Current("ure_proc")) Then
                        TABELABindingSource.Current("ure_proc") = "U"
                        If IsnullE(TABELABindingSource.Current("sk_za_doh")) Then
                            TABELABindingSource.Current("sk_za_doh") = "10"
                        End If
                        If IsnullE(TABELABindingSource.Current("sk_prisp")) Then
                            TABELABindingSource.Current("sk_prisp") = "01"
                        End If
                        TABELABindingSource.Current("prehrana") = True
                        TABELABindingSource.Current("prevoz") = True
                    End If
                    If IsnullE(TABELABindingSource.Current("procent")) Then
                        TABELABindingSource.Current("procent") = 100
                    End If
                    If IsnullE(TABELABindingSource.Current("tip")) Then
                        TABELABindingSource.Current("tip") = "R"
                    End If
                    If IsnullE(TABELABindingSource.Current("bon")) Then
                        TABELABindingSource.Current("bon") = "N"
                    End If
                    If IsnullE(TABELABindingSource.Current("pretmes")) Then
                        TABELABindingSource.Current("pretmes") = "N"
                    End If

                    If IsnullE(TABELABindingSource.Current("M4")) Then
                        TABELABindingSource.Current("M4") = "R"
                    End If
                    If IsnullE(TABELABindingSource.Current("tock")) Then
                        TABELABindingSource.Current("tock") = 0
                    End If

                    ' Redraws the grid so the defaults written through the binding source appear
                    ' at once.
                    DGtabela.Refresh()
                Case "dgcolnaziv"
                    ' Naziv is copied into dodatninaziv only while it is empty, matching the
                    ' backfill done on load.
                    If IsnullE(TABELABindingSource.Current("dodatninaziv")) Then
                        TABELABindingSource.Current("dodatninaziv") = dgcontrol.Text
                    End If
            End Select
        End If
    End Sub

    Private Sub DGtabela_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DGtabela.DataError
        ' Only invalid combo values are suppressed, matched by the exact message text. Every other
        ' data error keeps the grid's default handling.
        If e.Exception.Message = "DataGridViewComboBoxCell value is not valid." Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' M_nivo is compared as a string, so "02" passes and "10" does not. The history form gets
        ' the current row's SIFRA, or an empty string when there is no current row.
        If M_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim zg As sifzgodovinaTAB
            Dim sifra As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then
                sifra = Fnc(TABELABindingSource.Current("SIFRA"))
            End If
            zg = New sifzgodovinaTAB("OD", ocnODlog, "VP", "SIFRA", "NAZIV", "VP", sifra, "")
            zg.Show()
        End If
    End Sub
End Class
