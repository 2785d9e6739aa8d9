' Shows the grade table (razredi) in an editable grid and writes every change back to the
' database. Loading goes through odpriDS, which fills dsTABELA and the adapter DAtabela and binds
' them through TABELABindingSource. The TabelaUpdate flag is raised by ListChanged and cleared by
' sqlupdate, and row or grid validation uses it to decide when to write. Updates and deletes, but
' not inserts, are logged through the adapter's RowUpdated handlers. Buttons derive grade values
' from grade '0', hourly rates of employees from grade values, and base pay in deldelmesto from
' grade values, so odpriDS must have run before any of them write.
Imports System.Data.OleDb
Imports System.ComponentModel
Public Class sifrazredi
    ''' <summary>
    ''' Holds the razredi rows. getds receives it on every load, and sqlupdate and ListChanged read
    ''' it, so it must be set before either of them runs.
    ''' </summary>
    Dim dsTABELA As DataSet
    ''' <summary>
    ''' Filled by getds in odpriDS. As an Object it can hold either an OleDb or a SqlClient adapter,
    ''' and the Update call in sqlupdate is late-bound.
    ''' </summary>
    Dim DAtabela As Object
    ''' <summary>
    ''' Dirty flag: set by ListChanged when the dataset has changes and cleared only after a
    ''' successful Update, so a failed write is tried again on the next validation.
    ''' </summary>
    Dim TabelaUpdate As Boolean = False

    ''' <summary>
    ''' Name of the key column, used both by the search (DGisci) and by BindingSource.Find in the
    ''' duplicate check of CellValidating.
    ''' </summary>
    Dim sifkljuc As String = "Razred"
    ''' <summary>
    ''' Enter on Mur goes to the shared handler, the saved grid layout is restored, and the transfer
    ''' to base pay is offered only when JEjavnauprava is set. The data is loaded last.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AddHandler Mur.KeyDown, AddressOf vbmir.Enter_KeyDown

        Call Citaj_TABformo(Me, Me.DGtabela, "", True)
        If JEjavnauprava Then
            ButtonVosnovneplace.Visible = True
        Else
            ButtonVosnovneplace.Visible = False
        End If
        odpriDS()
    End Sub

    ''' <summary>
    ''' Saves the grid layout that Load restored; closing is never held back here.
    ''' </summary>
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Call Shrani_TABformo(Me, Me.DGtabela)
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' AutoGenerateColumns is off, so only the designer's columns are shown, each bound by its
    ''' DataPropertyName. If loading throws, the message is shown and the new binding is skipped.
    ''' </summary>
    Sub odpriDS()
        Dim selstr As String

        selstr = "select *  from razredi "
        Try
            dsTABELA = getds(ocnod, selstr, DAtabela, True, dsTABELA)

            Me.DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            Me.DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            Me.DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' DAtabela is declared as Object, so the overload is chosen at run time from the adapter's
        ' actual type, OleDb or SqlClient. The call is skipped if loading left no adapter.
        If Not IsNothing(DAtabela) Then daaddhanlerRazredi(DAtabela)
    End Sub
    ''' <summary>
    ''' Removing before adding keeps exactly one subscription when odpriDS runs more than once,
    ''' since removing a handler that is not attached does nothing.
    ''' </summary>
    Public Sub daaddhanlerRazredi(ByVal da As OleDbDataAdapter)

        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedRazredi
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedRazredi

    End Sub
    Public Sub daaddhanlerRazredi(ByVal da As SqlClient.SqlDataAdapter)

        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedRazredi
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedRazredi

    End Sub
    ''' <summary>
    ''' Update and delete statements are logged with their row under the name "Razredi"; inserts are
    ''' not logged.
    ''' </summary>
    Private Sub oleOnRowUpdatedRazredi(ByVal sender As System.Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            Pisi_DBlog(ocnODlog, "Razredi", args.StatementType, args.Row, True)
        End If
    End Sub
    Private Sub sqlOnRowUpdatedRazredi(ByVal sender As System.Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType <> StatementType.Insert Then
            Pisi_DBlog(ocnODlog, "Razredi", args.StatementType, args.Row, True)
        End If
    End Sub

    ''' <summary>
    ''' Character code 13 (Enter) in the search box runs the same search as the toolbar button.
    ''' </summary>
    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        If Asc(e.KeyChar) = 13 Then
            DGisci(DGtabela, iscitext.Text, TABELABindingSource, sifkljuc, False, False)
        End If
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
    ''' Switches to view mode: the grid is read-only, adding and deleting are off, and the button
    ''' that switches back is shown. Citajgumb undoes each of these settings.
    ''' </summary>
    Private Sub Pisigumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        Me.DGtabela.ReadOnly = True
        Me.DGtabela.AllowUserToAddRows = False
        Me.DGtabela.AllowUserToDeleteRows = False
        Me.Citajgumb.Visible = True
        Me.Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub
    Private Sub Citajgumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        Me.DGtabela.ReadOnly = False
        Me.DGtabela.AllowUserToAddRows = True
        Me.DGtabela.AllowUserToDeleteRows = True
        Me.Citajgumb.Visible = False
        Me.Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub

    Private Sub AddNewItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNewItem.Click

        Me.DGtabela.Focus()
        ' This runs only while AddNewItem is enabled, which means the grid allows adding.
        DGtabela.NoviZapis(True)

    End Sub
    ''' <summary>
    ''' Only a Yes answer deletes; No and Cancel leave the row. The deletion is written at once by
    ''' sqlupdate rather than waiting for row validation.
    ''' </summary>
    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        If Not DGtabela.EndEdit() Then Exit Sub ' Mono's grid keeps the editor of a row deleted from its list: the window then takes no click and does not close
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", MsgBoxStyle.YesNoCancel, "Opozorilo") = MsgBoxResult.Yes Then
            Try
                TABELABindingSource.RemoveCurrent() ' a new row not yet in the table too (Row.Delete leaves it)
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The Enter-as-Tab rewrite applies only while a text cell is being edited; combo or check box
    ''' cells and the other controls get normal Enter handling.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' Method intercepts all keyboard messages before they are processed by the form or 
        ' the controls on the form. By returning true this method tells the control that
        ' the message has been handled. False tells the control to do normal processing of 
        ' the keystroke.
        Dim WPARAM As Keys

        ' Convert the Message integer to a Keys value for easier evaluation
        WPARAM = CType(msg.WParam.ToInt32, Keys)

        ' Add special logic for Enter key. When user hits enter, Windows
        ' generates both a Keys.Enter and Keys.Return message. It sends the Return
        ' key to the DataGridView to start editing the current cell. It sends the 
        ' Enter message to the form to tell it to take action on the Enter key. 
        ' Because we want enter to act like a tab on this form we return true to 
        ' tell Windows to NOT pass the Enter key to the DataGridView, but instead
        ' treat it has handled and drop it on the floor. We then send a Keys.Tab 
        ' message back to the form telling it to process the enter key as a Tab key
        ' instead. This lets Windows handle all of the tab logic including moving to 
        ' the next control and auto-scrolling the DataGridView.

        If (WPARAM = Keys.Return Or WPARAM = Keys.Enter) AndAlso _
        ActiveControl.GetType.Name = "DataGridViewTextBoxEditingControl" Then
            ' Tell Windows we handle Enter
            Select Case DGtabela.CurrentCellAddress.X
                Case Is >= DGtabela.ColumnCount
                    ' return false to let base class process the Enter key
                    Return MyBase.ProcessCmdKey(msg, keyData)
                Case Else
                    ' moving cells and not on the last column
                    ' so do normal tab processing
                    ' Have to use SendKeys because the DataGridView
                    ' handles custom tabbing in its PreProcessMessage method
                    SendKeys.Send("{tab}")
                    Return True
            End Select
        End If
        ' Allow the base class (the Form class) to process the message
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' Insert adds a record only while AddNewItem is enabled, that is in edit mode. Enter with no
    ''' modifier keys moves to the next visible column of the same row and wraps after the last
    ''' column. On the new row it is swallowed without moving.
    ''' </summary>
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown

        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            DGtabela.NoviZapis(True)
        ElseIf e.KeyData = Keys.Enter Then
            Dim col, row As Integer
            col = DGtabela.CurrentCell.ColumnIndex
            row = DGtabela.CurrentCell.RowIndex

            If row <> Me.DGtabela.NewRowIndex Then
                If col = Me.DGtabela.Columns.Count - 1 Then col = -1
                ' Example with 5 columns, standing in the last one (col 4): col becomes -1 and the
                ' target is column 0. If column 0 is hidden, col becomes 0 and column 1 is tried
                ' next.
                Do Until DGtabela.Item(col + 1, row).Visible Or col >= DGtabela.Columns.Count
                    col = col + 1
                    If col = Me.DGtabela.Columns.Count - 1 Then col = -1
                Loop
                DGtabela.CurrentCell = DGtabela.Item(col + 1, row)
            End If
            ' Marking the key handled stops the grid's own Enter, which would move down a row.
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Prefills the filter box with the current cell's displayed value; with no current cell the
    ''' exception is ignored and the previous text stays.
    ''' </summary>
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
            'ignore if no datagrid
        End Try

    End Sub

    ''' <summary>
    ''' Plain filter on the typed text; the exclusion item below makes the same call with the fourth
    ''' argument True.
    ''' </summary>
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub

    ''' <summary>
    ''' An empty Filter shows all rows again, and the caption loses its filter part.
    ''' </summary>
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = vbmir.FilterCaption(Me.Text, "")

    End Sub

    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        DGsetfilter(DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub

    ''' <summary>
    ''' The string comparison skips empty text and a lone space. Only a filter that NastaviFilter
    ''' accepts updates the caption, closes the menu and returns focus to the grid.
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
    ''' Sends every pending insert, update and delete of the dataset through the adapter. The flag
    ''' is cleared only on success.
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
    ''' ListChanged also fires during the first binding, before dsTABELA exists, which the null
    ''' check covers. The flag is raised only when the dataset really holds changes.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If Not (dsTABELA Is Nothing) Then
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Leaving a row writes the changes back; leaving the grid (Validated below) does the same for
    ''' an edit that did not change rows.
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

    Private Sub DGtabela_CellFormatting(ByVal sender As Object, _
      ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
      Handles DGtabela.CellFormatting

    End Sub

    ''' <summary>
    ''' An empty key (cell 0 is DBNull) is an error only if some other cell carries data. Columns 1
    ''' to Count-2 are checked, and Booleans do not count as data. Example: a new row with only a
    ''' check box ticked is discarded by CancelEdit, while a row with a name but no key cannot be
    ''' left.
    ''' </summary>
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim vrnijepr As Boolean = True
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
            For i As Integer = 1 To DGtabela.Columns.Count - 2
                If Not IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value) Then
                    If DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name <> "Boolean" Then
                        vrnijepr = False
                        Exit For
                    End If
                End If
            Next
            If vrnijepr = False Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Šifra je obvezen podatek!"
                MsgBox("Šifra ne sme biti prazna!", MsgBoxStyle.Exclamation, "Opozorilo")
            Else
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            ' A row with a key clears any earlier error mark.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If

    End Sub
    ''' <summary>
    ''' Runs only for a cell in edit mode in the column named dgcolrazred (compared in lower case).
    ''' Find returns the list index of a row with the typed key. Example: "A1" found at index 3
    ''' while row 5 is being edited is a duplicate and keeps focus in the cell; found at index 5 it
    ''' is the row's own key and passes.
    ''' </summary>
    Private Sub Dgtabela_CellValidating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating

        Dim cel As DataGridViewCell
        Dim crow As BindingSource = TABELABindingSource
        cel = DGtabela(e.ColumnIndex, e.RowIndex)
        Dim I As Integer
        Dim sifcrat As Integer

        If cel.IsInEditMode Then
            Dim tx As Control
            tx = DGtabela.EditingControl

            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcolrazred"
                    ' The grid is bound to this same binding source, so its row index and the list
                    ' index from Find are compared directly.
                    sifcrat = DGtabela.CurrentCellAddress.Y
                    I = crow.Find(sifkljuc, tx.Text)
                    If I >= 0 Then
                        If I <> sifcrat Then
                            MsgBox("Razred s to šifra že obstaja!", MsgBoxStyle.Exclamation, "Opozorilo")
                            e.Cancel = True
                        End If
                    End If

            End Select


        End If
    End Sub

    ''' <summary>
    ''' Limits text editors to the column's field size from the table schema. The grid reuses one
    ''' editing TextBox across cells, so casing is set both ways: upper case for the key in column 0
    ''' and normal elsewhere.
    ''' </summary>
    Private Sub DGtabela_EditingControlShowing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DGtabela.EditingControlShowing

        Dim tx As TextBox
        tx = TryCast(e.Control, TextBox)
        If Not tx Is Nothing Then
            tx.MaxLength = DTFieldssize(dsTABELA.Tables(0), DGtabela.Columns(DGtabela.CurrentCell.ColumnIndex).DataPropertyName)
            If DGtabela.CurrentCell.ColumnIndex = 0 Then
                tx.CharacterCasing = CharacterCasing.Upper
            Else
                tx.CharacterCasing = CharacterCasing.Normal
            End If
        End If

    End Sub
    ''' <summary>
    ''' A typed period becomes a comma, so either key enters a comma in the hours field.
    ''' </summary>
    Private Sub stevilour_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Mur.KeyPress
        If e.KeyChar = "." Then e.KeyChar = ","
    End Sub

    ''' <summary>
    ''' Empty text is allowed; numeric text is rewritten with two decimals (N2), and any other text
    ''' keeps focus in the field.
    ''' </summary>
    Private Sub stevilour_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Mur.Validating
        If sender.text > "" Then
            If IsNumeric(sender.text) Then
                sender.text = Format(CDec(sender.text), "N2")
            Else
                e.Cancel = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Recomputes each selected employee's hourly rate as the grade value divided by the monthly
    ''' hours in Mur. The rate has 4 decimals unless a grade named STDEC exists, whose value,
    ''' rounded, sets the number of decimals.
    ''' </summary>
    Private Sub Buttonpreracunurnih_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonpreracunurnih.Click
        Dim kol0 As Integer = 4
        Dim kol As Decimal = 4
        Dim stv As Integer
        Dim vrprvio As Integer
        Dim qstr As String = ""
        Dim msgst As String

        ' Mur.Text below a space catches an empty field.
        If Mur.Text < " " Then
            msgst = MsgBox("Za preračun urnih postavk je potreben vnos mesečnega števila ur!", MsgBoxStyle.OkOnly, "Napaka")
            Exit Sub
        End If
        If MessageBox.Show("Izbrali ste preračun urnih postavk za izbrane zaposlene." + vbNewLine + _
               "Ste prepričani, da želite nadaljevati?", "Prenos zneskov v osnovne plače", _
               MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
               <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        If Najdiv(ocnod, "select razred,vrednost from razredi where razred='STDEC'", kol) Then kol0 = CInt(vbmir.Round(kol, 0))
        ' Val stops at the first comma, so the formatted "168,00" gives 168 hours.
        stv = CInt(Val(Mur.Text))
        ' Only active employees are taken. With both Zap0 and Zap1 filled the range between them
        ' (inclusive) is used, with only Zap0 that single code, and with only Zap1 all active
        ' employees.
        qstr = "select oznaka,razred,brutoura from sifzaposleni where aktiven<>0 "

        If Zap1.Text > " " And Zap0.Text > " " Then
            qstr = qstr & " and oznaka >=" & SqlStr(Zap0.Text, True) & " and oznaka <=" & SqlStr(Zap1.Text, True)
        ElseIf Zap0.Text > " " Then
            qstr = qstr & " and oznaka =" & SqlStr(Zap0.Text, True)
        End If
        Dim Sifzap As DataTable = getdt(ocnod, qstr)
        ' Zero hours skips every row, which also avoids dividing by zero; the final message then
        ' reports 0.
        If Not IsNothing(Sifzap) And stv > 0 Then
            Dim row As DataRow
            vbmir.SetHourglass()
            vrprvio = 0
            Dim rz As DataRow = Nothing

            For Each row In Sifzap.Rows
                If Not IsnullE(row("razred")) Then
                    If row("razred") > " " Then
                        If NajdivDR(ocnod, Sqlpar("select * from razredi where razred=@razred", row("razred")), rz) Then
                            ' Counts only employees whose grade was found in razredi.
                            vrprvio = vrprvio + 1
                            row("brutoura") = vbmir.Round(rz("vrednost") / stv, kol0)
                            ' If rounding down makes rate × hours fall short of the grade amount,
                            ' bump the rate one step. Example: 5.95 × 168 = 999.60 < 1000, so the
                            ' rate becomes 5.96. The step is one unit in the last of the kol0
                            ' decimals.
                            If vbmir.Round(Fn(row("brutoura")) * stv, 2) < Fn(rz("vrednost")) Then
                                If kol0 = 2 Then
                                    row("brutoura") = row("brutoura") + 0.01
                                Else
                                    row("brutoura") = row("brutoura") + CDec(10 ^ -kol0)
                                End If
                            End If
                            ' The log entry is written before updateDR changes the stored rate;
                            ' Sifzap itself is a local copy and is not saved.
                            UPdatelog(ocnod, ocnODlog, "sifzaposleni", "where oznaka=" + SqlStr(row("oznaka"), True), "brutoura", row("brutoura"))
                            updateDR(ocnod, "sifzaposleni", New String() {"brutoura"}, New Object() {row("brutoura")}, "where oznaka=" + SqlStr(row("oznaka"), True))
                        End If
                    End If
                End If

            Next
            vbmir.Setnormal()
        End If
        ' Str puts a leading space before a positive count.
        msgst = MsgBox("Število preračunanih urnih postavk:" & Str(vrprvio), MsgBoxStyle.OkOnly, "Opravilo je končano")
        Zaprizaposlene()
    End Sub
    ''' <summary>
    ''' Disposes every open form named sifzaposleni or Vkadri. Dispose takes a form out of
    ''' OpenForms, and the next lookup returns the next form of that name or Nothing, which ends the
    ''' loop.
    ''' </summary>
    Sub Zaprizaposlene()

        Dim crform As System.Windows.Forms.Form = Application.OpenForms.Item("sifzaposleni")
        While Not (IsNothing(crform))
            crform.Dispose()
            crform = Application.OpenForms.Item("sifzaposleni")
        End While
        crform = Application.OpenForms.Item("Vkadri")
        While Not (IsNothing(crform))
            crform.Dispose()
            crform = Application.OpenForms.Item("Vkadri")
        End While


    End Sub

    ''' <summary>
    ''' Sets each grade value to the value of grade '0' times its factor, rounded to 2 decimals: a
    ''' base of 1000.00 and a factor of 1.25 give 1250.00. The base is read from the database, so
    ''' unsaved edits of grade '0' are not used. The loop walks the binding source and so covers
    ''' only rows passing the current filter, writing each row at once.
    ''' </summary>
    Private Sub Buttonpreracunrazredov_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buttonpreracunrazredov.Click

        Dim Razred0Vrednost As Decimal
        Dim msgst As String
        Dim razrecord As DataRow = Nothing
        Dim row As DataRowView

        If MessageBox.Show("Res želiš PRERAČUN VREDNOSTI RAZREDOV?", "POZOR!", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) <> Windows.Forms.DialogResult.Yes Then Exit Sub

        If Not NajdivDR(ocnod, "select * from razredi where razred='0'", razrecord) Then
            msgst = MsgBox("Osnova - plačni razred '0' ne obstaja v šifrantu!", MsgBoxStyle.OkOnly, "Napaka")
            Exit Sub
        Else
            Razred0Vrednost = vbmir.Fn(razrecord("vrednost"))
            For Each row In TABELABindingSource
                row("vrednost") = Math.Round(Razred0Vrednost * vbmir.Fn(row("faktor")), 2)
                row.EndEdit()
                sqlupdate()
            Next
        End If
        DGtabela.Refresh()

    End Sub

    ''' <summary>
    ''' Opens the transfer window non-modally on this form's binding source and grid.
    ''' </summary>
    Private Sub ToolStripButtonPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonPaste.Click

        Dim Vpren As New VprenosSIF(TABELABindingSource, Me.DGtabela, Me.Name)

        Vpren.Show()
    End Sub


    ''' <summary>
    ''' For each grade in the binding source, which follows any current filter, every active
    ''' deldelmesto record of that grade whose placaRazred differs gets the grade value and a base
    ''' pay of delez/100 times that value, rounded to 3 decimals. Example: delez 50 and a value of
    ''' 1250 give 625.000. The second query does the same for the FDMN fields.
    ''' </summary>
    Private Sub ButtonVosnovneplace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonVosnovneplace.Click

        Dim prprec As DataTable
        Dim delvec As String = "SELECT * from deldelmesto where aktivno<>0 and razred=@razred "
        Dim fdmn As String = "SELECT * from deldelmesto where aktivno<>0 and razredFDMN=@razred "
        Dim crow As DataRowView
        Dim prow As DataRow = Nothing
        Dim uprazki As String = ""
        Dim updt As Integer = 0
        If MessageBox.Show("Izbrali ste prenos znesekov v osnovne plače zaposlenih (JAVNI SEKTOR)." + vbNewLine + _
                "Ste prepričani, da želite nadaljevati?", "Prenos zneskov v osnovne plače", _
                MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2) _
                <> Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If
        For Each crow In TABELABindingSource
            prprec = getdt(ocnod, Sqlpar(delvec, crow("razred")))
            For Each prow In prprec.Rows
                If Fn(prow("placaRazred")) <> Fn(crow("vrednost")) Then

                    uprazki = "where delavec=" + SqlStr(prow("delavec"), True) + " and  delmesto=" + SqlStr(prow("delmesto"), True) + " and razred=" + SqlStr(crow("razred"), True)
                    updateDR(ocnod, "deldelmesto", New String() {"placarazred", "placaosnovna"}, New Object() {Fn(crow("vrednost")), Math.Round(Fn(prow("delez")) / 100 * Fn(crow("vrednost")), 3)}, uprazki)

                    ' The count in the closing message includes only these placarazred updates,
                    ' not the FDMN ones.
                    updt = updt + 1
                End If

            Next

            prprec = getdt(ocnod, Sqlpar(fdmn, crow("razred")))
            For Each prow In prprec.Rows
                If Fn(prow("placaRazredFDMN")) <> Fn(crow("vrednost")) Then
                    uprazki = "where delavec=" + SqlStr(prow("delavec"), True) + " and  delmesto=" + SqlStr(prow("delmesto"), True) + " and razred=" + SqlStr(prow("razred"), True)
                    updateDR(ocnod, "deldelmesto", New String() {"placarazredFDMN", "placaosnovnaFDMN"}, New Object() {Fn(crow("vrednost")), Math.Round(Fn(prow("delez")) / 100 * Fn(crow("vrednost")), 3)}, uprazki)
                End If

            Next


        Next
        MsgBox("Osveženih je bilo " & updt & " osnovnih plač pri zaposlenih.", _
        MsgBoxStyle.Information, "Prenos zneskov v osnovne plače")
    End Sub

    ''' <summary>
    ''' History opens only for levels whose code sorts at or below "03" and only when a log
    ''' connection exists. The key is the current row's grade, or empty when there is no current
    ''' row.
    ''' </summary>
    Private Sub ToolStripButtonZgodovina_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonZgodovina.Click
        If M_nivo <= "03" Then
            If Not IsNothing(ocnODlog) Then
                Dim Kljuc As String = ""
                If Not IsNothing(TABELABindingSource.Current) Then
                    Kljuc = Fnc(TABELABindingSource.Current("razred"))
                End If
                Dim hst As New sifzgodovinaTAB("OD", ocnODlog, "razredi", "Razred", "Opis", "Razred", Kljuc, "")
                hst.Show()
            End If
        End If

    End Sub


End Class
