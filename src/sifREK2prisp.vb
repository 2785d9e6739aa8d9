' A Windows form for viewing and editing rows of the prisprek table in a grid, optionally limited
' to the group typed into DGSkupina. On load it restores the form's saved layout, attaches the
' binding navigator and key column, fills the type combo column with a fixed list, opens the data
' and switches the grid to editing. odpriDS builds the query and passes the grid's adapter to
' daaddhanlerprisprek, whose handlers log every saved update or delete to ocnODlog. Row and cell
' validation require a code and a type and reject a code that already exists in another row.
Imports CYTELIO.WNDATA
Public Class sifREK2prisp
    Private TabelaUpdate As Boolean = False
    Private sifkljuc As String = "sifra"
    ''' <summary>
    ''' Setting DGSkupina here, before Load runs, makes the first odpriDS call filter on the given
    ''' group.
    ''' </summary>
    Sub New(ByVal Posnova As String)

        ' Ta klic je potreben za dizajnerja.
        InitializeComponent()
        ' Dodajte kakršno koli inicializacijo po klicu InitializeComponent().
        DGSkupina.SetText = Posnova
    End Sub
    Sub New()

        ' Ta klic je potreben za dizajnerja.
        InitializeComponent()
        ' Dodajte kakršno koli inicializacijo po klicu InitializeComponent().
    End Sub
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_TABformo(Me, DGtabela, "", True)
        DGtabela.SETBN = TabelabindingNavigator
        DGtabela.Sifkljuc = sifkljuc

        ' The stored cell value is oznaka and the shown text is opis, so a row holding "5"
        ' displays "5-Dohodnina"; only the values 1, 2, 5 and 7 match an item.
        Dim dtretetip As New DataTable
        dtretetip.Columns.Add("oznaka")
        dtretetip.Columns.Add("opis")
        dtretetip.Rows.Add("1", "1-Iz prejemka")
        dtretetip.Rows.Add("2", "2-Na prejemek")
        dtretetip.Rows.Add("5", "5-Dohodnina")
        dtretetip.Rows.Add("7", "7-Pavšal")
        Dim cbdgc As DataGridViewComboBoxColumn
        cbdgc = DGtabela.Columns("dgcoltip")
        cbdgc.DataSource = dtretetip
        cbdgc.ValueMember = dtretetip.Columns(0).ColumnName
        cbdgc.DisplayMember = dtretetip.Columns(1).ColumnName
        dgcolsifra.Tag = "U"
        ' The data is opened first and the grid is then made editable, so the form always starts
        ' in edit mode.
        odpriDS()
        TabelaZapisanje()
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        ' Clearing Cancel lets the form close once its layout has been saved.
        e.Cancel = False
    End Sub
    Public Sub odpriDS()
        Dim osnql As String, sqlstate As String
        osnql = "select * from prisprek "
        sqlstate = "select *  from prisprek "
        ' The filter is added only when the text sorts above a single space, so blank text lists
        ' every group; quotes are doubled, turning O'X into O''X.
        If DGSkupina.Text > " " Then osnql = osnql & " where prisprek.sd='" & Replace(DGSkupina.Text, "'", "''") & "' "
        DGtabela.Odprids(osnql, sqlstate, False)
        daaddhanlerprisprek(DGtabela.DA)
    End Sub
    'Sprememba 2016.03
    Public Sub daaddhanlerprisprek(ByVal da As OleDb.OleDbDataAdapter)
        ' The handler is removed before it is added because odpriDS runs again on every DGSkupina
        ' validation; without this each reload would add another handler and log each change
        ' several times.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedprisprek
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedprisprek
    End Sub
    Public Sub daaddhanlerprisprek(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedprisprek
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedprisprek

    End Sub
    ''' <summary>
    ''' Only updates and deletes are logged; inserts are skipped.
    ''' </summary>
    Private Sub oleOnRowUpdatedprisprek(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)
        'Log zapis v primeru, da ni Insert
        If args.StatementType <> StatementType.Insert Then Pisi_DBlog(ocnODlog, "prisprek", args.StatementType, args.Row, True)
    End Sub
    Private Sub sqlOnRowUpdatedprisprek(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        'Log zapis v primeru, da ni Insert
        If args.StatementType <> StatementType.Insert Then Pisi_DBlog(ocnODlog, "prisprek", args.StatementType, args.Row, True)
    End Sub
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click

    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click

    End Sub

    ''' <summary>
    ''' Puts the grid into read-only mode and shows Citajgumb, which brings editing back through
    ''' TabelaZapisanje.
    ''' </summary>
    Private Sub Pisigumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        DGtabela.ReadOnly = True
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub

    Private Sub Citajgumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        TabelaZapisanje()
    End Sub
    ''' <summary>
    ''' Reverses Pisigumb_Click, allowing edits, additions and deletions and swapping which button
    ''' is visible.
    ''' </summary>
    Sub TabelaZapisanje()
        DGtabela.ReadOnly = False
        DGtabela.AllowUserToAddRows = True
        DGtabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub

    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click

    End Sub

    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        Dim stolpec As String
        If e.ColumnIndex < 0 Then Exit Sub
        stolpec = DGtabela.Columns(e.ColumnIndex).Name.ToLower

    End Sub

    ''' <summary>
    ''' When the code (first cell) or the type is null, columns 1 to Count-2 are scanned for any
    ''' non-null, non-Boolean value. If one is found, the row holds data, so leaving it is blocked
    ''' and the missing code is reported ahead of the missing type. If none is found, as with a new
    ''' row where only a checkbox was ticked, the row counts as empty and its edit is discarded.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim datprazno As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Or IsDBNull(DGtabela.Rows(e.RowIndex).Cells("dgcoltip").Value) Then
            For I = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(I).Value) Then If DGtabela.Rows(e.RowIndex).Cells(I).Value.GetType.Name <> "Boolean" Then datprazno = False : Exit For
            Next
            If Not datprazno Then

                e.Cancel = True
                If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
                    DGtabela.Rows(e.RowIndex).ErrorText = "Šifra prispevka je obvezen podatek!"
                    MsgBox("Šifra prispevka ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
                Else
                    DGtabela.Rows(e.RowIndex).ErrorText = "Tip prispevka je obvezen podatek!"
                    MsgBox("Tip prispevka ne sme biti prazen!", MsgBoxStyle.Exclamation, "Opozorilo")
                    DGtabela.Rows(e.RowIndex).Cells("dgcoltip").Selected = True
                End If
            Else
                DGtabela.BS.CancelEdit()
                Application.DoEvents()
            End If
        Else
            DGtabela.Rows(e.RowIndex).ErrorText = ""

        End If
    End Sub

    ''' <summary>
    ''' New rows take the current group, so they stay in the filtered list after saving.
    ''' </summary>
    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded
        e.Row.Cells("dgcolsd").Value = DGSkupina.Text
    End Sub

    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cell As DataGridViewCell = DGtabela(e.ColumnIndex, e.RowIndex)

        'Return if not in edit mode
        If Not cell.IsInEditMode Then Exit Sub

        'Get the control that hosts the new value
        Dim ctrl As Control = DGtabela.EditingControl
        Dim stolpec As String = DGtabela.Columns(e.ColumnIndex).Name.ToLower
        'Validate
        Select Case stolpec
            Case "dgcolsifra"
                ' Find gives the position of the first row with this code, or -1; typing 10 on row
                ' 3 while row 1 already holds 10 gives 1, which differs from 3, so the edit is
                ' refused, while retyping a row's own code finds that same row and passes.
                Dim trrow = DGtabela.CurrentCellAddress.Y
                Dim Tretevrstica As Integer = DGtabela.BS.Find("sifra", ctrl.Text)

                If Tretevrstica >= 0 AndAlso Tretevrstica <> trrow Then
                    MsgBox("Takšna šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                    e.Cancel = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Reloads the data for the new group; when a group is set, the sd column is hidden because
    ''' every shown row carries the same value.
    ''' </summary>
    Private Sub DGSkupina_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGSkupina.Validated
        odpriDS()
        If DGSkupina.Text > " " Then
            dgcolsd.Visible = False
            TabelaZapisanje()

        Else
            dgcolsd.Visible = True
        End If
    End Sub

    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        ' M_nivo is compared as a string, so "01" to "03" pass; the history form opens only when a
        ' log connection exists and starts at the current row's SIFRA, or empty when there is no
        ' current row.
        If M_nivo <= "03" Then
            If Not IsNothing(ocnODlog) Then
                Dim vsebina As String = ""
                If Not IsNothing(DGtabela.BS.Current) Then
                    vsebina = Fnc(DGtabela.BS.Current("SIFRA"))
                End If
                Dim forma As New sifzgodovinaTAB("OD", ocnODlog, "PRISPrek", "SIFRA", "NAZIV", "Šifra prispevka", vsebina, "")
                forma.Show()
            End If
        End If

    End Sub

End Class
