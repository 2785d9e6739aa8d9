Imports System.ComponentModel

''' <summary>
''' Grid that loads its own table (Odprids through WNDATA.getds on the connection named by
''' SQLcn) and saves a changed row when the user leaves it or the grid: Updating is raised just
''' before (Jenovi = a new row). DGROWValidating follows the form's RowValidating for a changed
''' row. The navigator handed over by SETBN gets its print, Excel, Word, add and delete buttons.
''' </summary>
Public Class ucTabela
    Inherits DataGridView

    Public Event Updating(ByVal Jenovi As Boolean)
    Public Event DGROWValidating(ByVal sender As Object, ByVal e As DataGridViewCellCancelEventArgs)

    Public Property SQL As String
    Public Property SQLcn As String = "OD"
    ''' <summary>Key column; the current row is kept by it when the table is loaded again.</summary>
    Public Property Sifkljuc As String
    Public Property BN As BindingNavigator

    Private WithEvents m_bs As New BindingSource
    Private m_da As Object
    Private ds As DataSet
    Private spremembe As Boolean

    Public Sub New()
        AutoGenerateColumns = False
        If JeMono Then AllowUserToAddRows = False
    End Sub

    <Browsable(False)>
    Public ReadOnly Property BS As BindingSource
        Get
            Return m_bs
        End Get
    End Property

    <Browsable(False)>
    Public ReadOnly Property DA As Object
        Get
            Return m_da
        End Get
    End Property

    ''' <summary>Loads the rows of selectSql; updateSql ("select * from table") gives the saving commands.</summary>
    Public Sub Odprids(ByVal selectSql As String, ByVal updateSql As String, ByVal SamoShema As Boolean)
        ' Rows typed in are saved first: Mono validates a filter box left earlier (which loads the
        ' list again) only when the grid takes the focus, while a row is being typed in. The same
        ' list is not loaded again then: the row is checked and saved when it is left.
        If ds IsNot Nothing AndAlso selectSql = SQL AndAlso (IsCurrentCellInEditMode OrElse Spremenjena()) Then Return
        sqlupdate()
        Dim kljuc As Object = Nothing
        If Sifkljuc > "" AndAlso TypeOf m_bs.Current Is DataRowView Then kljuc = m_bs.Current(Sifkljuc)
        SQL = selectSql
        ds = Nothing
        If SamoShema Then
            ds = WNDATA.getdsSchema(DGiskanje.Povezava(SQLcn), selectSql, m_da, True, ds, updateSql)
        Else
            ds = WNDATA.getds(DGiskanje.Povezava(SQLcn), selectSql, m_da, True, ds, updateSql)
        End If
        WNDATA.daaddhanlerwod(m_da) ' a row added gets its key back (a later change or delete finds it)
        spremembe = False
        m_bs.DataSource = ds.Tables(0)
        DataSource = m_bs
        If kljuc IsNot Nothing AndAlso Not IsDBNull(kljuc) Then m_bs.Position = Math.Max(0, m_bs.Find(Sifkljuc, kljuc))
    End Sub

    Private Function Trenutna() As DataRowView
        Return TryCast(m_bs.Current, DataRowView)
    End Function

    ''' <summary>True when the current row is new or holds changes, saved or still being edited.</summary>
    Private Function Spremenjena() As Boolean
        Dim drv = Trenutna()
        If drv Is Nothing Then Return False
        If drv.IsNew OrElse drv.Row.RowState = DataRowState.Added OrElse drv.Row.RowState = DataRowState.Modified Then Return True
        If Not drv.Row.HasVersion(DataRowVersion.Proposed) Then Return False
        For Each c As DataColumn In drv.Row.Table.Columns
            If Not Object.Equals(drv.Row(c, DataRowVersion.Proposed), drv.Row(c, DataRowVersion.Current)) Then Return True
        Next
        Return False
    End Function

    ''' <summary>Saves the changes; Updating lets the form stamp the current row first.</summary>
    Public Sub sqlupdate()
        If ds Is Nothing Then Return
        KoncajNovo()
        If Spremenjena() Then RaiseEvent Updating(Trenutna.IsNew OrElse Trenutna.Row.RowState = DataRowState.Added)
        m_bs.EndEdit()
        If ds.HasChanges Then
            Try
                m_da.Update(ds.Tables(0))
                spremembe = False
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>Adds a new row and moves to it; a new row still empty is used as it is.</summary>
    Public Sub NoviZapis(ByVal Fokus As Boolean)
        ' Focus first: a filter box left with a change reloads the list before the new row is added.
        If Fokus Then Focus()
        If JeMono AndAlso Not Zapusti(True) Then Return ' the row left is checked and saved first
        NovaVrstica(vir)
        CurrentCell = Rows(vir.Count - 1).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible) ' Mono's grid stays on the row it was on
    End Sub

    ''' <summary>Ends the cell's edit; a value the form refuses stays in the cell and the row is not ended (vbmir.KoncajCelico).</summary>
    Public Overloads Function EndEdit() As Boolean
        Return KoncajCelico(Me)
    End Function

    Private Sub Brisi()
        If Trenutna() Is Nothing OrElse Me.ReadOnly OrElse Not EndEdit() Then Return ' Mono's grid keeps the editor of a row deleted from its list
        If MsgBox("Ste prepričani, da želite izbrisati zapis?", vbYesNoCancel, "Opozorilo") = vbYes Then
            m_bs.RemoveCurrent()
            spremembe = True
            sqlupdate()
        End If
    End Sub

    <Browsable(False), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public WriteOnly Property SETBN As BindingNavigator
        Set(ByVal value As BindingNavigator)
            BN = value
            BN.BindingSource = m_bs
            For Each it As ToolStripItem In BN.Items
                Select Case it.Name
                    Case "ToolStripButtonTiskaj" : AddHandler it.Click, Sub() vbmir.dgPrint(Me, FindForm.Text, False)
                    Case "ToolStripButtonExcel" : AddHandler it.Click, Sub() vbmir.TabelaVexcel(Me)
                    Case "ToolStripButtonWord" : AddHandler it.Click, Sub() vbmir.TabelaVword(Me, FindForm.Text)
                    Case "AddNewItem" : AddHandler it.Click, Sub() NoviZapis(True)
                    Case "DeleteItem" : AddHandler it.Click, Sub() Brisi()
                End Select
            Next
        End Set
    End Property

    Private Sub m_bs_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs) Handles m_bs.ListChanged
        If ds IsNot Nothing AndAlso ds.HasChanges Then spremembe = True
    End Sub

    Protected Overrides Sub OnRowValidating(ByVal e As DataGridViewCellCancelEventArgs)
        MyBase.OnRowValidating(e)
        If Not e.Cancel AndAlso Spremenjena() Then RaiseEvent DGROWValidating(Me, e)
    End Sub

    Protected Overrides Sub OnRowValidated(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnRowValidated(e)
        If spremembe OrElse Spremenjena() Then sqlupdate()
    End Sub

    ''' <summary>
    ''' Under Mono the cell's edit is ended before the grid moves (Mono's grid takes the focus as it
    ''' ends it, and a filter box validated then may load the list again), and a row left is checked
    ''' and saved, as RowValidating and RowValidated do on .NET (Mono's grid raises neither).
    ''' </summary>
    Protected Overrides Function SetCurrentCellAddressCore(ByVal columnIndex As Integer, ByVal rowIndex As Integer, ByVal setAnchorCellAddress As Boolean, ByVal validateCurrentCell As Boolean, ByVal throughMouseClick As Boolean) As Boolean
        ' A value committed that takes its row out of the list (a filter holds it no more): the row is
        ' left with the value in it and saved, the cell's edit ended as it stands (Mono's grid, moving
        ' off the row, committed the value once more, into the row taking its place, or none).
        If JeMono AndAlso IsCurrentCellInEditMode AndAlso vstopna IsNot Nothing AndAlso Not vir.List.Cast(Of DataRowView).Any(Function(v) v.Row Is vstopna) Then
            CancelEdit()
            OnRowValidated(New DataGridViewCellEventArgs(CurrentCellAddress.X, CurrentCellAddress.Y))
        End If
        If JeMono AndAlso rowIndex >= 0 AndAlso Not Zapusti(rowIndex <> CurrentCellAddress.Y) Then Return False
        If rowIndex >= Rows.Count Then Return False ' the row was dropped or the list loaded again meanwhile
        Return MyBase.SetCurrentCellAddressCore(columnIndex, rowIndex, setAnchorCellAddress, validateCurrentCell, throughMouseClick)
    End Function

    ''' <summary>
    ''' Ends the cell's edit and, when the row is left (Vrstica), runs the form's row checks
    ''' (RowValidating; False when they keep the row), ends the new row (dropped while still empty)
    ''' and saves it (RowValidated).
    ''' </summary>
    Private Function Zapusti(ByVal Vrstica As Boolean) As Boolean
        If dodajanje Then Return True
        dodajanje = True
        Try
            If Not EndEdit() Then Return False ' the value refused is corrected there
            Dim y As Integer = CurrentCellAddress.Y
            Dim drv = If(vir Is Nothing, Nothing, TryCast(vir.Current, DataRowView))
            ' A row deleted or loaded anew, or a move made through the binding source, leaves no row here.
            If Not Vrstica OrElse y < 0 OrElse y >= Rows.Count OrElse drv Is Nothing OrElse drv.Row IsNot vstopna Then Return True
            If drv.IsNew AndAlso Prazna(drv, False) Then KoncajNovo() : Return True ' a row typed in without its key gets the form's check
            Dim e As New DataGridViewCellCancelEventArgs(CurrentCellAddress.X, y)
            OnRowValidating(e)
            If e.Cancel Then Return False
            KoncajNovo()
            If y < Rows.Count Then OnRowValidated(New DataGridViewCellEventArgs(CurrentCellAddress.X, y))
            Return True
        Finally
            dodajanje = False
        End Try
    End Function

    ''' <summary>
    ''' Mono's grid ends the cell's edit on a click before it moves, and when the form refuses the
    ''' value it ends the row's edit too (a new row went in unchecked, or ended the program): the cell
    ''' is ended here first, and a value refused keeps the click from the grid.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        If JeMono AndAlso Not Zapusti(False) Then Return
        MyBase.OnMouseDown(e)
    End Sub

    ''' <summary>The grid left with a value the form refuses: the value is dropped (Mono's grid would end the row with it).</summary>
    Protected Overrides Sub OnLeave(ByVal e As EventArgs)
        If JeMono AndAlso IsCurrentCellInEditMode AndAlso Not CommitEdit(DataGridViewDataErrorContexts.LeaveControl) Then CancelEdit()
        MyBase.OnLeave(e)
        zapuscena = True
    End Sub

    ''' <summary>
    ''' Esc on a new row ends the cell's edit, and a second Esc drops the row, as .NET's grid does
    ''' (Mono's grid leaves the row, and the focus on the editor it hid).
    ''' </summary>
    Protected Overrides Function ProcessDialogKey(ByVal keyData As Keys) As Boolean
        Dim drv = If(vir Is Nothing, Nothing, TryCast(vir.Current, DataRowView))
        If Not (JeMono AndAlso keyData = Keys.Escape AndAlso drv IsNot Nothing AndAlso drv.IsNew) Then Return MyBase.ProcessDialogKey(keyData)
        If IsCurrentCellInEditMode Then CancelEdit() Else drv.CancelEdit()
        Focus()
        Return True
    End Function

    Protected Overrides Sub OnRowEnter(ByVal e As DataGridViewCellEventArgs)
        MyBase.OnRowEnter(e)
        vstopna = If(vir Is Nothing OrElse Not TypeOf vir.Current Is DataRowView, Nothing, vir.Current.Row)
    End Sub

    ''' <summary>Another window chosen: the row typed in is checked and saved, as when it is left.</summary>
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)
        Dim okno = FindForm()
        If JeMono AndAlso okno IsNot Nothing Then
            RemoveHandler okno.Deactivate, AddressOf Okno_Deactivate
            AddHandler okno.Deactivate, AddressOf Okno_Deactivate
            RemoveHandler okno.FormClosing, AddressOf Okno_FormClosing
            AddHandler okno.FormClosing, AddressOf Okno_FormClosing
        End If
    End Sub

    Private Sub Okno_Deactivate(ByVal sender As Object, ByVal e As EventArgs)
        If Not IsDisposed AndAlso Zapusti(True) AndAlso (spremembe OrElse Spremenjena()) Then sqlupdate()
    End Sub

    ''' <summary>The window closed and not kept by the form: the row is checked and saved after the form's own closing checks.</summary>
    Private Sub Okno_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs)
        If Not e.Cancel Then Okno_Deactivate(sender, e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        dodajanje = True ' the rows cleared while the grid is disposed are not left
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>Under Mono the grid's own new row ends the program (Mono's grid adds it twice and enters a row rebuilt meanwhile): rows are added with Dodaj (NoviZapis) alone.</summary>
    Protected Overrides Sub OnAllowUserToAddRowsChanged(ByVal e As EventArgs)
        If JeMono AndAlso AllowUserToAddRows Then AllowUserToAddRows = False Else MyBase.OnAllowUserToAddRowsChanged(e)
    End Sub

    ''' <summary>A key the form's KeyDown handled (Enter moving right) is not taken again (Mono's grid then moved down too).</summary>
    Protected Overrides Function ProcessDataGridViewKey(ByVal e As KeyEventArgs) As Boolean
        Return e.Handled OrElse MyBase.ProcessDataGridViewKey(e)
    End Function

    ''' <summary>A list cell takes the value of the item chosen (Mono's grid gives it the text shown, e.g. "1-Iz prejemka" for "1").</summary>
    Protected Overrides Sub OnCellValueChanged(ByVal e As DataGridViewCellEventArgs)
        Dim stolpec = If(e.ColumnIndex < 0, Nothing, TryCast(Columns(e.ColumnIndex), DataGridViewComboBoxColumn))
        If JeMono AndAlso e.RowIndex >= 0 AndAlso stolpec IsNot Nothing AndAlso stolpec.DataSource IsNot Nothing AndAlso stolpec.ValueMember > "" Then
            Dim celica = Rows(e.RowIndex).Cells(e.ColumnIndex)
            For Each postavka As Object In CType(BindingContext(stolpec.DataSource), CurrencyManager).List
                Dim lastnosti = TypeDescriptor.GetProperties(postavka)
                If Fnc(lastnosti(stolpec.DisplayMember).GetValue(postavka)) = Fnc(celica.Value) AndAlso Fnc(lastnosti(stolpec.ValueMember).GetValue(postavka)) <> Fnc(celica.Value) Then celica.Value = lastnosti(stolpec.ValueMember).GetValue(postavka) : Return
            Next
        End If
        MyBase.OnCellValueChanged(e)
    End Sub

    ''' <summary>A grid made editable: its columns too (Mono keeps the designer's column flags that .NET drops while the grid is read-only).</summary>
    Protected Overrides Sub OnReadOnlyChanged(ByVal e As EventArgs)
        If Not Me.ReadOnly Then
            For Each c As DataGridViewColumn In Columns : c.ReadOnly = False : Next
        End If
        MyBase.OnReadOnlyChanged(e)
    End Sub

    Friend Shared ReadOnly JeMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private dodajanje As Boolean
    Private zapuscena As Boolean ' the focus left the grid (OnLeave) and OnValidated follows
    Private vir As BindingSource
    Private vstopna As DataRow ' the row of the binding source the grid entered last
    Private zacetna As Object()

    ''' <summary>
    ''' Adds a row through the binding source, unless its new row is still empty, and lets the form
    ''' give it its values (DefaultValuesNeeded, as on the grid's own new row).
    ''' </summary>
    Private Sub NovaVrstica(ByVal bs As BindingSource)
        Dim drv = TryCast(bs.Current, DataRowView)
        If drv IsNot Nothing AndAlso drv.IsNew AndAlso Prazna(drv) Then Return
        ' The row left is saved first, as RowValidated would (Mono raises none), so that its key
        ' read back after the insert is not also given to the new row.
        If bs Is m_bs Then sqlupdate()
        dodajanje = True
        Try
            drv = bs.AddNew()
        Finally
            dodajanje = False
        End Try
        If bs.IndexOf(drv) < Rows.Count Then OnDefaultValuesNeeded(New DataGridViewRowEventArgs(Rows(bs.IndexOf(drv))))
        zacetna = drv.Row.ItemArray
    End Sub

    ''' <summary>True when a new row still lacks its key (Kljuc) or holds only the values it was given when added.</summary>
    Private Function Prazna(ByVal drv As DataRowView, Optional ByVal Kljuc As Boolean = True) As Boolean
        Return (Kljuc AndAlso drv.Row.Table.PrimaryKey.Any(Function(c) IsDBNull(drv(c.ColumnName)))) OrElse (zacetna IsNot Nothing AndAlso drv.Row.ItemArray.SequenceEqual(zacetna))
    End Function

    Protected Overrides Sub OnDataSourceChanged(ByVal e As EventArgs)
        If vir IsNot Nothing Then RemoveHandler vir.ListChanged, AddressOf vir_ListChanged
        vir = TryCast(DataSource, BindingSource)
        If vir IsNot Nothing Then AddHandler vir.ListChanged, AddressOf vir_ListChanged
        MyBase.OnDataSourceChanged(e)
    End Sub

    ''' <summary>A new row that is ended is announced once more, and Mono's grid shows it twice: its rows are made again.</summary>
    Private Sub vir_ListChanged(ByVal sender As Object, ByVal e As ListChangedEventArgs)
        If e.ListChangedType = ListChangedType.ItemAdded AndAlso Rows.Count - If(NewRowIndex < 0, 0, 1) > vir.Count Then vir.ResetBindings(False)
    End Sub

    ''' <summary>A new row is ended before it is saved, or dropped while still empty.</summary>
    Private Sub KoncajNovo()
        Dim drv = If(vir Is Nothing, Nothing, TryCast(vir.Current, DataRowView))
        If drv Is Nothing OrElse Not drv.IsNew Then Return
        If Prazna(drv) Then drv.CancelEdit() Else drv.EndEdit()
    End Sub

    Protected Overrides Sub OnValidated(ByVal e As EventArgs)
        ' The form saves when the grid is left: the row is checked as when it is left (a row refused
        ' stays unsaved), the value being chosen and its new row are ended first. Mono validates the
        ' grid of a window closing without its being left: its row waits for Okno_FormClosing.
        Dim levo As Boolean = zapuscena
        zapuscena = False
        If JeMono AndAlso Not levo Then MyBase.OnValidated(e) : Return
        If JeMono AndAlso Not Zapusti(True) Then Return
        If IsCurrentCellInEditMode Then EndEdit()
        KoncajNovo()
        MyBase.OnValidated(e)
        If spremembe OrElse Spremenjena() Then sqlupdate()
    End Sub
End Class
