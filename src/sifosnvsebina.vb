' Edits the rows of sk_osnov in a grid, optionally limited to one sifra typed into DGOsnova, with
' each row's vp code checked against the vp table and its name shown beside it. odpriDS loads the
' data and hooks the adapter's RowUpdated event. ListChanged flags pending changes, and sqlupdate
' writes them back when a row or the grid is validated, before novi adds a row and right after a
' delete. After each written insert the new identity value is read back into kljuc, while updates
' and deletes are written to the log connection.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Public Class sifosnvsebina
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so calls on it are late-bound: odpriDS reaches the OleDb or the Sql
    ''' handler overload by the adapter's runtime type.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged while the dataset holds unsaved changes and cleared only after a
    ''' successful sqlupdate, so a failed save is tried again at the next row or grid validation.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column name handed to vbmir.DGisci as the key for searching.
    ''' </summary>
    Dim sifkljuc As String = "kljuc"
    ''' <summary>
    ''' The sifra is placed in DGOsnova before Load runs, so the first odpriDS already limits the
    ''' rows to it.
    ''' </summary>
    Public Sub New(ByVal Posnova As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        DGOsnova.SetText = Posnova
        ' Add any initialization after the InitializeComponent() call.
    End Sub
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        vbmir.Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
        TabelaZapisanje()
        ' The vp combo column lists and checks codes against the vp table on the "OD" connection,
        ' and TDgcol names the grid column that shows the matching vp name.
        Dim col As DGcomboColumn = DGtabela.Columns("dgcolvp")

        col.SQLcn = "OD"
        col.SQLdropdown = "Select sifra as [Šifra], naziv as [Naziv] from vp"
        col.SQLvalid = "Select sifra, naziv from vp where sifra='#Text#'"
        col.SQLwherenum = "sifra>='#Text#'"
        col.sqlwherestring = "sifra>='#Text#'"
        col.sqlwherestringdo2 = "sifra>='#Text#'"
        dgcolvp.TDgcol = "dgcolnazivvp"

    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        vbmir.Shrani_TABformo(Me, DGtabela)
        e.Cancel = False
    End Sub

    Sub odpriDS()
        ' The join only adds nazivvp for display; a separate statement naming sk_osnov alone is
        ' passed to getds as the update source.
        Dim selectsql As String = "select sk_osnov.*,vp.naziv as nazivvp  from sk_osnov left outer join vp on sk_osnov.vp=vp.sifra "
        Dim updatesql As String = "select *  from sk_osnov "
        ' This is a string comparison: empty text sorts before a space and loads every row, while
        ' any text that sorts after a single space filters on that sifra.
        If DGOsnova.Text > " " Then
            selectsql += " where sk_osnov.sifra='" + DGOsnova.Text.Replace("'", "''") + "' "
        End If
        Try
            dsTABELA = getds(ocnod, selectsql, DAtabela, True, dsTABELA, updatesql)

            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' RemoveHandler before AddHandler keeps a single subscription, because odpriDS runs again
        ' each time DGOsnova is validated.
        If DAtabela IsNot Nothing Then daaddhanlersk_osnov(DAtabela)
    End Sub
    Sub daaddhanlersk_osnov(ByVal da As OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedsk_osnov
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedsk_osnov
    End Sub

    Sub daaddhanlersk_osnov(ByVal da As SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedsk_osnov
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedsk_osnov
    End Sub

    Private Sub oleOnRowUpdatedsk_osnov(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim cmdNewID As OleDbCommand
            Dim LastID As Integer = 0
            cmdNewID = New OleDbCommand("SELECT @@IDENTITY", ocnod)
            LastID = cmdNewID.ExecuteScalar()
            If args.Row.Table.Columns("kljuc").ReadOnly Then args.Row.Table.Columns("kljuc").ReadOnly = False
            args.Row.Item("kljuc") = LastID
        Else
            Pisi_DBlog(ocnODlog, "sk_osnov", args.StatementType, args.Row, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as the OleDb handler, for a SqlDataAdapter.
    ''' </summary>
    Private Sub sqlOnRowUpdatedsk_osnov(ByVal sender As Object, ByVal args As SqlRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim cmdNewID As SqlCommand
            Dim LastID As Integer = 0
            cmdNewID = New SqlCommand("SELECT @@IDENTITY", ocnod)
            LastID = cmdNewID.ExecuteScalar()
            If args.Row.Table.Columns("kljuc").ReadOnly Then args.Row.Table.Columns("kljuc").ReadOnly = False
            args.Row.Item("kljuc") = LastID
        Else
            Pisi_DBlog(ocnODlog, "sk_osnov", args.StatementType, args.Row, True)
        End If
    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Key code 13 is Enter, so pressing it in the search box runs the same search as the
        ' toolbar button.
        If Asc(e.KeyChar) = 13 Then
            vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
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

    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Switches to viewing only: no edits, adds or deletes, and Citajgumb is shown to switch
        ' back.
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
    ''' Editing mode: the grid has no blank new-row line, so rows are added only through novi, while
    ''' deleting rows is allowed.
    ''' </summary>
    Sub TabelaZapisanje()
        DGtabela.ReadOnly = False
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
        DGtabela.Focus() ' a filter box left with a change loads the list again first
        DGtabela.EndEdit() ' the value still being typed goes into its row first
        ' The current row is saved only when it has a vp value, so an unfinished row without one
        ' is not sent to the database here.
        If Not IsNothing(TABELABindingSource.Current) AndAlso _
                 Not IsnullE(TABELABindingSource.Current("vp")) Then
            TABELABindingSource.EndEdit()
            sqlupdate()
        End If
        ' A row is added only when a sifra is chosen, because that sifra is copied into the new
        ' row.
        If DGOsnova.Text > " " Then
            If DGtabela.ReadOnly = True Then TabelaZapisanje()
            DodajVrstico(TABELABindingSource)
            TABELABindingSource.Current("sifra") = DGOsnova.Text
        End If
        ' Puts the cursor in the first column of the current row, new or not.
        DGtabela.CurrentCell = DGtabela(0, TABELABindingSource.Position)
    End Sub

    Private Sub DeleteItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteItem.Click
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", vbYesNoCancel, "Opozorilo") = vbYes Then
            Try
                Dim pos As Integer = TABELABindingSource.Position
                If pos >= 0 Then
                    ' CancelEdit can drop an uncommitted new row and move the position, so after
                    ' DoEvents lets the grid catch up, the row is deleted only if the position is
                    ' unchanged; otherwise a different row would be removed.
                    TABELABindingSource.CancelEdit()
                    Application.DoEvents()
                    If TABELABindingSource.Position = pos Then
                        TABELABindingSource.Current.row.delete()
                        sqlupdate()
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        If e.ColumnIndex >= 0 Then
            Dim cname As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
        End If
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim KeyCode As Keys = CType(msg.WParam.ToInt32(), Keys)

        ' Enter inside a text cell editor is turned into Tab, so the cursor moves to the next cell
        ' instead of down a row; returning True consumes the original key.
        If (KeyCode = Keys.Enter Or KeyCode = (Keys.Enter)) _
                  AndAlso Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            novi()
        ElseIf e.KeyData = (Keys.Enter) Then
            Dim col, row As Integer
            col = DGtabela.CurrentCell.ColumnIndex
            row = DGtabela.CurrentCell.RowIndex
            If row <> DGtabela.NewRowIndex Then
                If col = DGtabela.Columns.Count - 1 Then col = -1
                While Not DGtabela.Item(col + 1, row).Visible And col < DGtabela.Columns.Count
                    col += 1
                    If col = DGtabela.Columns.Count - 1 Then col = -1

                End While
                DGtabela.CurrentCell = DGtabela.Item(col + 1, row)
            End If
            ' Marking the key handled stops the grid's own Enter behaviour of moving down a row.
            e.Handled = True
        End If
    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Errors are ignored, for example when there is no current cell.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        ' The two filter items differ only in the fourth argument to DGsetfilter: False here, True
        ' in the other item.
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, Me.ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = vbmir.FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, Me.ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Only text that sorts after a single space sets a filter; the caption changes only when
        ' NastaviFilter succeeds.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = vbmir.FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
    Sub sqlupdate()
        ' Without pending changes no database call is made.
        If Not dsTABELA.HasChanges Then
            Exit Sub
        End If
        Try
            ' On an error the message is shown and TabelaUpdate stays True, so the save is retried
            ' at the next validation.
            DAtabela.Update(dsTABELA)
            TabelaUpdate = False
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If Not dsTABELA Is Nothing AndAlso dsTABELA.HasChanges Then
            TabelaUpdate = True
        End If
    End Sub
    ''' <summary>
    ''' Saving on RowValidated writes each row as the user leaves it; the grid's Validated event
    ''' covers leaving the grid itself.
    ''' </summary>
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        If TabelaUpdate Then sqlupdate()
    End Sub
    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        If TabelaUpdate Then sqlupdate()
    End Sub

    ''' <summary>
    ''' A row whose first cell is empty may only be left if it is empty overall. Cells 1 through
    ''' Count-2 are checked, and Boolean values are skipped. Example: first cell DBNull and cell 1
    ''' holding "ABC" cancels leaving the row and shows the error; first cell DBNull and the other
    ''' cells empty or Boolean discards the row.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim exitrow As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            For index As Integer = 1 To DGtabela.Columns.Count - 2
                If Not vbmir.IsnullE(DGtabela.Rows(e.RowIndex).Cells(index).Value) _
                      AndAlso DGtabela.Rows(e.RowIndex).Cells(index).Value.GetType.Name <> "Boolean" Then
                    exitrow = False
                    Exit For
                End If
            Next
            If Not exitrow Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Vrsta plačila je obvezen podatek!"
                MsgBox("Vrsta plačila ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                ' A row left completely empty is dropped instead of being saved.
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded

    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cell As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)
        If cell.IsInEditMode Then
            Dim cb As Control = DGtabela.EditingControl
            Dim cname As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
        End If

    End Sub
    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            ' MaxLength follows the field size of the bound data column. Casing is set in both
            ' branches because the same editing text box can serve other columns.
            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

    Private Sub DGOsnova_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGOsnova.Validated
        ' Reloads the rows for the sifra just entered.
        odpriDS()
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' m_nivo is compared as text, so "01" to "03" pass and "04" does not. The history window
        ' also needs the log connection and is opened for the current row's sifra.
        If m_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim where As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then
                where = vbmir.Fnc(TABELABindingSource.Current("sifra"))
            End If
            Dim z As New sifzgodovinaTAB("OD", ocnODlog, "sk_osnov", "sifra", "", "VP", where, "")
            z.Show()
        End If
    End Sub
End Class
