' Shows the sifzaposleni employee table in a grid and drives its reloading, editing, searching,
' filtering, reports and export. odpriDS builds the SELECT from the razmerje check boxes and the
' Zap0/Zap1 code range, then fills dsTABELA through DAtabela on the shared connection ocnod. It
' binds the first table through TABELABindingSource to DGtabela and the navigator. It also hooks
' RowUpdated on the adapter, so inserted rows get their identity and other changes are written to
' the log. Load fills the data before the grid layout is restored, and Shown then moves to a code
' given to the constructor.
Imports System.Data.OleDb
Imports System.Data.SqlClient

Partial Public Class sifzaposleni
    Inherits System.Windows.Forms.Form

    Public TabelaUpdate As Boolean = False
    Public Zadnji_iscitext As String = ""
    ''' <summary>
    ''' When True, the next odpriDS loads through getdsSchema instead of getds and resets this flag,
    ''' so it applies to one reload only.
    ''' </summary>
    Public SamoNovi As Boolean = False
    ''' <summary>
    ''' Column name that both search paths pass to DGisci.
    ''' </summary>
    Public sifkljuc As String = "oznaka"
    ''' <summary>
    ''' Code to select once the form is shown; Shown clears it, so it is used only on the first
    ''' display.
    ''' </summary>
    Public MOZNAKA As String = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Stores the requested employee code for Shown, because the rows are not bound until Load has
    ''' run odpriDS.
    ''' </summary>
    Public Sub New(poznaka As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        MOZNAKA = poznaka
    End Sub


    ''' <summary>
    ''' The data is loaded before Citaj_TABformo runs, so the saved layout is applied to a grid that
    ''' is already bound. The Prijave button stays usable only when jetable reports the PRIJAVE
    ''' table for ocnod.
    ''' </summary>
    Private Sub sifzaposleni_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If Not WNDATA.jetable(ocnod, "PRIJAVE") Then
            ButtonPrijave.Enabled = False
        End If
        odpriDS()
        vbmir.Citaj_TABformo(Me, DGtabela, "", True)
        Zadnji_cas = Now

    End Sub
    ''' <summary>
    ''' Find returns -1 when no row has that oznaka, so the position changes only on a match; either
    ''' way MOZNAKA is cleared.
    ''' </summary>
    Private Sub sifzaposleni_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        If MOZNAKA > "" Then
            Dim newrow As Integer = TABELABindingSource.Find("oznaka", MOZNAKA)
            If newrow >= 0 Then TABELABindingSource.Position = newrow
            MOZNAKA = ""
        End If
    End Sub

    ''' <summary>
    ''' Saves the grid layout, then disposes every open form named Vkadri. The lookup is repeated
    ''' after each Dispose because the disposed form leaves OpenForms; the loop ends when the lookup
    ''' returns Nothing.
    ''' </summary>
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim odprta As System.Windows.Forms.Form
        vbmir.Shrani_TABformo(Me, DGtabela)
        odprta = Application.OpenForms("Vkadri")
        Do While Not IsNothing(odprta)
            odprta.Dispose()
            odprta = Application.OpenForms("Vkadri")
        Loop
    End Sub

    ''' <summary>
    ''' Chkpostavke is switched off for the reload and switched back on after the Try block, so it
    ''' is restored even when loading fails and the Catch only shows the message.
    ''' </summary>
    Sub odpriDS()
        Dim poredbef As Boolean = Chkpostavke.Checked
        If poredbef = True Then Chkpostavke.Checked = False
        Dim sqlstr As String
        Dim razmerjeWHERE As String
        sqlstr = "select * from sifzaposleni "
        razmerjeWHERE = ""
        ' Each unchecked box excludes one razmerje value. For example, with only D and N checked
        ' the query drops P and Z. With all four checked and both range boxes empty, no condition
        ' is added and every row is read.
        If CheckBoxD.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, " razmerje<>'D' ")
        If CheckBoxP.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, " razmerje<>'P' ")
        If CheckBoxZ.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "razmerje<>'Z' ")
        If CheckBoxN.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "  razmerje<>'N' ")
        ' Zap0 and Zap1 are inclusive string bounds on oznaka, passed through SqlStr rather than
        ' pasted in raw.
        If Zap0.Text > "" Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "  oznaka>=" + WNDATA.SqlStr(Zap0.Text, True))
        If Zap1.Text > "" Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "  oznaka<=" + WNDATA.SqlStr(Zap1.Text, True))
        sqlstr = sqlstr + razmerjeWHERE
        Try
            If SamoNovi = True Then
                SamoNovi = False
                dsTABELA = WNDATA.getdsSchema(ocnod, sqlstr, DAtabela, True, dsTABELA)
            Else
                dsTABELA = WNDATA.getds(ocnod, sqlstr, DAtabela, False, dsTABELA)
            End If
            ' Columns come from the designer, not from the table's schema.
            DGtabela.AutoGenerateColumns = False
            DGtabela.DataSource = Nothing ' let go first: Mono's grid, still bound, seeks its old current row in the new list
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
            ' Runs on every reload; the handler pair below removes before adding, so one adapter
            ' never gets the handler twice.
            Me.daaddhanlerzaposleni(DAtabela)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If poredbef = True Then Chkpostavke.Checked = True
    End Sub

    ''' <summary>
    ''' Removing a handler that is not attached does nothing in VB, so the remove-then-add pair
    ''' leaves exactly one subscription however often it is called.
    ''' </summary>
    Public Sub daaddhanlerzaposleni(da As OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedSIFZAPOSLENI
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedSIFZAPOSLENI

    End Sub
    Public Sub daaddhanlerzaposleni(da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedSIFZAPOSLENI
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedSIFZAPOSLENI

    End Sub
    Private Sub oleOnRowUpdatedSIFZAPOSLENI( _
        ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim intNewID As Integer = 0

            ' Create command for retrieving identity value.
            Dim cmd As New OleDbCommand("SELECT @@IDENTITY", ocnod)
            intNewID = CType(cmd.ExecuteScalar(), Integer)

            ' Copy the new identity value into the returned row.
            args.Row("ident") = intNewID

        Else
            WNDATA.Pisi_DBlog(ocnODlog, "sifzaposleni", args.StatementType, args.Row, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the OleDb version, except the ident column is unlocked first, because assigning to a
    ''' ReadOnly DataColumn throws.
    ''' </summary>
    Private Sub sqlOnRowUpdatedSIFZAPOSLENI( _
    ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim intNewID As Integer = 0

            ' Create command for retrieving identity value.
            Dim cmd As New SqlClient.SqlCommand("SELECT @@IDENTITY", ocnod)
            intNewID = CType(cmd.ExecuteScalar(), Integer)

            ' Copy the new identity value into the returned row.
            If args.Row.Table.Columns.Item("ident").ReadOnly = True Then
                args.Row.Table.Columns.Item("ident").ReadOnly = False
            End If
            args.Row("ident") = intNewID

        Else
            WNDATA.Pisi_DBlog(ocnODlog, "sifzaposleni", args.StatementType, args.Row, True)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the search box runs the same search as the toolbar button. Focus moves to the grid
    ''' only when DGisci returns True.
    ''' </summary>
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        If Asc(e.KeyChar) = Keys.Enter Then
            If vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False) = True Then DGtabela.Focus()
        End If
    End Sub

    Private Sub ToolStripButtonIsci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click
        If vbmir.DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False) = True Then DGtabela.Focus()
    End Sub

    ''' <summary>
    ''' Prints the grid through the default Frmtisk instance, titled with the form caption, in
    ''' portrait because Lezece is unchecked.
    ''' </summary>
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        Frmtisk.PRINTGRID = DGtabela
        Frmtisk.Naslov.Text = Me.Text
        Frmtisk.Lezece.Checked = False
        Frmtisk.Show()

    End Sub

    Private Sub ToolStripButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        vbmir.TabelaVexcel(DGtabela)
    End Sub

    ''' <summary>
    ''' Builds the POR_zaposleni report from the same filters as odpriDS. Par(0) lists the included
    ''' groups; for example, D and N checked give "Izpis zajema:  aktivne zaposlene;  neaktivne; ".
    ''' Par(2) is the grid's sorted column, or oznaka.
    ''' </summary>
    Private Sub ToolStripButtonizpis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonizpis.Click
        Dim frmOT As New Frmotisk
        Dim razmerjeWHERE As String
        frmOT.Imeizpisa = "POR_zaposleni"
        ReDim frmOT.Par(2)
        frmOT.Par(0) = "Izpis zajema: "
        razmerjeWHERE = ""
        If CheckBoxD.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, " razmerje<>'D' ") Else frmOT.Par(0) += " aktivne zaposlene; "
        If CheckBoxP.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, " razmerje<>'P' ") Else frmOT.Par(0) += " pogodbene sodelavce; "
        If CheckBoxZ.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "razmerje<>'Z' ") Else frmOT.Par(0) += " zasebnika; "
        If CheckBoxN.Checked = False Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "  razmerje<>'N' ") Else frmOT.Par(0) += " neaktivne; "
        If Zap0.Text > "" Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "  oznaka>=" + WNDATA.SqlStr(Zap0.Text, True))
        If Zap1.Text > "" Then razmerjeWHERE = WNDATA.SqlWHEREand(razmerjeWHERE, "  oznaka<=" + WNDATA.SqlStr(Zap1.Text, True))
        ' Par(1) holds the condition prefixed with "& ". Replace is case-sensitive, so only a
        ' lowercase "where" becomes "and".
        If razmerjeWHERE > "" Then frmOT.Par(1) = "& " + razmerjeWHERE.Replace("where", "and") Else frmOT.Par(1) = "& "
        If Not IsNothing(DGtabela.SortedColumn) AndAlso DGtabela.SortedColumn.DataPropertyName > "" Then
            frmOT.Par(2) = DGtabela.SortedColumn.DataPropertyName
        Else
            frmOT.Par(2) = "oznaka"
        End If
        frmOT.DOKBREZPOSTAVK = False
        frmOT.Vsaknasvojostran = True
        frmOT.sqlpar.Clear()
        vbmir.ShowForm(frmOT, True, FormWindowState.Normal)
    End Sub

    ''' <summary>
    ''' POR_evidencazap ignores the razmerje boxes and uses only the code range. Par(4) starts as
    ''' "&amp; 1=1" so each bound can be appended with " and". Par(3) is left Nothing.
    ''' </summary>
    Private Sub ToolStripButtonizpis2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonizpis2.Click
        Dim frmOT As New Frmotisk
        frmOT.Imeizpisa = "POR_evidencazap"
        ReDim frmOT.Par(5)
        frmOT.Par(1) = "& status='O' "
        frmOT.Par(0) = " "
        frmOT.Par(4) = "& 1=1"
        ' Quotes are doubled by hand; for example, Zap0 = A'B adds " and oznaka>='A''B'".
        If Zap0.Text > "" Then frmOT.Par(4) = frmOT.Par(4) & " and oznaka>='" & Zap0.Text.Replace("'", "''") & "'"
        If Zap1.Text > "" Then frmOT.Par(4) = frmOT.Par(4) & " and oznaka<='" & Zap1.Text.Replace("'", "''") & "'"
        frmOT.Par(5) = "& "
        frmOT.Par(2) = "oznaka"
        frmOT.DOKBREZPOSTAVK = False
        frmOT.Vsaknasvojostran = True
        frmOT.sqlpar.Clear()
        vbmir.ShowForm(frmOT, True, FormWindowState.Normal)
    End Sub

    ''' <summary>
    ''' Returns the grid to view-only mode: no editing, adding or deleting, and the Citajgumb button
    ''' takes the place of this one.
    ''' </summary>
    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        DGtabela.ReadOnly = True                  'tabela v SAMO PREGLED
        DGtabela.AllowUserToAddRows = False       'izklopim forsiran vnos
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True                   'vrnem gumb v prezenteracijo
        Pisigumb.Visible = False
        DeleteItem.Enabled = False            'izklopim brisanje
        AddNewItem.Enabled = False
    End Sub

    ''' <summary>
    ''' Enables editing and deleting. Adding through the grid's new-row line stays off under Mono,
    ''' where only the card adds employees.
    ''' </summary>
    Private Sub Citajgumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        DGtabela.ReadOnly = False                 'tabela omogoča spremembe
        DGtabela.AllowUserToAddRows = Not ucTabela.JeMono 'dovolim forsiran vnos (under Mono employees are added with Nov alone: its grid's own new-row line ended the program)
        DGtabela.AllowUserToDeleteRows = True    'dovolim izbris
        Citajgumb.Visible = False                   'vrnem gumb v prezenteracijo
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub

    ''' <summary>
    ''' Deletion is refused while prometvp or prometp still has rows whose delavec equals this
    ''' employee's code. A row whose oznaka is blank skips both checks and goes straight to the
    ''' confirmation. After a Yes, the row is deleted and sqlupdate is called; errors are only
    ''' shown.
    ''' </summary>
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If TABELABindingSource.Position < 0 Then Exit Sub
        With TABELABindingSource.Current
            If vbmir.Fnc(.Item("oznaka")) > " " Then
                If WNDATA.Najdiv(ocnod, WNDATA.Sqlpar("select delavec from prometvp where delavec=@oznaka", TABELABindingSource.Current("oznaka"))) Then
                    MsgBox("Za zaposlenega obstaja promet. Brisanje ni dovoljeno!", MsgBoxStyle.Information, "Brisanje")
                    Exit Sub
                End If
                If WNDATA.Najdiv(ocnod, WNDATA.Sqlpar("select delavec from prometp where delavec=@oznaka", TABELABindingSource.Current("oznaka"))) Then
                    MsgBox("Za zaposlenega obstaja promet prispevkov. Brisanje ni dovoljeno!", MsgBoxStyle.Information, "Brisanje")
                    Exit Sub
                End If

            End If
        End With
        If MsgBox("Ste prepričani, da želite izbrisati zaposlenega?", MsgBoxStyle.YesNo, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.Current.row.delete()
                sqlupdate()

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Opens the card for the value in the first column of the current grid row.
    ''' </summary>
    Private Sub ToolStripVnos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripVnos.Click
        If TABELABindingSource.Position < 0 Then Exit Sub
        Pokazizap(Fnc(DGtabela.Item(0, DGtabela.CurrentCellAddress.Y).Value)) ' a new row's empty number brings its card forward
    End Sub

    ''' <summary>
    ''' An empty code opens the card for a new employee.
    ''' </summary>
    Private Sub ToolNovvnos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolNovvnos.Click, AddNewItem.Click
        Pokazizap("")
    End Sub
    ''' <summary>
    ''' Passes Enter to DGTabelaKeyDown while the grid has focus. Returning True stops the grid from
    ''' handling the key itself.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter in the list is taken before the grid's own: Mono's grid also moves down after a KeyDown that handled it.
        If keyData = Keys.Enter AndAlso DGtabela.Focused Then DGTabelaKeyDown(DGtabela, New KeyEventArgs(keyData)) : Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    ''' <summary>
    ''' Insert opens a new card and F5 opens the current row's card. Enter moves right to the next
    ''' visible cell and wraps to column 0. For example, with 5 columns, Enter on column 4 sets
    ''' kolone to -1, so column 0 is tried next. Nothing moves on the new-row line, but the key is
    ''' still marked handled.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        If e.KeyCode = Keys.Insert Then
            Pokazizap("")
        ElseIf e.KeyCode = Keys.F5 Then
            Pokazizap(Fnc(DGtabela.Item(0, DGtabela.CurrentCellAddress.Y).Value)) ' a new row's empty number brings its card forward
        ElseIf e.KeyData = Keys.Return Then
            Dim kolone As Integer = Me.DGtabela.CurrentCell.ColumnIndex
            Dim vrstica As Integer = Me.DGtabela.CurrentCell.RowIndex
            If vrstica <> DGtabela.NewRowIndex Then
                ' The wrap is also re-applied inside the loop, so several hidden columns at the
                ' end are skipped past the first column.
                If kolone = Me.DGtabela.Columns.Count - 1 Then kolone = -1
                Do While Not DGtabela.Item(kolone + 1, vrstica).Visible And kolone < DGtabela.Columns.Count
                    kolone = kolone + 1
                    If kolone = Me.DGtabela.Columns.Count - 1 Then kolone = -1
                Loop
                Me.DGtabela.CurrentCell = DGtabela.Item(kolone + 1, vrstica)
            End If
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Pre-fills the filter box with the current cell's displayed text. The exception from having
    ''' no current cell is ignored, and the box keeps its old text.
    ''' </summary>
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Applies a filter that keeps matching rows (flag False). When Chkpostavke is checked and a
    ''' row remains, its details are refreshed.
    ''' </summary>
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
        If Chkpostavke.Checked = True AndAlso Not IsNothing(TABELABindingSource.Current) Then Pokazipostavko()
    End Sub

    ''' <summary>
    ''' An edit in progress must end first; if KoncajCelico returns False, the filter is left in
    ''' place. Otherwise the filter and its mark in the caption are cleared.
    ''' </summary>
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = vbmir.FilterCaption(Me.Text, "")
        If Chkpostavke.Checked = True AndAlso Not IsNothing(TABELABindingSource.Current) Then Pokazipostavko()
    End Sub

    ''' <summary>
    ''' Same as the include filter, but the True flag makes DGsetfilter exclude the matching
    ''' content.
    ''' </summary>
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        vbmir.DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
        If Chkpostavke.Checked = True AndAlso Not IsNothing(TABELABindingSource.Current) Then Pokazipostavko()
    End Sub

    ''' <summary>
    ''' A non-blank pick from the combo box becomes the filter. The caption, menu and details update
    ''' only when NastaviFilter succeeds.
    ''' </summary>
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = vbmir.FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            If Chkpostavke.Checked = True AndAlso Not IsNothing(TABELABindingSource.Current) Then Pokazipostavko()
            DGtabela.Focus()
        End If
    End Sub
End Class
