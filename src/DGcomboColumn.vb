''' <summary>
''' Lookup column: the cell holds a code, typed or picked from the drop-down list (F4 or
''' Alt+Down). On leaving the cell the code is looked up by SQLvalid and its name goes to the
''' column TDgcol, further fields to TDgcol1-3; an unknown code (or an empty one, unless
''' DovoliPrazno) keeps the cell in editing. SQLcn "DT,Oznaka,Opis" takes the list from
''' SQLdropdown itself ("code,name/code,name").
''' </summary>
Public Class DGcomboColumn
    Inherits DataGridViewComboBoxColumn

    ''' <summary>
    ''' Connection selector passed to DGiskanje.Povezava and to both lookups; when it starts with
    ''' "DT," in any case, Preveri checks codes even with SQLvalid empty.
    ''' </summary>
    Public Property SQLcn As String = ""
    Public Property SQLdropdown As String = ""
    Public Property SQLvalid As String = ""
    Public Property SQLwherenum As String = ""
    Public Property sqlwherestring As String = ""
    Public Property sqlwherestringdo2 As String = ""
    ''' <summary>
    ''' Names of the grid columns Preveri fills from the found row: TDgcol gets field 1, TDgcol1
    ''' field 2, TDgcol2 field 3 and TDgcol3 field 4; an empty name, or one the grid lacks, is
    ''' skipped.
    ''' </summary>
    Public Property TDgcol As String
    Public Property TDgcol1 As String
    Public Property TDgcol2 As String
    Public Property TDgcol3 As String
    Public Property DGcolsizes As String = ""
    Public Property DGwidth As Single
    ''' <summary>
    ''' When True, an empty code passes Preveri and every named target column is cleared to DBNull.
    ''' </summary>
    Public Property DovoliPrazno As Boolean

    Public Sub New()
        ' Every cell of the column is a DGcomboCell, whose editor is the text box below.
        CellTemplate = New DGcomboCell
    End Sub

    ''' <summary>
    ''' The grid clones columns, and the base Clone knows nothing of the properties added here, so
    ''' each is copied by hand; a property left out would come back at its default on the copy.
    ''' </summary>
    Public Overrides Function Clone() As Object
        Dim c As DGcomboColumn = MyBase.Clone()
        c.SQLcn = SQLcn : c.SQLdropdown = SQLdropdown : c.SQLvalid = SQLvalid
        c.SQLwherenum = SQLwherenum : c.sqlwherestring = sqlwherestring : c.sqlwherestringdo2 = sqlwherestringdo2
        c.TDgcol = TDgcol : c.TDgcol1 = TDgcol1 : c.TDgcol2 = TDgcol2 : c.TDgcol3 = TDgcol3
        c.DGcolsizes = DGcolsizes : c.DGwidth = DGwidth : c.DovoliPrazno = DovoliPrazno
        Return c
    End Function

    ''' <summary>
    ''' Looks up one code; Nothing means not found, and Preveri uses fields 1 to 4 of the returned
    ''' row.
    ''' </summary>
    Friend Function Najdi(t As String) As DataRow
        Return DGiskanje.Najdi(DGiskanje.Povezava(SQLcn), SQLcn, SQLdropdown, SQLvalid, t)
    End Function

    ''' <summary>
    ''' Opens the pick list over ctl, starting from text t, with this column's where filters and
    ''' list sizes; OnKeyDown puts the picked row's field 0 into the cell text, and Nothing means
    ''' nothing was picked.
    ''' </summary>
    Friend Function Izberi(ctl As Control, t As String) As DataRow
        Return DGiskanje.Izberi(ctl, DGiskanje.Povezava(SQLcn), SQLcn, SQLdropdown, SQLwherenum, sqlwherestring, sqlwherestringdo2, t, DGcolsizes, DGwidth)
    End Function

    ''' <summary>Checks the code being edited in this column's cell and fills the name columns.</summary>
    Friend Sub Preveri(e As DataGridViewCellValidatingEventArgs, t As String)
        ' e.RowIndex is the row being validated, where both the error text and the target cells
        ' are set.
        Dim vrsta As DataGridViewRow = DataGridView.Rows(e.RowIndex)
        Dim r As DataRow = Nothing
        t = t.Trim
        ' A non-empty code with no validation query and no DT source is accepted unchecked, and
        ' the target columns keep what they had.
        If t <> "" AndAlso SQLvalid = "" AndAlso Not UCase(SQLcn).StartsWith("DT,") Then Return
        If t <> "" Then r = Najdi(t)
        ' Refused when the code is empty without DovoliPrazno, or when Najdi found nothing;
        ' e.Cancel keeps the editor open, and the row's ErrorText shows the reason until a valid
        ' value clears it below.
        If (t = "" AndAlso Not DovoliPrazno) OrElse (t <> "" AndAlso r Is Nothing) Then
            vrsta.ErrorText = If(t = "", HeaderText & ": vnos je obvezen!", HeaderText & ": šifra " & t & " ne obstaja!")
            Beep()
            e.Cancel = True
            Return
        End If
        vrsta.ErrorText = ""
        Dim cilji() As String = {TDgcol, TDgcol1, TDgcol2, TDgcol3}
        ' Worked case: a found row ("A1", "Ana", "Ljubljana") has three columns, so TDgcol gets
        ' "Ana", TDgcol1 gets "Ljubljana", and TDgcol2 and TDgcol3 get DBNull because fields 3 and
        ' 4 are past the last column; with an allowed empty code r is Nothing and each named
        ' target gets DBNull.
        For i = 0 To 3
            If cilji(i) > "" AndAlso DataGridView.Columns.Contains(cilji(i)) Then
                Dim v As Object = If(r Is Nothing OrElse i + 1 >= r.Table.Columns.Count, DBNull.Value, r(i + 1))
                ' Only a different value is written, so a check that finds the same value leaves
                ' the target cell untouched.
                If Not Object.Equals(vrsta.Cells(cilji(i)).Value, v) Then vrsta.Cells(cilji(i)).Value = v
            End If
        Next
    End Sub
End Class

''' <summary>Cell of DGcomboColumn: shows and keeps the code as it is, with no item list.</summary>
Public Class DGcomboCell
    Inherits DataGridViewComboBoxCell

    ''' <summary>
    ''' A plain text box edits the cell instead of a combo box, so any code can be typed and the
    ''' list comes only from Izberi.
    ''' </summary>
    Public Overrides ReadOnly Property EditType As Type
        Get
            Return GetType(DropDownEditingControl)
        End Get
    End Property

    ''' <summary>
    ''' The value is formatted through vbmir.Fnc directly, not through the base combo cell, which
    ''' would map it through the column's item list that is never filled here.
    ''' </summary>
    Protected Overrides Function GetFormattedValue(value As Object, rowIndex As Integer, ByRef cellStyle As DataGridViewCellStyle, valueTypeConverter As ComponentModel.TypeConverter, formattedValueTypeConverter As ComponentModel.TypeConverter, context As DataGridViewDataErrorContexts) As Object
        Return vbmir.Fnc(value)
    End Function

    Public Overrides Function ParseFormattedValue(formattedValue As Object, cellStyle As DataGridViewCellStyle, formattedValueTypeConverter As ComponentModel.TypeConverter, valueTypeConverter As ComponentModel.TypeConverter) As Object
        ' Blank or whitespace-only text is stored as DBNull rather than as an empty string; other
        ' text is stored untrimmed.
        If vbmir.Fnc(formattedValue).Trim = "" Then Return DBNull.Value
        Return vbmir.Fnc(formattedValue)
    End Function

    ''' <summary>
    ''' MyBase is not called, because the editor is a DropDownEditingControl, not a ComboBox, so it
    ''' is set up here.
    ''' </summary>
    Public Overrides Sub InitializeEditingControl(rowIndex As Integer, initialFormattedValue As Object, dataGridViewCellStyle As DataGridViewCellStyle)
        Dim ctl As DropDownEditingControl = DataGridView.EditingControl
        ctl.Font = dataGridViewCellStyle.Font
        ' Column Tag "U" forces upper case while typing; any other tag, or a tag that is not a
        ' string, leaves the case as typed.
        ctl.CharacterCasing = If(TypeOf OwningColumn.Tag Is String AndAlso OwningColumn.Tag = "U", CharacterCasing.Upper, CharacterCasing.Normal)
        ctl.Text = vbmir.Fnc(initialFormattedValue)
    End Sub
End Class

''' <summary>
''' Editor of a DGcomboColumn cell. ValidCancel: the form's own CellValidating refused the value
''' (e.g. a duplicate); the editor then keeps the edit open without checking it itself.
''' </summary>
Public Class DropDownEditingControl
    Inherits TextBox
    Implements IDataGridViewEditingControl

    ''' <summary>
    ''' Set by the form to veto the next check; it is cleared by the next check of this editor's
    ''' cell and at the start of each edit.
    ''' </summary>
    Public ValidCancel As Boolean
    Private grid As DataGridView
    ''' <summary>
    ''' True once the text changed in this edit; Preveri runs only then, so leaving an untouched
    ''' cell is not checked.
    ''' </summary>
    Private spremenjen As Boolean

    Public Property EditingControlDataGridView As DataGridView Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return grid
        End Get
        Set(value As DataGridView)
            ' The handler moves with the editor from grid to grid, so it is not attached twice or
            ' left on an old grid.
            If grid IsNot Nothing Then RemoveHandler grid.CellValidating, AddressOf Grid_CellValidating
            grid = value
            ' Added after the form's own handlers, so a refusal by the form is seen here.
            If grid IsNot Nothing Then AddHandler grid.CellValidating, AddressOf Grid_CellValidating
        End Set
    End Property

    Private Sub Grid_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs)
        ' The grid raises CellValidating for every cell it leaves; only the cell this control is
        ' editing is handled.
        If grid.EditingControl IsNot Me OrElse grid.CurrentCell Is Nothing OrElse grid.CurrentCell.ColumnIndex <> e.ColumnIndex Then Return
        ' A refusal by an earlier handler or ValidCancel wins, and the flag is used up so the next
        ' attempt to leave is checked again.
        If e.Cancel OrElse ValidCancel Then
            ValidCancel = False
            Return
        End If
        Dim col = TryCast(grid.Columns(e.ColumnIndex), DGcomboColumn)
        If col IsNot Nothing AndAlso spremenjen Then col.Preveri(e, Text)
    End Sub

    Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
        ' Setting Text raises OnTextChanged, so a picked code is marked changed and Preveri fills
        ' the names on leaving.
        If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
            Dim col = TryCast(grid.Columns(grid.CurrentCell.ColumnIndex), DGcomboColumn)
            Dim r As DataRow = If(col Is Nothing, Nothing, col.Izberi(Me, Text.Trim))
            If r IsNot Nothing Then Text = vbmir.Fnc(r(0)) : SelectAll()
            ' Handled stops the text box from acting on the key as well.
            e.Handled = True
        End If
        MyBase.OnKeyDown(e)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        MyBase.OnTextChanged(e)
        spremenjen = True
        ' Marks the cell dirty so the grid commits the typed text and raises CellValidating on
        ' leaving.
        If grid IsNot Nothing AndAlso grid.EditingControl Is Me Then grid.NotifyCurrentCellDirty(True)
    End Sub

    Public Property EditingControlFormattedValue As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            Return Text
        End Get
        Set(value As Object)
            Text = vbmir.Fnc(value)
        End Set
    End Property

    Public Function GetEditingControlFormattedValue(context As DataGridViewDataErrorContexts) As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Text
    End Function

    Public Sub ApplyCellStyleToEditingControl(cellStyle As DataGridViewCellStyle) Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Font = cellStyle.Font
        ForeColor = cellStyle.ForeColor
        BackColor = cellStyle.BackColor
    End Sub

    Public Property EditingControlRowIndex As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex

    Public Function EditingControlWantsInputKey(keyData As Keys, dataGridViewWantsInputKey As Boolean) As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Left, Right, Home, End and Delete stay in the text box for moving the caret and
        ' deleting, F4 reaches OnKeyDown, and Down only with Alt; plain Down and other keys go to
        ' the grid when it wants them.
        Select Case keyData And Keys.KeyCode
            Case Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.F4, Keys.Delete
                Return True
            Case Keys.Down
                Return (keyData And Keys.Alt) = Keys.Alt
        End Select
        Return Not dataGridViewWantsInputKey
    End Function

    Public Sub PrepareEditingControlForEdit(selectAll As Boolean) Implements IDataGridViewEditingControl.PrepareEditingControlForEdit
        ' Each edit starts unchanged and without a veto, so neither flag carries over from the
        ' previous cell.
        spremenjen = False
        ValidCancel = False
        If selectAll Then Me.SelectAll()
    End Sub

    Public ReadOnly Property RepositionEditingControlOnValueChange As Boolean Implements IDataGridViewEditingControl.RepositionEditingControlOnValueChange
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property EditingPanelCursor As Cursor Implements IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return MyBase.Cursor
        End Get
    End Property

    ''' <summary>
    ''' Shares spremenjen with OnTextChanged, so whenever the grid sets this to False, the next
    ''' leave skips Preveri unless the text changes again.
    ''' </summary>
    Public Property EditingControlValueChanged As Boolean Implements IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return spremenjen
        End Get
        Set(value As Boolean)
            spremenjen = value
        End Set
    End Property
End Class
