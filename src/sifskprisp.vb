' Edits the sk_prisp rows of one group, whose code is in DGSkupina, and shows each row's name from
' prisp beside it. Load restores the saved grid layout, opens the data with odpriDS, switches the
' grid to edit mode and sets up the lookup column. Edits flow from DGtabela through
' TABELABindingSource into dsTABELA. ListChanged raises TabelaUpdate, and row or grid validation
' then calls sqlupdate, which writes the changes through DAtabela. The adapter's RowUpdated
' handlers put the identity key back into new rows and log other changes, and leaving DGSkupina
' reloads everything for the new group.
Imports System.Data.OleDb
Public Class sifskprisp

    ''' <summary>
    ''' Dataset behind the grid; it is passed back into WNDATA.getds on each reload together with
    ''' the adapter.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Declared without a type, so Update and the choice of daaddhanlersk_prisp overload are
    ''' resolved at run time from the actual adapter type, OleDb or SqlClient.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged when the dataset has changes and cleared only after a successful Update,
    ''' so while it is True, each row or grid validation tries to save again.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Key column name handed to DGisci for the quick search.
    ''' </summary>
    Dim sifkljuc As String = "kljuc"

    ''' <summary>
    ''' DGSkupina is filled before Load runs, so the first odpriDS already filters by this group.
    ''' </summary>
    Public Sub New(ByVal Posnova As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.DGSkupina.SetText = Posnova
    End Sub


    ''' <summary>
    ''' Without a group code DGSkupina stays empty, so odpriDS loads every row and novi adds none.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        '
        ' This call is required by the Windows Form Designer.
        '
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Layout is restored before data is bound and before edit mode is set; the lookup column is
    ''' configured last, once the grid columns exist.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        vbmir.Citaj_TABformo(Me, DGtabela, "", True)
        odpriDS()
        TabelaZapisanje()
        ' The code column looks codes up in prisp over connection "OD"; all three where-strings
        ' compare sifra >= the typed text.
        Dim D As DGcomboColumn = DGtabela.Columns("dgcolsifra_p")
        D.SQLcn = "OD"
        D.SQLdropdown = "Select sifra as [Šifra], naziv as [Naziv] from prisp"
        D.SQLvalid = "Select sifra, naziv from prisp where sifra='#Text#'"
        D.SQLwherenum = "sifra>='#Text#'"
        D.sqlwherestring = "sifra>='#Text#'"
        D.sqlwherestringdo2 = "sifra>='#Text#'"
        dgcolsifra_p.TDgcol = "dgcolnazivprisp"
    End Sub

    ''' <summary>
    ''' Only the layout is saved here; closing is never cancelled, and pending edits are not written
    ''' by this handler.
    ''' </summary>
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        vbmir.Shrani_TABformo(Me, DGtabela)
        e.Cancel = False
    End Sub
    Sub odpriDS()
        'Ko uporabimo BindingSource objekt že sam opravlja poizvore in ažuriranja na bazi, 
        'zato ni potrebe po posebnih klicih.
        Dim sql As String = "select sk_prisp.*,prisp.naziv as nazivprisp  from sk_prisp left outer join prisp on sk_prisp.sifra_p=prisp.sifra "
        ' The display query adds the joined nazivprisp column, while this second query names
        ' sk_prisp alone and is handed to getds beside it.
        Dim sqlazuriraj As String = "select *  from sk_prisp "

        ' A binary comparison, so an empty or blank code does not pass and the query stays
        ' unfiltered; quotes are doubled, so the code O'X becomes 'O''X'.
        If Me.DGSkupina.Text > " " Then sql = sql & " where sk_prisp.sifra='" & Replace(Me.DGSkupina.Text, "'", "''") & "' "

        Try
            ' On failure only a message is shown and the old binding stays; if no adapter was
            ' produced, the handler hookup below is skipped.
            dsTABELA = WNDATA.getds(WNDATA.ocnod, sql, DAtabela, True, dsTABELA, sqlazuriraj)
            DGtabela.AutoGenerateColumns = False
            'Binding source je vmesni člen, ki jej lahko tudi filtriramo in sortiramo ... 
            'Servis tabela mora vrniti tabelo, ki se vsebinsko ne razlikuje od tabele v Bindingsource,  to je minimum zahtev
            ' Ne sme pa se tudi sicer spreminjati strukture tabel 
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource


        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Remove before add keeps a single handler when odpriDS runs again after each change of
        ' group.
        If Not IsNothing(DAtabela) Then daaddhanlersk_prisp(DAtabela)
    End Sub
    Sub daaddhanlersk_prisp(ByVal da As OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedsk_prisp
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedsk_prisp
    End Sub
    Sub daaddhanlersk_prisp(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedsk_prisp
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedsk_prisp
    End Sub

    Private Sub oleOnRowUpdatedsk_prisp(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        ' V primeru da ima tabela avtonumerični ključ, potem ga 
        ' tu obdelamo Identity ustreza SqlServer-ju v MSAccess bazi 
        ' temu ustreza @@IDENTITY
        If args.StatementType = StatementType.Insert Then
            Dim newID As Integer = 0
            Dim cmdNewID As OleDbCommand
            cmdNewID = New OleDbCommand("SELECT @@IDENTITY", WNDATA.ocnod)
            newID = cmdNewID.ExecuteScalar()
            args.Row("kljuc") = newID
        Else
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "sk_prisp", args.StatementType, args.Row, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the OleDb handler. kljuc is made writable first, because an identity column may be
    ''' read-only in the DataTable.
    ''' </summary>
    Private Sub sqlOnRowUpdatedsk_prisp(ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        ' V primeru da ima tabela avtonumerični ključ, potem ga 
        ' tu obdelamo.

        If args.StatementType = StatementType.Insert Then
            Dim newID As Integer = 0
            Dim cmdNewID As SqlClient.SqlCommand
            cmdNewID = New SqlClient.SqlCommand("SELECT @@IDENTITY", WNDATA.ocnod)
            newID = cmdNewID.ExecuteScalar()
            If args.Row.Table.Columns("kljuc").ReadOnly Then
                args.Row.Table.Columns("kljuc").ReadOnly = False
            End If
            args.Row("kljuc") = newID
        Else
            WNDATA.Pisi_DBlog(WNDATA.ocnODlog, "sk_prisp", args.StatementType, args.Row, True)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the search box runs the same search as the search button.
    ''' </summary>
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        If Asc(e.KeyChar) = Keys.Return Then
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

    ''' <summary>
    ''' Locks the grid against editing, adding and deleting, and swaps the visible button to
    ''' Citajgumb.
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
        TabelaZapisanje()
    End Sub
    ''' <summary>
    ''' Edit mode. Grid row adding stays off even here, so new rows come only through novi and
    ''' always carry the group code.
    ''' </summary>
    Public Sub TabelaZapisanje()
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
    ''' <summary>
    ''' The current row is saved first only if it has a sifra_p. A new row is added only when a
    ''' group is set, and its sifra is the group code with placan "D". With no group, only the
    ''' current cell is moved.
    ''' </summary>
    Sub novi()
        DGtabela.Focus() ' a filter box left with a change loads the list again first
        DGtabela.EndEdit() ' the value still being typed goes into its row first

        'V primeru da je tabela prazna, ne potrebujemo perioda 
        If Not IsNothing(TABELABindingSource.Current) AndAlso Not vbmir.IsnullE(TABELABindingSource.Current("sifra_p")) Then
            TABELABindingSource.EndEdit()
            sqlupdate()
        End If
        ' Doda še eno postavko v Bindingsource.
        If Me.DGSkupina.Text > " " Then
            ' Adding from read-only mode switches back to edit mode first.
            If DGtabela.ReadOnly Then
                TabelaZapisanje()
            End If

            DodajVrstico(TABELABindingSource)
            TABELABindingSource.Current("sifra") = DGSkupina.Text
            TABELABindingSource.Current("placan") = "D"
        End If
        'Klic, ki prestavi font hitrega iskanja na novo vrstico.
        DGtabela.CurrentCell = DGtabela.Item(0, TABELABindingSource.Position)
    End Sub

    ''' <summary>
    ''' Only an explicit Yes deletes; No and Cancel do nothing.
    ''' </summary>
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                Dim pos As Integer = TABELABindingSource.Position
                If pos >= 0 Then
                    ' Cancelling the pending edit can drop an unsaved new row and move the
                    ' position, so the delete below runs only if the position is still pos. This
                    ' keeps a different row from being deleted.
                    TABELABindingSource.CancelEdit()
                    Application.DoEvents()
                    'deletamo vrstico v bindingsource
                    If TABELABindingSource.Position = pos Then
                        ' The DataRow is marked deleted, and sqlupdate sends the delete at once.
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
        Dim cn As String  'columnname

        If e.ColumnIndex >= 0 Then
            cn = DGtabela.Columns(e.ColumnIndex).Name.ToLower     'Ime kolone
        End If
    End Sub
    ''' <summary>
    ''' Enter while a text cell is being edited is turned into Tab, so typing moves on to the next
    ''' cell instead of the row below.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        Dim kcode As Keys = msg.WParam.ToInt32()

        If (kcode = Keys.Enter Or kcode = Keys.Return) AndAlso Me.ActiveControl.GetType().Name = "DataGridViewTextBoxEditingControl" AndAlso DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
            SendKeys.Send("{tab}")
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)

    End Function

    ''' <summary>
    ''' Insert adds a row only while AddNewItem is enabled. Enter outside editing moves right,
    ''' skipping hidden cells and wrapping from the last column to the first. Example: with 4
    ''' columns and column 1 hidden, from column 0 the check finds cell 1 hidden, raises c to 1 and
    ''' lands on column 2. From column 3, c becomes -1 and the target is column 0.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            novi()
        Else

            If e.KeyData = Keys.Enter Then    ' Ko pritisne enter na zadnji koloni
                Dim c As Integer
                Dim r As Integer
                c = DGtabela.CurrentCell.ColumnIndex
                r = DGtabela.CurrentCell.RowIndex
                ' The grid's new-row placeholder is left alone.
                If r <> DGtabela.NewRowIndex Then
                    If c = DGtabela.Columns.Count - 1 Then c = -1
P1:                 If Not DGtabela.Item(c + 1, r).Visible And c < DGtabela.Columns.Count Then
                        c = c + 1
                        If c = DGtabela.Columns.Count - 1 Then c = -1
                        GoTo P1
                    End If
                    DGtabela.CurrentCell = DGtabela.Item(c + 1, r)
                End If
                ' Marked handled so the grid does not also move down a row.
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills the filter box with the current cell's shown value; the error when there is no
    ''' current cell is ignored.
    ''' </summary>
    Private Sub Filtermenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try
    End Sub

    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        ' The filter is cleared only if the open cell could be ended.
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = vbmir.FilterCaption(Me.Text, "")
    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    ''' <summary>
    ''' Blank selections are ignored, and the caption and menu change only when NastaviFilter
    ''' succeeds.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = vbmir.FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Runs only when the dataset has changes. A failure shows the message and leaves TabelaUpdate
    ''' True, so the next validation retries.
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
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub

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
    ''' A row with no value in the first cell is checked in columns 1 to Count-2. Booleans are
    ''' skipped, so checkbox defaults alone do not count as data. Any other value blocks leaving the
    ''' row; otherwise the row counts as blank and its edit is cancelled. Example: with 5 columns,
    ''' cells 1 to 3 are checked.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        ' Preveri vsebino vrstice in če je ta prazna izbriši vrstico 
        Dim r As DataGridViewRow
        Dim prazna As Boolean
        Dim rci As Integer

        prazna = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            For rci = 1 To DGtabela.Columns.Count - 2
                If Not vbmir.IsnullE(DGtabela.Rows(e.RowIndex).Cells(rci).Value) _
                AndAlso DGtabela.Rows(e.RowIndex).Cells(rci).Value.GetType.Name <> "Boolean" Then
                    prazna = False
                    Exit For
                End If
            Next
            If Not prazna Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra prispevka je obvezen podatek!"
                MsgBox("Šifra prispevka ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                TABELABindingSource.CancelEdit()
                'deletamo vrstico v bindingsource
                Application.DoEvents()
            End If

        Else
            ' A row that has a value in the first cell clears any earlier error mark.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If

    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded

    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cname As String
        Dim Ctrl As Control
        Dim dgc As DataGridViewCell

        dgc = DGtabela(e.ColumnIndex, e.RowIndex)
        If dgc.IsInEditMode Then
            Ctrl = DGtabela.EditingControl
            cname = DGtabela.Columns(e.ColumnIndex).Name.ToLower

        End If
    End Sub

    ''' <summary>
    ''' The editor's length limit comes from the field size of the bound column in the table, and
    ''' the first column is typed in upper case.
    ''' </summary>
    Private Sub DGtabela_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox
        tb = TryCast(e.Control, TextBox)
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
    ''' Leaving the group box reloads the rows for the group now entered.
    ''' </summary>
    Private Sub DGSkupina_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGSkupina.Validated
        odpriDS()
    End Sub

    ''' <summary>
    ''' History opens only for a level whose string is "03" or lower (e.g. "02" yes, "04" no) and
    ''' only when the log connection exists. It is filtered by the current row's sifra_p, or by an
    ''' empty code when there is no row.
    ''' </summary>
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        Dim TAB As sifzgodovinaTAB
        If M_nivo <= "03" AndAlso Not IsNothing(ocnODlog) Then
            Dim sifra As String = ""
            If Not IsNothing(TABELABindingSource.Current) Then sifra = vbmir.Fnc(TABELABindingSource.Current("sifra_p"))
            TAB = New sifzgodovinaTAB("OD", ocnODlog, "sk_prisp", "sifra_p", "", "Šifra", sifra, "") ' Ker je tu tudi avtonumerični ključ
            TAB.Show()
        End If
    End Sub

End Class
