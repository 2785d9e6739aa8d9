' Sets up a form that lists rows of the VIRMANI table, loads them into a grid, and lets the user
' search, filter, edit, delete and open them. The constructors pick the connection CNvir and hand
' it to the DGime and DGprejemnik pickers. Load then fills defaults from the maticni row, builds
' the account list with a file path for each account, clears leftover '->' marks and calls
' odpriDS. odpriDS builds the filtered query, rebinds the grid and hooks the adapter's RowUpdated
' handler, which fills in the new key after an insert and logs other changes.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class izpis_virmanov
    Inherits System.Windows.Forms.Form

    Dim TabelaUpdate As Boolean = False
    Dim Zadnji_iscitext As String = ""
    ''' <summary>
    ''' One-shot flag: when set, the next odpriDS call loads through getdsSchema instead of getds,
    ''' then clears it.
    ''' </summary>
    Dim SamoNovi As Boolean = False
    Dim Virmanimdb As String = ""
    ''' <summary>
    ''' Holds one file path for each account added to combozr, at the same index. The 13 slots (0 to
    ''' 12) cap the list at 13 accounts.
    ''' </summary>
    Dim APOTI(12) As String
    ''' <summary>
    ''' The path given to the four-argument constructor; when it is blank, Load reads the path from
    ''' maticni instead.
    ''' </summary>
    Dim PARTKDIS As String = ""


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        '============================================
        Virmanimdb = INIAccess.Getfromini(M_Se, "VIRMANIMDB", INIF)

        If Virmanimdb > " " Then
            If Virmanimdb > " " Then
                If UCase(Microsoft.VisualBasic.Right(Virmanimdb, 3)) = "MDB" Then
                    Virmanimdb = Microsoft.VisualBasic.Left(Virmanimdb, Len(Virmanimdb) - 3)
                Else
                    Virmanimdb = Virmanimdb & "."
                End If
                If InStr(Virmanimdb, "\") = 0 Then
                    Virmanimdb = deldir & Virmanimdb
                End If
            Else
                Virmanimdb = ""
            End If
            Dim connectionString As String = _
 "Provider=MSDATASHAPE;data provider=Microsoft.jet.OLEDB.4.0; Data source=" & Virmanimdb & "MDB; User id=admin; Password=;"
            CNvir = New OleDb.OleDbConnection(connectionString)
        Else

            ' With no VIRMANIMDB entry, orders are read through the general connection ocngk.
            CNvir = ocngk
        End If
        '=============================================================================================================================
        InitializeComponent()
        '=============================================================================================================================
        DGime.ocn = CNvir
        DGprejemnik.ocn = CNvir

        ' Add any initialization after the InitializeComponent() call.

    End Sub


    Public Sub New(ByVal Pcnvir As Object, _
                   ByVal Pime As String, _
                   ByVal Pzr As String, _
                   ByVal ptkdis As String)

        ' The caller supplies the connection, so the ini lookup is skipped. The name, account and
        ' path are written to the controls only after InitializeComponent has created them.
        CNvir = Pcnvir
        ' This call is required by the Windows Form Designer.
        '============================================


        InitializeComponent()
        '=============================================================================================================================
        DGime.ocn = CNvir
        DGprejemnik.ocn = CNvir
        ' Add any initialization after the InitializeComponent() call.
        DGime.Text = Pime
        Tkdis.Text = ptkdis
        ' Keeping the path here stops Load from replacing it with the one from maticni.
        PARTKDIS = ptkdis
        combozr.Text = Pzr

    End Sub

    Private Sub sif_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Citaj_FORMElement(Me, RefPredpona)
        If RefPredpona.Text = "" Then
            RefPredpona.Text = "SI"
        End If
        RSM = getDR(ocnwis, "Select * from maticni")
        Dim Podatki As String = ""
        Dim SD As String = ""
        Dim VD As String = ""

        medij.Text = Fnc(RSM("Stmedija"))
        If Trim(medij.Text) = "" Then
            ' An empty medium code falls back to "000".
            medij.Text = "000"
        End If
        ' A string compared with " " is "<=" when it is empty or blank, so this branch runs only
        ' when the constructor gave no path.
        If PARTKDIS <= " " Then

            VD = Fnc(RSM("pottkdis"))
            If Trim(VD) = "" Then
                VD = "TKDIS.TXT"
            End If
            ' SD takes the first entry of the pottkdis list, and VD keeps whatever BESEDA leaves
            ' of it for later accounts.
            SD = BESEDA(VD)
            Tkdis.Text = SD

            ' The format follows the path: a ".xml" path containing "ISO" (checked
            ' case-insensitively) selects RBISO, and any other ".xml" path selects RBxml. A path
            ' without ".xml" sets neither button here.
            If InStr(Tkdis.Text, ".xml", CompareMethod.Text) > 0 Then
                If InStr(Tkdis.Text.ToUpper.ToUpper, "ISO", CompareMethod.Text) > 0 Then
                    RBISO.Checked = True
                    Tkdis.Text = SD
                Else
                    RBxml.Checked = True
                End If
            End If
        Else
            If InStr(PARTKDIS, ".xml", CompareMethod.Text) > 0 Then
                If InStr(PARTKDIS.ToUpper.ToUpper, "ISO", CompareMethod.Text) > 0 Then
                    RBISO.Checked = True
                Else
                    RBxml.Checked = True
                End If
            End If

        End If

        If combozr.Text <= " " Then
            Dim ZiroRacuni As String = Trim(Fnc(RSM("ziro")))

            Dim i As Integer = 0
            ' The loop ends when BESEDA has consumed ZiroRacuni to blank or APOTI is full.
            While ZiroRacuni > " " AndAlso i <= UBound(APOTI)
                Podatki = BESEDA(ZiroRacuni)
                combozr.Items.Add(Podatki)
                ' The first account uses the path shown in Tkdis. Each later account takes the
                ' next entry left in VD. Once VD is empty, the last path taken (SD) is reused for
                ' the remaining accounts.
                If i = 0 Then
                    APOTI(0) = Tkdis.Text
                Else
                    If VD = "" Then
                        APOTI(i) = SD
                    Else
                        SD = BESEDA(VD)

                        APOTI(i) = SD
                    End If
                End If
                i = i + 1
            End While
            If combozr.Items.Count > 0 Then
                combozr.Text = combozr.Items(0)
            End If
        End If

        ' Rows marked '->' are the ones the Chkizbrani filter in odpriDS selects. Clearing them
        ' before the first load means that filter starts with nothing selected.
        CNexecute(CNvir, "update virmani set virman='' where virman='->'")
        odpriDS()
        Citaj_TABformo(Me, DGTabela, "", True)
        DGTabela.Sort(DGTabela.Columns("DGCOLDATUM"), System.ComponentModel.ListSortDirection.Ascending)


        Zadnji_cas = Now
        ' After the ascending date sort, the last row carries the latest date. Both Datpla0 and
        ' Datpla1 start from it, and DBNull dates leave the pickers unchanged.
        If TABELABindingSource.Count > 0 Then
            TABELABindingSource.MoveLast()

            If Not IsDBNull(TABELABindingSource.Current.Item("Datum")) Then
                Datpla0.Value = TABELABindingSource.Current.Item("Datum")

            End If
            If Not IsDBNull(TABELABindingSource.Current.Item("Datum")) Then
                Datpla1.Value = TABELABindingSource.Current.Item("Datum")

            End If


            Datpla2.Value = Today


        End If
        ' The upper date bound is never left before today, so today's orders fall within the
        ' range.
        If IsNothing(Datpla1.Value) OrElse Datpla1.Value < Today Then Datpla1.Value = Today
    End Sub

    Private Sub Sif_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Shrani_TABformo(Me, DGTabela)
        ' Every open form named "Virman" is disposed, not just the first one found.
        Dim formX As Form = Application.OpenForms("Virman")

        While Not IsNothing(formX) ' The loop will quit when added form not found.
            formX.Dispose()             ' Close current instance of form Virman.
            formX = Application.OpenForms("Virman") ' Repeating search in collection.
        End While
    End Sub
    ''' <summary>
    ''' Builds a SELECT whose conditions are joined with SW. SW starts as " WHERE " and switches to
    ''' " AND " after the first condition, so any mix of filters gives valid SQL. It then replaces
    ''' dsTABELA and rebinds the grid and navigator to its first table.
    ''' </summary>
    Public Sub odpriDS()

        Dim sqlstring As String = "SELECT *, MODCIFRA1 + ' ' + NAMEN1 AS SNAMEN  FROM VIRMANI "
        Dim sqlstring1 As String = "SELECT * FROM VIRMANI "
        Dim SW As String = " WHERE "

        If DGprejemnik.Text.Trim > " " Then
            sqlstring = sqlstring & SW & " dob1=" & SqlStr(DGprejemnik.Text, True)
            SW = " AND "
        End If
        If DGime.Text.Trim > " " Then
            sqlstring = sqlstring & SW & " ime1=" & SqlStr(DGime.Text, True)
            SW = " AND "
        End If

        ' The date range is inclusive at both ends. The '->' and empty-sdk filters, and the
        ' exclusion of 'ZB' rows, apply only while Option2 is checked.
        If Option2.Checked = True Then

            sqlstring = sqlstring & SW & " datum>=" & _
                sqlDatevalue(CNvir, Datpla0.Value) & _
                " and datum<= " & _
                sqlDatevalue(CNvir, Datpla1.Value)

            If Chkizbrani.Checked Then
                sqlstring = sqlstring & " and virman='->' "
            End If
            If Chkpaketi.Checked Then

                ' IIFISNULL lets NULL sdk values count as empty, so such rows pass the filter as
                ' well.
                sqlstring = sqlstring & " and " & IIFISNULL(CNvir, "sdk", "''") & " ='' "
            End If
            sqlstring = sqlstring & " and " & IIFISNULL(CNvir, "virman", "' '") & " <>'ZB' "
        End If
        Try

            If SamoNovi Then
                SamoNovi = False
                ' sqlstring1 selects from VIRMANI with no filter and goes to getds and getdsSchema
                ' alongside the filtered query.
                dsTABELA = getdsSchema(CNvir, sqlstring, DAtabela, True, dsTABELA, sqlstring1)
            Else
                dsTABELA = getds(CNvir, sqlstring, DAtabela, True, dsTABELA, sqlstring1)

            End If

            DGTabela.AutoGenerateColumns = False

            ' A cell being edited is ended first, and the grid lets go of the list while it is replaced:
            ' Mono's grid moved onto the new list's first row (after Čitaj its new-row line, past the end of
            ' an empty list) at the old position, so an empty list threw "list position" then and at each later reload.
            DGTabela.EndEdit()
            ' Clearing the grid's DataSource before swapping the table keeps the grid from holding
            ' a position in the old list.
            DGTabela.DataSource = Nothing
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGTabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource

            daaddhanlervir(DAtabela)

        Catch ex As Exception
            ' On failure the message is shown and the grid keeps whatever binding it had before.
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' odpriDS calls this on every reload. Removing the handler before adding it keeps a single
    ''' subscription, so each row update runs the handler once.
    ''' </summary>
    Sub daaddhanlervir(ByVal da As OleDb.OleDbDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedvir
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedvir


    End Sub
    Sub daaddhanlervir(ByVal da As SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedvir
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedvir
    End Sub
    Private Sub oleOnRowUpdatedvir(ByVal sender As Object, ByVal args As OleDbRowUpdatedEventArgs)

        Dim command As OleDbCommand
        Dim Autonumberfieldvalue As Integer = 0

        If args.StatementType = StatementType.Insert Then
            command = New OleDbCommand("SELECT @@IDENTITY", CNvir)
            Autonumberfieldvalue = command.ExecuteScalar
            args.Row("kljuc") = Autonumberfieldvalue
        Else
            WNDATA.Pisi_DBlog(WNDATA.ocngklog, "VIRMANI", args.StatementType, args.Row, True)

        End If
    End Sub
    Private Sub sqlOnRowUpdatedvir(ByVal sender As Object, ByVal args As SqlRowUpdatedEventArgs)
        Dim command As SqlCommand
        Dim Autonumberfieldvalue As Integer = 0

        If args.StatementType = StatementType.Insert Then
            command = New SqlCommand("SELECT @@IDENTITY", CNvir)
            Autonumberfieldvalue = command.ExecuteScalar
            ' The kljuc column may be read-only in the table, so it is unlocked before the
            ' generated identity is written into it.
            If CBool(args.Row.Table.Columns("kljuc").ReadOnly) Then
                args.Row.Table.Columns("kljuc").ReadOnly = False
            End If

            args.Row("kljuc") = Autonumberfieldvalue
        Else
            WNDATA.Pisi_DBlog(WNDATA.ocngklog, "VIRMANI", args.StatementType, args.Row, True)

        End If

    End Sub

    Private Sub Iscitext_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles iscitext.KeyPress
        ' Character 13 is Enter. It searches column idepa for the typed text and moves focus to
        ' the grid only when a match is found.
        If Asc(e.KeyChar) = 13 Then
            If DGisci(DGTabela, iscitext.Text, TABELABindingSource, "idepa", False, False) Then

                DGTabela.Focus()
            End If
        End If

    End Sub
    Private Sub ToolStripButtonIsci_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonIsci.Click

        If DGisci(DGTabela, iscitext.Text, TABELABindingSource, "idepa", False, False) Then

            DGTabela.Focus()
        End If

    End Sub
    Private Sub ToolStripButtonTiskaj_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonTiskaj.Click
        Tiskaj_virman()
    End Sub
    Private Sub ToolStripButtonExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonExcel.Click
        TabelaVexcel(DGTabela)
    End Sub

    Private Sub ToolStripButtonWord_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonWord.Click
        TabelaVword(DGTabela, Me.Text)
    End Sub
    ''' <summary>
    ''' Switches the grid to read-only: adding and deleting are disabled, and Citajgumb is shown so
    ''' the user can switch back.
    ''' </summary>
    Private Sub Pisigumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        DGTabela.ReadOnly = True
        DGTabela.AllowUserToAddRows = False
        DGTabela.AllowUserToDeleteRows = False

        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub

    Private Sub Citajgumb_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Citajgumb.Click

        DGTabela.ReadOnly = False
        ' Adding rows in the grid stays off under Mono, so there new orders come only from the
        ' order window.
        DGTabela.AllowUserToAddRows = Not ucTabela.JeMono ' under Mono orders are added in the order window (Nov nalog) alone: its grid ended the program when its own new-row line met the row added for it
        DGTabela.AllowUserToDeleteRows = True
        Citajgumb.Visible = False
        Pisigumb.Visible = True
        DeleteItem.Enabled = True
        AddNewItem.Enabled = True
    End Sub
    Private Sub DeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteItem.Click
        ' Position is -1 when nothing is current. sqlupdate is called right after the delete, so
        ' the deletion is written at once.
        If TABELABindingSource.Position >= 0 Then
            Try
                TABELABindingSource.Current.row.delete()
                sqlupdate()
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
        End If
    End Sub
    Private Sub ToolStripVnos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripVnos.Click

        If TABELABindingSource.Position >= 0 Then

            ' KLJUC opens the current order, while DBNull.Value in the new-entry handlers asks
            ' Pokazivirman for a new one.
            Pokazivirman(TABELABindingSource.Current.Item("KLJUC"))

        End If

    End Sub
    Private Sub ToolNovvnos_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolNovvnos.Click

        Pokazivirman(DBNull.Value)

    End Sub
    Protected Overrides Function ProcessCmdKey(ByRef msg As Message, ByVal keyData As Keys) As Boolean
        ' Enter in the orders grid is taken before the grid's own: Mono's grid moves down after its KeyDown, handled or not.
        If keyData = Keys.Enter AndAlso DGTabela.Focused Then DgtabelaEnter_kedown(DGTabela) : Return True
        ' Every key other than Enter in the focused grid keeps its normal handling.
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function
    Private Sub DGTabelaKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGTabela.KeyDown

        ' Insert starts a new order, and F5 opens the current one only when a row is current.
        If e.KeyCode = Keys.Insert Then
            Pokazivirman(DBNull.Value)
        ElseIf e.KeyCode = Keys.F5 AndAlso TABELABindingSource.Position >= 0 Then
            Pokazivirman(TABELABindingSource.Current.Item("KLJUC"))
        ElseIf e.KeyData = Keys.Enter Then

            DgtabelaEnter_kedown(DGTabela)
            e.Handled = True
        End If
    End Sub
    Private Sub Filtermenu_Opening(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Filtermenu.Opening
        Dim dgu As DataGridView = DGTabela
        Try
            ' Copies the current cell's trimmed text into the filter box. With no current cell the
            ' exception is swallowed, and the box keeps its earlier text.
            filtertext.Text = dgu.CurrentCell.FormattedValue.trim

        Catch ex As Exception

        End Try

    End Sub


End Class
