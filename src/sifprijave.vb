Public Class sifprijave
    Dim dsTABELA As DataSet
    Dim DAtabela As Object
    Dim TabelaUpdate As Boolean = False
    Private frmstrm As Sifstrm = Nothing
    Private frmzap As sifzaposleni = Nothing
    Dim m_datumod As Object
    Dim m_datumdo As Object
    Dim sifkljuc As String = "kljuc"
    ''' <summary>
    ''' Puts the employee code into DGzap after InitializeComponent has created the controls, so
    ''' odpriDS filters the first load to that employee.
    ''' </summary>
    Sub New(ByVal Pzap As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        DGzap.SetText() = Pzap

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    Sub New(ByVal Pdatum As Object)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' The navigator is bound and the saved grid layout restored before odpriDS runs, and
    ''' TabelaZapisanje makes the form open in editing mode.
    ''' </summary>
    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        DGtabela.SETBN = TabelabindingNavigator
        Citaj_TABformo(Me, DGtabela, "", True)
        TabelaZapisanje()
        odpriDS()
    End Sub

    ''' <summary>
    ''' The layout is saved first. The row check and save then run only for a current row that has a
    ''' prijava date, so a row without one is not written here. If the check cancels, the form stays
    ''' open.
    ''' </summary>
    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Shrani_TABformo(Me, DGtabela)
        If Not IsNothing(DGtabela.BS.Current) Then
            If Not IsDBNull(DGtabela.BS.Current("prijava")) Then
                Dim e1 As New System.Windows.Forms.DataGridViewCellCancelEventArgs(DGtabela.CurrentCellAddress.X, DGtabela.CurrentCellAddress.Y)
                DGtabela_DGROWValidating(DGtabela, e1)
                If e1.Cancel = True Then
                    e.Cancel = True
                Else
                    e.Cancel = False
                    DGtabela.BS.EndEdit()
                    DGtabela.sqlupdate()
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Without a filter the query reads every row. With DGzap = O'Neil, the added condition is
    ''' prijave.delavec='O''Neil', because doubling the quote keeps the value inside the SQL
    ''' literal. A blank DGzap adds no condition.
    ''' </summary>
    Sub odpriDS()
        Dim sqlstring As String
        sqlstring = "SELECT prijave.*, sifzaposleni.priimek+' '+sifzaposleni.ime as nazivdelavca  "
        sqlstring = sqlstring & " from prijave left outer join sifzaposleni on prijave.delavec=sifzaposleni.oznaka "
        Dim csqlstring As String = "SELECT * FROM prijave"
        Dim wherestring As String
        wherestring = ""
        If DGzap.Text > " " Then wherestring = SqlWHEREand(wherestring, " prijave.delavec='" & Replace(DGzap.Text, "'", "''") & "' ")
        sqlstring = sqlstring & wherestring
        DGtabela.Odprids(sqlstring, csqlstring, False)
        ' The RowUpdated handler goes on the adapter used by the newly opened data, so ids of
        ' inserted rows are written back.
        daaddhanlerID(DGtabela.DA)
    End Sub

    Public Sub daaddhanlerID(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        AddHandler da.RowUpdated, New OleDb.OleDbRowUpdatedEventHandler(AddressOf oleOnRowUpdated)
    End Sub

    Public Sub daaddhanlerID(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        AddHandler da.RowUpdated, New SqlClient.SqlRowUpdatedEventHandler(AddressOf sqlOnRowUpdated)
    End Sub

    Private Sub oleOnRowUpdated(ByVal sender As Object, ByVal args As System.Data.OleDb.OleDbRowUpdatedEventArgs)
        If (args.StatementType = StatementType.Insert) Then
            Dim newID As Integer = 0
            Dim cmd As OleDb.OleDbCommand
            ' Retrieve the autonumber value with an additional query.
            cmd = New OleDb.OleDbCommand("SELECT @@IDENTITY", ocnod)
            newID = CInt(cmd.ExecuteScalar())
            args.Row.Item("id") = newID
        End If
    End Sub

    Private Sub sqlOnRowUpdated(ByVal sender As Object, ByVal args As System.Data.SqlClient.SqlRowUpdatedEventArgs)
        If (args.StatementType = StatementType.Insert) Then
            Dim newID As Integer = 0
            Dim cmd As SqlClient.SqlCommand
            ' Retrieve the autonumber value with an additional query.
            cmd = New SqlClient.SqlCommand("SELECT @@IDENTITY", ocnod)
            newID = CInt(cmd.ExecuteScalar())
            ' The DataTable may mark id as read-only, and writing it would then fail, so the flag
            ' is cleared first.
            If args.Row.Table.Columns.Item("id").ReadOnly Then
                args.Row.Table.Columns.Item("id").ReadOnly = False
            End If
            args.Row.Item("id") = newID
        End If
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
    ''' Switches to read-only mode: no editing, adding or deleting, and Citajgumb appears so the
    ''' user can switch back.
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
    ''' Turns on editing, adding and deleting. Load calls it, so every form starts editable.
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

    Private Sub AddNewItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddNewItem.Click
        novi()
    End Sub
    Sub novi()
        DGtabela.NoviZapis(True)
    End Sub
    Private Sub TabelaBindingSource_ListChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ListChangedEventArgs)
        If Not IsNothing(dsTABELA) AndAlso dsTABELA.HasChanges Then
            TabelaUpdate = True
        End If
    End Sub

    ''' <summary>
    ''' When the employee field is left after a change, the grid reloads with the new filter.
    ''' </summary>
    Private Sub DGzap_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles DGzap.Validated
        odpriDS()
    End Sub


    Private Sub DGtabela_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGtabela.CellValidated
        Dim cell As DataGridViewCell = DGtabela.Item(e.ColumnIndex, e.RowIndex)
        If cell.IsInEditMode Then
            Dim Kontrolna As Control = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcoldelavec"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Each check runs only while the cell is being edited and reads the editing control's text.
    ''' Setting e.Cancel keeps the focus in the cell.
    ''' </summary>
    Private Sub DGtabela_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DGtabela.CellValidating
        Dim cell As DataGridViewCell = DGtabela.Item(e.ColumnIndex, e.RowIndex)
        If cell.IsInEditMode Then
            Dim Kontrolna As Control = DGtabela.EditingControl
            Select Case DGtabela.Columns(e.ColumnIndex).Name.ToLower
                Case "dgcoldelavec"
                    ' The code typed here must match an oznaka in sifzaposleni.
                    If Not Najdiv(ocnod, "select oznaka from sifzaposleni where oznaka='" & Replace(Kontrolna.Text, "'", "''") & "' ") Then
                        MsgBox("Zaposleni ne obstaja v šifrantu!", MsgBoxStyle.Exclamation, "Napaka")
                        e.Cancel = True
                    End If
                Case "dgcolprijava"
                    If Not IsDate(Kontrolna.Text) Then
                        e.Cancel = True
                    End If
                Case "dgcolodjava"
                    If IsDate(Kontrolna.Text) Then
                        ' The new date is checked against the row's current prijava. For example,
                        ' prijava 10.3 with odjava 5.3 is rejected. An odjava that is not a date
                        ' passes this check.
                        If Not IsDBNull(DGtabela.BS.Current("prijava")) AndAlso DateValue(Kontrolna.Text) < DGtabela.BS.Current("prijava") Then
                            e.Cancel = True
                            MsgBox("Odjava ne more biti kasnejša od prijave!", MsgBoxStyle.Exclamation, "Napaka!")
                        End If
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Before the row is written, fills the employee from the DGzap filter and the hours (UR) with
    ''' 8 when either is empty. EndEdit runs only if something was filled in, so the bound row gets
    ''' the values.
    ''' </summary>
    Private Sub DGtabela_Updating(ByVal Jenovi As Boolean) Handles DGtabela.Updating
        Dim jespremembasifre As Boolean = False
        If DGzap.Text > " " Then
            If IsDBNull(DGtabela.BS.Current("delavec")) Then
                DGtabela.BS.Current("delavec") = DGzap.Text
                jespremembasifre = True
            End If
        End If
        If IsDBNull(DGtabela.BS.Current("UR")) Then
            DGtabela.BS.Current("UR") = 8
            jespremembasifre = True
        End If
        If jespremembasifre Then DGtabela.BS.EndEdit()
    End Sub

    Private Sub DGtabela_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles DGtabela.DefaultValuesNeeded
        ' A new row gets 8 hours by default only when an employee filter is set.
        If DGzap.Text > " " Then
            e.Row.Cells("dgcolur").Value = 8
        End If
    End Sub

    ''' <summary>
    ''' Returns at the first failed check, with e.Cancel set to keep the user on the row. Closing
    ''' the form also calls this check.
    ''' </summary>
    Private Sub DGtabela_DGROWValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DGtabela.DGROWValidating
        If Not IsNothing(DGtabela.BS.Current) Then
            Dim sql As String
            ' Set delavec first, because the checks below filter stored rows by the row's
            ' employee.
            If IsDBNull(DGtabela.BS.Current("delavec")) Then DGtabela.BS.Current("delavec") = DGzap.Text
            ' Rows without a prijava date are refused outright.
            If IsDBNull(DGtabela.Rows(e.RowIndex).Cells("dgcolprijava").Value) Then
                e.Cancel = True
                DGtabela.Rows(e.RowIndex).ErrorText = "Datum prijave je obvezen podatek!"
                MsgBox("Datum prijave ne sme biti nedefiniran!", MsgBoxStyle.Exclamation, "Opozorilo")
                Exit Sub
            End If
            ' A row with no odjava is an open period. If another stored row of the same employee
            ' also has no odjava, this row is refused. The id<> condition keeps an already saved
            ' row from matching itself.
            If IsDBNull(DGtabela.Rows(e.RowIndex).Cells("dgcolodjava").Value) Then
                sql = "select prijava from prijave where "
                sql = sql & sqlISNULL(ocnod, "odjava")
                sql = sql & " and delavec=" & SqlStr(DGtabela.BS.Current("delavec").ToString, True)
                If Not IsDBNull(DGtabela.BS.Current("id")) Then sql = sql & " and id<>" & DGtabela.BS.Current("id")
                If Najdiv(ocnod, sql) = True Then
                    MsgBox("Dovoljen je samo en zapis brez datuma odjave!", MsgBoxStyle.Exclamation, "Opozorilo")
                    e.Cancel = True
                    Exit Sub
                End If

            End If
            ' Looks for a stored period of the same employee that contains the new prijava date.
            ' With a stored row from 1.1 to 31.3, a prijava of 15.2 matches and is refused. A
            ' stored row with no odjava never matches, because comparing with NULL is not true in
            ' SQL.
            sql = "select prijava from prijave where  ("
            sql = sql & sqlDatevalue(ocnod, DGtabela.Rows(e.RowIndex).Cells("dgcolprijava").Value) & " >= prijava " & " and "
            sql = sql & sqlDatevalue(ocnod, DGtabela.Rows(e.RowIndex).Cells("dgcolprijava").Value) & " <= odjava ) "
            sql = sql & " and delavec=" & SqlStr(DGtabela.BS.Current("delavec").ToString, True)

            If Not IsDBNull(DGtabela.BS.Current("id")) Then sql = sql & " and id<>" & DGtabela.BS.Current("id")
            If Najdiv(ocnod, sql) = True Then
                MsgBox("Obdobje je že zajeto!", MsgBoxStyle.Exclamation, "Opozorilo")
                e.Cancel = True
                Exit Sub
            Else
                ' A successful check clears the error text left on the row by an earlier failed
                ' check.
                DGtabela.Rows(e.RowIndex).ErrorText = ""
            End If

        End If
    End Sub

    Private Sub DGtabela_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)

    End Sub

    Private Sub DeleteItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteItem.Click

    End Sub


End Class
