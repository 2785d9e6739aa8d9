''' <summary>
''' Lists the active rows of sifzaposleni with hour and day figures for the year chosen in Leto, and
''' lets the grid edit them and write the changes back. odpriDS builds the query from Leto.Value,
''' fills dsTABELA through WNDATA.getds, adds the computed remainder columns and rebinds DGtabela
''' through TABELABindingSource. Edits are saved by sqlupdate through DAtabela: ListChanged raises
''' the TabelaUpdate flag, and row or grid validation then flushes it. Prenos_Click writes each
''' positive ostaneur value straight into sifzaposleni and then rebuilds the view.
''' </summary>
Public Class sifdopust
    ''' <summary>
    ''' Rebuilt by each odpriDS call; its first table is the grid's source and is what sqlupdate
    ''' hands to DAtabela.Update.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Left untyped, so sqlupdate's Update call is late-bound; it is passed to WNDATA.getds and
    ''' tested for Nothing after each reload.
    ''' </summary>
    Dim DAtabela
    ''' <summary>
    ''' Set by ListChanged while dsTABELA has pending changes, and cleared only after a successful
    ''' Update, so a failed save is retried at the next row or grid validation.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False
    ''' <summary>
    ''' Column that DGisci searches, and that novi checks to decide whether the current row holds a
    ''' record worth saving before a new one is added.
    ''' </summary>
    Dim sifkljuc As String = "oznaka"
    ''' <summary>
    ''' Stays True during Load, where setting Leto.Value raises ValueChanged; Load then queries once
    ''' itself instead of twice.
    ''' </summary>
    Dim Vload As Boolean = True
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The saved grid layout is restored before any data is bound; Sif_FormClosing stores it
        ' again through Shrani_TABformo.
        Citaj_TABformo(Me, DGtabela, "", True)
        AddHandler Leto.KeyDown, AddressOf Enter_KeyDown
        ' Leto must be set before odpriDS, because the query takes its year filter from
        ' Leto.Value.
        Leto.Value = Today.Year
        odpriDS()
        Vload = False

    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        e.Cancel = False

    End Sub
    Public Sub odpriDS()
        Dim ss As String = "select oznaka,priimek & ' ' & ime as naziv,dopust  from sifzaposleni "
        Dim cpriim As String = "Select oznaka,priimek + ' ' + ime as Naziv,dopust as dopustur,"
        ' When the prisotnost test is above zero, dopustdni is dopust divided by prisotnost;
        ' otherwise it is dopust divided by 8. For example, dopust 160 with no prisotnost gives
        ' 160/8 = 20.
        ss = cpriim & WNDATA.SQLIIF(WNDATA.IIFISNULL(WNDATA.ocnod, "prisotnost") & " >0", "dopust/prisotnost", "dopust/8") & " as dopustdni ,"
        ' prisotnostur uses the same test and falls back to 8, which is the divisor that the
        ' computed day columns use.
        ss = ss & WNDATA.SQLIIF(WNDATA.IIFISNULL(WNDATA.ocnod, "prisotnost") & " > 0 ", "prisotnost", "8") & " as prisotnostur, "
        ' The correlated subquery sums ur over prometvp rows of this employee whose vp has a
        ' nonzero dopust, in the selected year. With no matching rows it yields NULL, which the
        ' computed columns read as 0.
        ss = ss & "  ( select sum(ur)  from prometvp inner join vp on prometvp.vp=vp.sifra where prometvp.delavec=sifzaposleni.oznaka and vp.dopust<>0 and year(datumo)=" & Leto.Value & ") as porabljenihur "
        ss = ss & " from sifzaposleni where aktiven<>0 "
        Try
            ' The old table and its added expression columns are dropped so that the three columns
            ' below can be added again under the same names.
            If Not IsNothing(dsTABELA) Then dsTABELA.Tables.Clear()
            dsTABELA = WNDATA.getds(WNDATA.ocnod, ss, DAtabela, True, dsTABELA)
            Dim porabljenihdni As System.Data.DataColumn
            porabljenihdni = New System.Data.DataColumn("porabljenihdni", GetType(Decimal))
            ' Example: porabljenihur 24 and prisotnostur 8 give 3; a NULL porabljenihur gives 0.
            porabljenihdni.Expression = "IsNull(porabljenihur,0)/prisotnostur"
            dsTABELA.Tables(0).Columns.Add(porabljenihdni)
            Dim ostaneur As System.Data.DataColumn
            ostaneur = New System.Data.DataColumn("ostaneur", GetType(Decimal))
            ' Example: dopustur 160 with porabljenihur 40 gives 120; with NULL it stays 160.
            ostaneur.Expression = "dopustur-IsNull(porabljenihur,0)"
            dsTABELA.Tables(0).Columns.Add(ostaneur)
            Dim ostanedni As System.Data.DataColumn
            ostanedni = New System.Data.DataColumn("ostanedni", GetType(Decimal))
            ' Example: (160 - 40) / 8 = 15 days.
            ostanedni.Expression = "(dopustur - IsNull(porabljenihur,0))/prisotnostur"
            dsTABELA.Tables(0).Columns.Add(ostanedni)

            ' Only the designer's columns are shown, so a computed column appears only if a
            ' designer column names it in DataPropertyName.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            ' The navigator shares the binding source, so its position and the grid's current row
            ' move together.
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        If DAtabela IsNot Nothing Then WNDATA.daaddhanlerwod(DAtabela)

    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Enter (character code 13) in the search box runs the same search as the toolbar button.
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

    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Locks the grid and swaps the two buttons; TabelaZapisanje reverses this. Adding rows in
        ' the grid stays off in both modes, so new rows come only from novi.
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
    Public Sub novi()

        ' A current row that has a key is committed and saved first, so its edit is not lost when
        ' AddNew moves the position.
        If TABELABindingSource.Current IsNot Nothing AndAlso Not IsnullE(TABELABindingSource.Current(sifkljuc)) Then
            TABELABindingSource.EndEdit()
            sqlupdate()
        End If
        If DGtabela.ReadOnly Then TabelaZapisanje()
        TABELABindingSource.AddNew()
        ' Puts the cursor in the first column of the row that AddNew created.
        DGtabela.CurrentCell = DGtabela.Item(0, DGtabela.CurrentCellAddress.Y)

    End Sub

    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        ' Both No and Cancel abort the delete.
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") <> MsgBoxResult.Yes Then

            Return
        End If
        Try
            Dim crow As Integer
            crow = TABELABindingSource.Position
            If crow >= 0 Then
                ' CancelEdit can drop an uncommitted new row; the position check then stops the
                ' delete from falling on whichever row takes its place.
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
                If TABELABindingSource.Position = crow Then
                    ' Current is a DataRowView; row() reaches its DataRow late-bound, and
                    ' sqlupdate then sends the delete to the database.
                    TABELABindingSource.Current.row().delete()
                    sqlupdate()
                End If

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation)

        End Try

    End Sub


    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        If e.ColumnIndex >= 0 Then
            Dim dgcolname = DGtabela.Columns(e.ColumnIndex).Name.ToLower()

        End If
    End Sub
    Protected Overloads Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Dim key As Keys
        key = CType((msg.WParam.ToInt32), System.Windows.Forms.Keys)
        ' Enter inside a text editing control is turned into Tab, so editing moves on to the next
        ' cell instead of the next row.
        If (key = Keys.Enter Or key = Keys.Return) AndAlso Me.ActiveControl IsNot Nothing AndAlso _
            Me.ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then

            If DGtabela.CurrentCellAddress.X < DGtabela.ColumnCount Then
                System.Windows.Forms.SendKeys.Send("{tab}")
                Return True
            End If
        End If
        ' Enter in the list is taken before the grid's own: Mono's grid also moves down after a KeyDown that handled it.
        If keyData = Keys.Enter AndAlso DGtabela.Focused Then DGTabelaKeyDown(DGtabela, New KeyEventArgs(keyData)) : Return True
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        ' Insert adds a row only while AddNewItem is enabled, that is, in edit mode.
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            novi()
        ElseIf e.KeyData = Keys.Enter Then
            ' Enter moves to the next visible column in the same row and wraps from the last
            ' column to the first. Example with four columns: from column 3, xcol becomes -1 and
            ' the target is column 0; if column 0 is hidden, the loop steps on to column 1. The
            ' new-row placeholder is left alone.
            Dim xcol As Integer = (DGtabela.CurrentCell.ColumnIndex)
            Dim yrow As Integer = (DGtabela.CurrentCell.RowIndex)
            If yrow <> DGtabela.NewRowIndex Then
                If xcol = DGtabela.Columns.Count - 1 Then xcol = -1
                Do While Not DGtabela.Item(xcol + 1, yrow).Visible And xcol < DGtabela.Columns.Count
                    xcol = xcol + 1
                    If xcol = DGtabela.Columns.Count - 1 Then xcol = -1
                Loop
                DGtabela.CurrentCell = DGtabela.Item(xcol + 1, yrow)
            End If
            e.Handled = True

        End If

    End Sub

    Private Sub Filtermenu_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Copies the current cell's shown text into the filter box; the exception from a grid
            ' with no current cell is ignored.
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
        ' The same call as the plain filter, except that the fourth argument is True.
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' The comparison is late-bound, so empty text or a lone space sets no filter. The caption
        ' is built from the Filter that NastaviFilter actually applied.
        If sender.text > " " Then
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If

    End Sub
    Public Sub sqlupdate()


        ' Nothing is sent unless dsTABELA holds changes; on an error the message is shown and
        ' TabelaUpdate stays set.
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
        If dsTABELA IsNot Nothing Then
            If dsTABELA.HasChanges Then TabelaUpdate = True
        End If
    End Sub

    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated

        If TabelaUpdate Then sqlupdate()

    End Sub

    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        If TabelaUpdate Then sqlupdate()
    End Sub
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim okvrstica As Boolean = True
        ' A row with no value in its first cell counts as empty when every cell from column 1 to
        ' the next-to-last is null or Boolean, such as an untouched check box. Such a row has its
        ' edit cancelled; a row holding any other value blocks leaving until it is completed or
        ' cleared.
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then

            For i As Integer = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value) Then
                    If DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name <> "Boolean" Then
                        okvrstica = False
                        Exit For
                    End If
                End If
            Next
            If Not okvrstica Then
                e.Cancel = True
            Else
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If


        Else
            ' A row with a first-cell value clears any error text it showed.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If

    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded


    End Sub
    Private Sub Dgtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cCell As DataGridViewCell
        Dim cval As Control
        cCell = DGtabela(e.ColumnIndex, e.RowIndex)
        If cCell.IsInEditMode Then
            cval = DGtabela.EditingControl()
            Dim dgcolname = DGtabela.Columns(e.ColumnIndex).Name.ToLower()

        End If

    End Sub

    Private Sub DGtabela_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing
        Dim tb As TextBox = TryCast(e.Control, TextBox)
        If tb IsNot Nothing Then
            ' The text limit follows the size of the bound field in the data table; keys in column
            ' 0 are typed in upper case.
            tb.MaxLength = WNDATA.DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                tb.CharacterCasing = CharacterCasing.Upper
            Else
                tb.CharacterCasing = CharacterCasing.Normal
            End If
        End If

    End Sub

    Private Sub DGOsnova_Validated(ByVal sender As System.Object, ByVal e As System.EventArgs)
        odpriDS()

    End Sub

    Private Sub Leto_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Leto.ValueChanged
        ' The carry-over button is offered only when Leto shows the previous calendar year.
        If Leto.Value = Today.Year - 1 Then
            Prenos.Enabled = True
        Else
            Prenos.Enabled = False
        End If
        ' During Load the reload is skipped, because Load calls odpriDS itself once Leto is set.
        If Not Vload Then
            odpriDS()
        End If

    End Sub

    Private Sub Prenos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Prenos.Click
        Dim prenesdopust As Boolean = (MsgBox("Res želiš prenesti ostanek dopusta leta " & Leto.Value & " v polje lanski dopust? Akcijo lahko izvršite le enkrat in je ni mogoče preklicati!", MsgBoxStyle.YesNo, "Pozor!") = MsgBoxResult.Yes)
        If Not prenesdopust Then Return
        ' Disabling the button blocks a second run until Leto is changed again, since each run
        ' adds to the stored values once more.
        Prenos.Enabled = False
        SetHourglass()
        ' Iterates the binding source's current view, so an active filter limits which employees
        ' are carried over.
        For Each rr As DataRowView In TABELABindingSource
            If Fn(rr("ostaneur")) > 0 Then
                ' lanskidopust receives the remainder, and dopust becomes letnidopust plus that
                ' remainder, evaluated by the database. The decimal comma is turned into a point
                ' for the SQL text; for example 12,5 is written as 12.5.
                WNDATA.updateDR(WNDATA.ocnod, "sifzaposleni", New String() {"lanskidopust", "dopust"}, New String() {rr("ostaneur").ToString.Replace(",", "."), "letnidopust + " & rr("ostaneur").ToString.Replace(",", ".")}, "where oznaka=" & WNDATA.SqlStr(rr("oznaka"), True))
            End If
        Next
        Setnormal()

        ' Reloads so the grid shows the stored dopust values.
        odpriDS()

    End Sub

    Private Sub DGtabela_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellContentClick

    End Sub
End Class
