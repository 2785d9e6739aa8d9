' Runs the grid of calculation periods. It shows a status icon for each row and locks rows whose
' status is "Z". Enter moves across the visible cells, and the filters apply text or combo
' selections to TABELABindingSource. Edits go from DGtabela through TABELABindingSource into
' dsTABELA, and ListChanged raises TabelaUpdate whenever the dataset holds changes. Row or grid
' validation then calls sqlupdate, which stamps the current row, fills blank columns with
' defaults, drops rows without a date and saves through DAtabela. RowValidating decides whether a
' row with an empty column 1 is thrown away or must first get a date.
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared as Object, so the Update call in sqlupdate is late-bound. It must hold an object
    ''' with an Update(DataSet) method before sqlupdate runs with pending changes.
    ''' </summary>
    Private DAtabela As Object

#Region "DG"
    ''' <summary>
    ''' Only the displayed value of column 0 is replaced. Status "Z" shows image 1, and every other
    ''' status, including an empty one, shows image 0.
    ''' </summary>
    Private Sub DGtabela_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DGtabela.CellFormatting
        If e.ColumnIndex = 0 Then
            Dim status As String = vbmir.Fnc(DGtabela.Rows(e.RowIndex).Cells("dgcolstatus").Value)
            If status = "Z" Then
                e.Value = ImageList1.Images(1)
            Else
                e.Value = ImageList1.Images(0)
            End If
        End If
    End Sub
    Private Sub DGtabela_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowEnter
        If e.RowIndex >= 0 Then
            Dim status As String = vbmir.Fnc(DGtabela.Rows(e.RowIndex).Cells("dgcolstatus").Value)
            ' ReadOnly stays set on the row after the user leaves it, so rows that are not "Z" are
            ' unlocked again each time they are entered. Failures from the grid are ignored.
            If status = "Z" Then
                Try
                    DGtabela.Rows(e.RowIndex).ReadOnly = True
                Catch ex As Exception
                End Try
            Else
                Try
                    DGtabela.Rows(e.RowIndex).ReadOnly = False
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGtabela.KeyDown
        ' Insert adds a row through novi only while the toolbar's AddNewItem is enabled. Escape
        ' throws away the pending binding-source edit.
        If e.KeyCode = Keys.Insert And AddNewItem.Enabled Then
            novi()
        ElseIf e.KeyCode = Keys.Escape Then
            TABELABindingSource.CancelEdit()
            DGtabela.Focus()
        ElseIf e.KeyData = Keys.Enter Then
            'rest kao enter key
            Dim ci As Integer = DGtabela.CurrentCell.ColumnIndex
            Dim ri As Integer = DGtabela.CurrentCell.RowIndex
            ' On the new row Enter is still consumed, but the current cell stays where it is.
            If ri = DGtabela.NewRowIndex Then
            Else
                ' From the last column, ci is set to -1 so the search starts again at column 0.
                If Not ci = DGtabela.Columns.Count - 1 Then
                Else
                    ci = -1
                End If
                ' Steps right until it finds a visible cell and wraps at the end. With 5 columns
                ' and the cursor on column 4, ci becomes -1 and column 0 is checked. If column 0
                ' is hidden, ci becomes 0 and column 1 is checked next.
                Do Until DGtabela.Item(ci + 1, ri).Visible = True Or ci >= DGtabela.Columns.Count
                    ci += 1
                    If ci = DGtabela.Columns.Count - 1 Then ci = -1
                Loop
                DGtabela.CurrentCell = DGtabela.Item(ci + 1, ri)
            End If
            ' Marking the key handled stops the grid's default Enter behaviour of moving down one
            ' row.
            e.Handled = True
        End If
    End Sub
#End Region
#Region "Filter"
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Try
            ' Fills the filter box with the current cell's formatted text. If there is no current
            ' cell, the error is ignored and the previous text stays.
            filtertext.Text = DGtabela.CurrentCell.FormattedValue
        Catch ex As Exception
        End Try
    End Sub
    Private Sub FilterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterToolStripMenuItem.Click
        vbmir.DGsetfilter(Me.DGtabela, TABELABindingSource, filtertext.Text, False, ToolStripComboBox1, Me.Text)
    End Sub
    Private Sub OdstraniFilterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OdstraniFilterToolStripMenuItem.Click
        If Not vbmir.KoncajCelico(DGtabela) Then Exit Sub ' the cell being edited is ended first: Mono's grid moved it onto another row
        TABELABindingSource.Filter = ""
        Me.Text = vbmir.FilterCaption(Me.Text, "")
    End Sub
    Private Sub FilterZIzločitvijoVsebineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FilterZIzločitvijoVsebineToolStripMenuItem.Click
        ' Same call as FilterToolStripMenuItem_Click, except that it passes True instead of False.
        vbmir.DGsetfilter(Me.DGtabela, TABELABindingSource, filtertext.Text, True, ToolStripComboBox1, Me.Text)
    End Sub
#End Region
#Region "ComboFilter"
    Private Sub ToolStripComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripComboBox1.SelectedIndexChanged
        ' Text that compares at or below a space, such as an empty entry, sets no filter.
        ' sender.text is read late-bound.
        If sender.text > " " Then
            ' If NastaviFilter fails, the caption, the menu and the focus are left unchanged.
            If Not NastaviFilter(DGtabela, TABELABindingSource, sender.text) Then Exit Sub
            Me.Text = vbmir.FilterCaption(Me.Text, TABELABindingSource.Filter)
            Filtermenu.Hide()
            DGtabela.Focus()
        End If
    End Sub
#End Region
    Public Sub sqlupdate()
        If dsTABELA.HasChanges() Then
            If Not IsNothing(TABELABindingSource.Current) Then
                ' The user, the time and the defaults are applied only when the current row itself
                ' has changed.
                If WNDATA.ISDRchanged(TABELABindingSource.Current.row) Then
                    TABELABindingSource.Current("uporabnik") = vbmir.m_userlog
                    TABELABindingSource.Current("datum_spremembe") = Now
                    ' Each default is written only into an empty column, so values the user
                    ' entered are kept.
                    If vbmir.IsnullE(TABELABindingSource.Current("tip")) Then
                        TABELABindingSource.Current("tip") = "P"
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("opis")) Then
                        TABELABindingSource.Current("opis") = "PLAČA"
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("tocka")) Then
                        TABELABindingSource.Current("tocka") = 1
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("nacindoh")) Then
                        TABELABindingSource.Current("nacindoh") = "L"
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("odtegljaji")) Then
                        TABELABindingSource.Current("odtegljaji") = "D"
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("vpmbod")) Then
                        TABELABindingSource.Current("vpmbod") = "RI"
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("tocka")) Then
                        TABELABindingSource.Current("tocka") = 1
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("indref")) Then
                        TABELABindingSource.Current("indref") = 100
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("pppm")) Then
                        TABELABindingSource.Current("pppm") = 0
                    End If
                    If vbmir.IsnullE(TABELABindingSource.Current("mp")) Then
                        TABELABindingSource.Current("mp") = 0
                    End If

                    ' minpokosn is touched only when the row has that field, and only DBNull is
                    ' replaced by 0.
                    If WNDATA.Jefield(TABELABindingSource.Current, "MINPOKOSN") Then
                        If IsDBNull(TABELABindingSource.Current("minpokosn")) Then
                            TABELABindingSource.Current("minpokosn") = 0
                        End If
                    End If
                    ' Commits the stamped values into dsTABELA so that the Update call below sends
                    ' them.
                    TABELABindingSource.EndEdit()
                End If
            End If
            ' This is reached whenever the dataset has changes, even with no current row, so edits
            ' to other rows are saved too. TabelaUpdate is cleared only on success, so a failed
            ' save is retried at the next validation.
            ' A new period left without a date (in the list since Mono's grid ended its edit) is dropped, not saved.
            For Each r As DataRow In dsTABELA.Tables(0).Select("datumo is null")
                r.Delete()
            Next
            Try
                DAtabela.Update(dsTABELA)
                TabelaUpdate = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Sets TabelaUpdate whenever a list change leaves dsTABELA with changes. Only a successful
    ''' save in sqlupdate clears it again.
    ''' </summary>
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs) Handles TABELABindingSource.ListChanged
        If dsTABELA IsNot Nothing Then
            If dsTABELA.HasChanges Then
                TabelaUpdate = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Saves after every row the user leaves, but only while changes are flagged.
    ''' </summary>
    Private Sub DGTabelaRowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.RowValidated
        If TabelaUpdate Then sqlupdate()
    End Sub
    Private Sub DGTabelaValidated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGtabela.Validated
        ' A new period is in the list (and HasChanges) only once its edit ends; one without a date stays open.
        If Not IsNothing(TABELABindingSource.Current) AndAlso Not IsDBNull(TABELABindingSource.Current("datumo")) Then TABELABindingSource.EndEdit()
        If TabelaUpdate Then sqlupdate()
    End Sub
    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.RowValidating
        Dim jebrezvrednosti As Boolean = True
        ' The row counts as filled only if column 1 is empty and some other cell has a value.
        If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(1).Value) Then
            For i = 1 To DGtabela.Columns.Count - 2
                ' Booleans and columns 3 and 4 are ignored, so a row with only a ticked checkbox
                ' still counts as empty. Because AndAlso binds last, GetType is never called on an
                ' empty value.
                If Not vbmir.IsnullE(DGtabela.Rows(e.RowIndex).Cells(i).Value) AndAlso Not DGtabela.Rows(e.RowIndex).Cells(i).Value.GetType.Name = "Boolean" And Not i = 3 And Not i = 4 Then
                    jebrezvrednosti = False
                    Exit For
                End If
            Next
            ' A row that has data but no date in column 0 cannot be left, and it carries an error
            ' text.
            If Not jebrezvrednosti Then
                If IsDBNull(DGtabela.Rows(e.RowIndex).Cells(0).Value) Then
                    e.Cancel = True
                    DGtabela.Rows(e.RowIndex).ErrorText = "Datum obračuna je obvezen podatek!"
                    MsgBox("Datum obračuna ne sme biti prazen!", MsgBoxStyle.Exclamation, "Opozorilo")
                End If
            Else
                ' A row with no data is cancelled, so it never reaches dsTABELA.
                TABELABindingSource.CancelEdit()
                Application.DoEvents()
            End If
        Else
            ' A value in column 1 clears any earlier date error on the row.
            DGtabela.Rows(e.RowIndex).ErrorText = ""
        End If
    End Sub
    ''' <summary>
    ''' Supplies no default values at the grid level. Missing columns are filled in sqlupdate
    ''' instead.
    ''' </summary>
    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded
    End Sub
End Class
