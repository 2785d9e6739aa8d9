''' <summary>
''' Shows and edits the prometvdc rows for the single datumo given to the constructor, with each
''' row's employee name joined in from sifzaposleni. The rows are loaded into a DataSet and shown in
''' a grid through TABELABindingSource. Changes are written back through the same adapter when a row
''' or the grid is validated, and also before a new row is added or after a delete. ListChanged sets
''' the TabelaUpdate flag, and a successful save clears it. After each row is written, the adapter's
''' RowUpdated handler puts the new identity into kljuc for inserts and logs updates and deletes.
''' </summary>
Public Class sifprometvdc
    Dim dsTABELA As DataSet
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged while the DataSet holds pending changes and cleared only after a
    ''' successful adapter update. The RowValidated and Validated handlers save only while it is
    ''' True, so a failed save leaves it set and the next validation tries again.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    Dim frmvp As Sifvp = Nothing
    ''' <summary>
    ''' The form's date. It chooses which rows are loaded, is the default datumo for saved rows that
    ''' have none, and filters the history window.
    ''' </summary>
    Dim mdatumo As DateTime = Nothing
    Dim mtip_obracuna As String = " "
    Dim mnalog As String = " "
    Dim sifkljuc As String = ""
    ''' <summary>
    ''' The date and type are stored before Load runs, because odpriDS reads mdatumo when building
    ''' its query.
    ''' </summary>
    Public Sub New(ByVal Pdat As DateTime, ByVal ptip As String)
        InitializeComponent()
        mdatumo = Pdat
        mtip_obracuna = ptip
    End Sub
    ''' <summary>
    ''' The order matters: saved column widths are restored first, then the data is bound, then the
    ''' grid is put into edit mode, and only then is the employee combo column given its queries. In
    ''' each query, #Text# stands for the cell's text.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_TABformo(Me, DGtabela)
        odpriDS()


        TabelaZapisanje()
        Dim dgcol As DGcomboColumn
        dgcol = DGtabela.Columns("dgcoldelavec")
        dgcol.SQLcn = "OD"
        dgcol.SQLdropdown = "Select Oznaka, priimek+' '+ime as Ime from sifzaposleni where aktiven<>0"
        dgcol.SQLvalid = "Select Oznaka, priimek+' '+ime as Ime from sifzaposleni where oznaka='#Text#'"
        dgcol.SQLwherenum = "oznaka>='#Text#'"
        dgcol.sqlwherestring = "priimek like '%#Text#%' ORDER BY priimek"
        dgcol.sqlwherestringdo2 = "priimek >= '#Text#' ORDER BY priimek"

        dgcoldelavec.TDgcol = "dgcolnazivdelavca"


    End Sub
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'Shrani širine na glavni formi.

        Shrani_TABformo(Me, DGtabela)
        e.Cancel = False

    End Sub
    Sub odpriDS()
        Dim cmd As String
        ' The joined query adds nazivdelavca for display. The plain select of prometVDC alone is
        ' passed to getds alongside it.
        Dim TbCRM As String = "select *  from prometVDC "
        cmd = "select prometvdc.*, sifzaposleni.priimek+' '+sifzaposleni.ime as nazivdelavca from prometvdc left outer join sifzaposleni on prometvdc.delavec=sifzaposleni.oznaka "
        ' Only rows whose datumo equals the form's date are loaded. The date literal is formatted
        ' by sqlDatevalue for the ocnod connection.
        cmd &= "  where datumo=" & WNDATA.sqlDatevalue(ocnod, mdatumo)
        Try
            dsTABELA = WNDATA.getds(ocnod, cmd, DAtabela, True, dsTABELA, TbCRM)
            ' With auto generation off, only the designer's columns appear, so the joined
            ' nazivdelavca field shows only where a column is bound to it.
            DGtabela.AutoGenerateColumns = False

            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

            ' DAtabela is declared without a type, so the call is late bound. The overload is
            ' chosen at run time by the adapter's real type, either OleDb or SqlClient.
            daaddhanlerPROMETVDC(DAtabela)

        Catch ex As Exception
            ' On any failure the message is shown and the grid keeps whatever source it had
            ' before.
            MsgBox(ex.Message)
        End Try
    End Sub
    Sub daaddhanlerPROMETVDC(ByVal da As OleDb.OleDbDataAdapter)
        ' Removing before adding means repeated calls leave exactly one handler attached. Removing
        ' a handler that was never attached does nothing.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedPROMETP
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedPROMETP

    End Sub
    Sub daaddhanlerPROMETVDC(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedPROMETP
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedPROMETP

    End Sub
    Private Sub oleOnRowUpdatedPROMETP(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim cmd As OleDb.OleDbCommand
            Dim newpid As Integer = 0
            cmd = New Data.OleDb.OleDbCommand("SELECT @@IDENTITY", ocnod)
            newpid = cmd.ExecuteScalar
            args.Row("kljuc") = newpid
        Else
            WNDATA.Pisi_DBlog(ocnODlog, "PROMETVDC", args.StatementType, args.Row, True)
        End If
    End Sub

    Private Sub sqlOnRowUpdatedPROMETP(ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim cmd As SqlClient.SqlCommand
            Dim newpid As Integer = 0
            cmd = New SqlClient.SqlCommand("SELECT @@IDENTITY", ocnod)
            newpid = cmd.ExecuteScalar
            ' kljuc can be a read-only column in the DataTable. Without unlocking it first,
            ' assigning the new identity would throw.
            If args.Row.Table.Columns("kljuc").ReadOnly Then args.Row.Table.Columns("kljuc").ReadOnly = False
            args.Row("kljuc") = newpid
        Else
            WNDATA.Pisi_DBlog(ocnODlog, "PROMETVDC", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress

        ' Character 13 is Enter, so pressing Enter in the search box searches just like the
        ' toolbar button.
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc)
        End If

    End Sub
    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc)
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
    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Puts the grid into read-only mode: editing, deleting and adding are all blocked, and the
        ' button pair swaps so Citajgumb can switch back.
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
    ''' Puts the grid into edit mode. The grid's own new-row line stays disabled, so rows are added
    ''' only through novi, from AddNewItem or the Insert key.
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

        ' A current row that already has an employee is committed and saved first, so adding a row
        ' never leaves that row's edits unsaved.
        If Not IsNothing(TABELABindingSource.Current) AndAlso Not IsnullE(TABELABindingSource.Current("delavec")) Then
            TABELABindingSource.EndEdit()
            sqlupdate()
        End If

        If DGtabela.ReadOnly Then TabelaZapisanje()
        DodajVrstico(TABELABindingSource)
        ' The cursor goes to the first column of the added row. For example, if the new row ends
        ' up at position 3, the current cell becomes column 0, row 3.
        DGtabela.CurrentCell = DGtabela.Item(0, TABELABindingSource.Position)
    End Sub
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Dim pos As Integer
            Try
                pos = TABELABindingSource.Position()
                If pos >= 0 Then
                    ' Pending edits are cancelled first. If the current row was a new, uncommitted
                    ' row, cancelling removes it and the position changes, so the check below then
                    ' skips the delete. DoEvents lets the grid catch up before position is
                    ' compared.
                    TABELABindingSource.CancelEdit()
                    Application.DoEvents()
                    If TABELABindingSource.Position() = pos Then
                        TABELABindingSource.Current.row.delete()
                        ' The delete is saved at once instead of waiting for row validation.
                        sqlupdate()
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        Dim imepolja As String
        If e.ColumnIndex < 0 Then Exit Sub
        imepolja = DGtabela.Columns(e.ColumnIndex).Name.ToLower


    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim pressedKey As Keys = msg.WParam.ToInt32()

        ProcessCmdKey = False

        ' Enter typed inside a cell's text editor is turned into Tab, so the cursor moves to the
        ' next cell rather than down a row.
        If (pressedKey = Keys.Enter Or pressedKey = Keys.Return) AndAlso Me.ActiveControl.GetType().Name = "DataGridViewTextBoxEditingControl" Then
            If (DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount) Then
                SendKeys.Send("{tab}")
                Return True
            End If
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        'prestrezanje ENTER tipke
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled = True Then 'ker pri prihodkih kličem INSERT tipko.
            novi()

        ElseIf Not IsNothing(TABELABindingSource.Current) And e.KeyData = Keys.Return Then
            'velja samo za ListView. TextBoxEditingControl se sam ukvarja z textboxi
            Dim nextcellcol As Integer = DGtabela.CurrentCell.ColumnIndex
            Dim nextcellrow As Integer = DGtabela.CurrentCell.RowIndex
            ' On rows other than the grid's new-row line, Enter moves right and skips hidden
            ' columns, wrapping to the start of the same row. For example, with 5 columns and the
            ' cursor in column 4, nextcellcol becomes -1 and the target is column 0.
            If nextcellrow <> DGtabela.NewRowIndex Then
                If nextcellcol = DGtabela.Columns.Count - 1 Then
                    nextcellcol = -1
                End If

                Do While Not DGtabela.Item(nextcellcol + 1, nextcellrow).Visible And nextcellcol < DGtabela.Columns.Count
                    nextcellcol = nextcellcol + 1
                    If nextcellcol = DGtabela.Columns.Count - 1 Then nextcellcol = -1
                Loop
                DGtabela.CurrentCell = DGtabela.Item(nextcellcol + 1, nextcellrow)
            End If

            ' Marking the key handled stops the grid's default Enter, which would move down a row.
            e.Handled = True

        End If

    End Sub
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' The current cell's text is offered as the filter value. When there is no current
            ' cell, the exception is swallowed and the old text stays.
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

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        ' This is the same filter call with the fourth argument True instead of False.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' This string comparison passes only text that sorts above a single space, so an empty or
        ' blank selection sets no filter.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()

        End If
    End Sub
    ''' <summary>
    ''' Writes every pending change in the DataSet, not just the current row. Before that, a changed
    ''' current row gets the form's date if its datumo is empty, so new rows land on the loaded day,
    ''' and it is stamped with the user and the time.
    ''' </summary>
    Sub sqlupdate()

        If dsTABELA.HasChanges() Then

            If Not IsNothing(TABELABindingSource.Current) AndAlso ISDRchanged(TABELABindingSource.Current.row) Then
                If IsnullE(TABELABindingSource.Current("datumo")) Then
                    TABELABindingSource.Current("datumo") = mdatumo
                End If
                TABELABindingSource.Current("uporabnik") = m_userlog
                TABELABindingSource.Current("datum_spremembe") = Now
                TABELABindingSource.EndEdit()
            End If
            Try
                ' If the update fails, the message is shown and TabelaUpdate stays True.
                DAtabela.update(dsTABELA)
                TabelaUpdate = False

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If

    End Sub
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        'preverjanje spremembe trenutnega sloga
        If Not dsTABELA Is Nothing AndAlso dsTABELA.HasChanges() Then
            TabelaUpdate = True

        End If
    End Sub
    ''' <summary>
    ''' When the cursor leaves a row, any pending changes are saved.
    ''' </summary>
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub
    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        ' The current row is ended first, with DGtabela_RowValidating as its check. If that does
        ' not succeed, nothing is saved.
        If Not KoncajVrstico(DGtabela, TABELABindingSource, AddressOf DGtabela_RowValidating, True) Then Exit Sub
        If TabelaUpdate Then
            sqlupdate()
        End If
    End Sub
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim nullrow As Boolean = True
        Dim i As Integer
        ' A row is incomplete when cell 0 (the employee) or cell 5 is null. The cells in between
        ' are then checked for any real content, and Boolean values do not count.
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Or IsDBNull(DGtabela.Rows(e.RowIndex).Cells(5).Value) Then
            For i = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value) AndAlso DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name <> "Boolean" Then
                    nullrow = False
                    Exit For
                End If
            Next

            If Not nullrow Then
                ' A row that has content but is incomplete cannot be left. The employee message
                ' appears only when cell 0 is the empty one.
                e.Cancel = True
                If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
                    DGtabela.Rows(e.RowIndex).ErrorText = "Zaposleni je obvezen podatek!"
                    MsgBox("Šifra zaposlenega ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
                End If

            Else
                ' A row holding nothing but check boxes is treated as empty and its edit is
                ' cancelled, which drops a new row. For example, a new row with only a ticked box
                ' is discarded without any message.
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
        Dim combo As DataGridViewCell = DGtabela.Item(e.ColumnIndex, e.RowIndex)
        Dim imepolja As String
        If combo.IsInEditMode Then
            Dim tb As Control = DGtabela.EditingControl
            imepolja = DGtabela.Columns(e.ColumnIndex).Name.ToLower
            If imepolja = "dgcoldelavec" Then
                ' The typed code is looked up in sifzaposleni with single quotes doubled. If it is
                ' not found, validation is cancelled and the cell stays in edit mode.
                If WNDATA.Najdiv(ocnod, "select oznaka,strm from sifzaposleni where oznaka='" & tb.Text.Replace("'", "''") & "' ", mnalog) = False Then
                    MsgBox("Zaposleni ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Napaka")
                    e.Cancel = True
                End If

            End If
        End If
    End Sub
    Function okrow(ByVal tdelavec As String) As Boolean

    End Function

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        'nastavi maxinputlength to sirino polja v tabeli.
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            ' The editor's maximum length comes from the DataTable column that the grid column is
            ' bound to. Column 0 is typed in upper case.
            tb.MaxLength = DTfieldsSize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' M_nivo is compared as a string, so "01" to "03" pass, and the log connection must exist.
        ' The history window shows PROMETVDC entries for the same date as the form.
        If M_nivo <= "03" AndAlso Not IsNothing(WNDATA.ocnODlog) Then
            Dim zf As sifzgodovinaTAB
            Dim datum As DateTime = mdatumo
            Dim cmd As String = "  where datumo=" & sqlDatevalue(ocnod, mdatumo)
            zf = New sifzgodovinaTAB("OD", WNDATA.ocnODlog, "PROMETVDC", "", "", "Olajšave - Vzdrževani člani", datum, cmd)
            zf.Show()

        End If

    End Sub


End Class
