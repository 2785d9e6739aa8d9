' A Windows Forms window for listing and editing the rows of the datumobr table, each a period
' identified by its datumo date and carrying a status. On load it restores saved layout, binds the
' table to the grid through TABELABindingSource, reads company-wide flags from maticni and selects
' the last row. The other buttons hand the current row to further forms. Before doing so, most of
' them commit and save it through sqlupdate. Adapter RowUpdated handlers write updates and deletes
' of datumobr to a log, and copy new identity values back into inserted rows for adapters passed
' in by other code. Adding a period first locks every earlier open one.
Partial Public Class OBRACUNI
    Inherits System.Windows.Forms.Form

    Friend WithEvents dgcolpaket As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgcoltemeljnica As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' Filled by odpriDS, which passes the existing instance back into getds.
    ''' </summary>
    Dim dsTABELA As DataSet
    Dim TabelaUpdate As Boolean = False
    Dim razlika_do_minimalne As Boolean = False
    Dim dodatek_do_minimalne As Boolean = False
    Dim razlika_po_delezu As Boolean = False
    Dim razlika_po_procentu As Boolean = False

    Dim decmest As Integer = 2
    Dim pretmes As Decimal = 0
    Dim pretmesd As Decimal = 0
    Dim pretmesp As Decimal = 0
    Dim pretmespn As Decimal = 0
    Dim PretmesPF As Decimal = 0
    Dim old_sk_zadoh As String = ""
    Dim minvalidnina As Decimal = 0
    Dim mbrutoosnova As Decimal = 0

    Dim modtosnova As Decimal = 0
    Dim mprispevkov12 As Decimal = 0
    Dim mdohodnina As Decimal = 0
    Dim mbrutoprisp12 As Decimal = 0
    Dim mbrutozadoh As Decimal = 0

    Dim rstmin As DataRow = Nothing, rstdod As DataRow = Nothing, delmestoZaMIN As String = ""
    Dim mznesekpodjetja As Decimal = 0
    Dim procpodjetja As Decimal = 0
    Dim minimum As Decimal = 0
    Dim maksimum As Decimal = 0
    Dim bmaxproc As Decimal = 0
    Dim procprisp As Decimal = 0
    Dim vppok As String = ""
    Dim nizajbruto = False, netojebruto = False
    Dim jeinvalidskopodjetje As Boolean = False
    ''' <summary>
    ''' Keeps 4 unless the razredi table holds an STDEC row, whose value odpriDS rounds to a whole
    ''' number.
    ''' </summary>
    Dim mdec As Integer = 4
    Dim jeoproscenopodjetje As Boolean = False

    'starostne pokojninske pogoje
    Dim pogojletZ As Integer = 100, pogojmesZ As Integer = 0
    Dim pogojletM As Integer = 100, pogojmesM As Integer = 0

    Dim soolajsave As Boolean = False
    Dim sumposebnaolajsava As Decimal = 0
    ''' <summary>
    ''' Passed unchanged to DGisci by both search handlers; nothing shown here sets it.
    ''' </summary>
    Dim sifkljuc As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub sif_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Saved grid layout and form settings are restored before the data is bound.
        Citaj_TABformo(Me, DGtabela, "", True)
        Citaj_formo(Me, False)
        ' Runs after Citaj_formo, so for JEjavnauprava these two boxes end up checked whatever was
        ' saved.
        If JEjavnauprava Then dodaj_min.Checked = True : dodaj_dod.Checked = True
        ' Always checked on open, again overriding the restored form state.
        CheckPreveri.Checked = True

        odpriDS()
        citaj_skupne_podatke_pok()
        Dim rst As DataRow = Nothing
        ' If maticni has no row, both company flags keep their False defaults. If the
        ' oprosceniprispevki column is absent, only the exemption flag stays False.
        If NajdivDR(ocnwis, "select * from maticni", rst) Then
            jeinvalidskopodjetje = Fnb(rst("invalidsko"))
            If Jefield(rst.Table, "oprosceniprispevki") Then jeoproscenopodjetje = Fnb(rst("oprosceniprispevki"))
        End If
        ' The grid starts in edit mode, though rows can still only be added through novi.
        TabelaZapisanje()
        If TABELABindingSource.Count > 0 Then TABELABindingSource.MoveLast()

    End Sub

    ''' <summary>
    ''' The period being edited, grid layout and form settings are saved on every close, and closing
    ''' is never cancelled.
    ''' </summary>
    Private Sub Sif_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Commits a pending cell edit, then runs the grid's Validated handler directly, because
        ' closing need not move focus off the grid and raise that event.
        DGtabela.EndEdit()
        DGTabelaValidated(DGtabela, EventArgs.Empty)
        Shrani_TABformo(Me, DGtabela)
        Shrani_formo(Me)
        e.Cancel = False
    End Sub

    ''' <summary>
    ''' Sets both age-condition pairs for 2013 to 2018, each step adding four months. For 2015 the Z
    ''' pair is 58 and 8, and the M pair is 59 and 0. Any other year leaves the values as they were,
    ''' initially 100 and 0.
    ''' </summary>
    Private Sub doloci_starostne_pogoje(ByVal leto As Integer)
        If leto = 2013 Then
            pogojletZ = 58 : pogojmesZ = 0
            pogojletM = 58 : pogojmesM = 4
        ElseIf leto = 2014 Then
            pogojletZ = 58 : pogojmesZ = 4
            pogojletM = 58 : pogojmesM = 8
        ElseIf leto = 2015 Then
            pogojletZ = 58 : pogojmesZ = 8
            pogojletM = 59 : pogojmesM = 0
        ElseIf leto = 2016 Then
            pogojletZ = 59 : pogojmesZ = 0
            pogojletM = 59 : pogojmesM = 4
        ElseIf leto = 2017 Then
            pogojletZ = 59 : pogojmesZ = 4
            pogojletM = 59 : pogojmesM = 8
        ElseIf leto = 2018 Then
            pogojletZ = 59 : pogojmesZ = 8
            pogojletM = 60 : pogojmesM = 0
        End If
    End Sub

    Private Sub Gumbizpisi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbizpisi.Click
        ' With a dated current row, the row is committed and saved before IzpisiOD receives it.
        ' Otherwise IzpisiOD opens without a row.
        If Not IsNothing(TABELABindingSource.Current) AndAlso Not IsDBNull(TABELABindingSource.Current("datumo")) Then
            SetHourglass()
            TABELABindingSource.EndEdit()
            Call sqlupdate()
            Dim sif As New IzpisiOD(TABELABindingSource.Current, Me)
            sif.Show()
            Setnormal()
        Else
            Dim sif As New IzpisiOD
            sif.Show()
        End If
    End Sub


    Public Sub odpriDS()
        Dim sql As String = "select *  from datumobr "
        ' Default kept when the STDEC query finds nothing.
        Dim stdec As Decimal = 4
        If NajdiV(ocnod, "select razred,vrednost from razredi where razred='STDEC'", stdec) Then mdec = Round(stdec, 0)
        Try
            dsTABELA = getds(ocnod, sql, DAtabela, True, dsTABELA)
            ' Mono's grid ends the edit of the new row when its date is refused: the row goes into the list without one.
            dsTABELA.Tables(0).Columns("datumo").AllowDBNull = True
            ' Only the designer-defined columns are shown. Table columns without a grid column
            ' stay hidden.
            DGtabela.AutoGenerateColumns = False
            TABELABindingSource.DataSource = dsTABELA.Tables(0)
            DGtabela.DataSource = Nothing ' Mono's grid binds its columns only to a source set anew
            DGtabela.DataSource = TABELABindingSource
            TabelabindingNavigator.BindingSource = TABELABindingSource
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Handlers are hooked only if getds produced an adapter.
        If DAtabela IsNot Nothing Then daaddhanlerDATUMOBR(DAtabela)

    End Sub

    Public Sub daaddhanlerDATUMOBR(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        ' Removing first keeps a repeated odpriDS call from attaching the log handler twice.
        ' Removing a handler that was never added does nothing.
        RemoveHandler da.RowUpdated, AddressOf oleOnRowUpdatedDATUMOBR
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdatedDATUMOBR
    End Sub
    Public Sub daaddhanlerDATUMOBR(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        RemoveHandler da.RowUpdated, AddressOf sqlOnRowUpdatedDATUMOBR
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdatedDATUMOBR
    End Sub

    Private Overloads Sub oleOnRowUpdatedDATUMOBR(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)
        ' Only updates and deletes are logged. An inserted row has no earlier state in the
        ' database.
        If Not args.StatementType = StatementType.Insert Then Pisi_DBlog(ocnODlog, "DATUMOBR", args.StatementType, args.Row, True)
    End Sub

    Private Overloads Sub sqlOnRowUpdatedDATUMOBR(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If Not args.StatementType = StatementType.Insert Then Pisi_DBlog(ocnODlog, "DATUMOBR", args.StatementType, args.Row, True)
    End Sub

    Private Sub GumbVnosplacil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GumbVnosplacil.Click
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                If JEjavnauprava Then
                    ' All four values must be positive, or vnosurJU is not opened and a message
                    ' lists what to check. With plain And, every one is read even after one fails.
                    If Fn(TABELABindingSource.Current("MBOD")) > 0 And Fn(TABELABindingSource.Current("pppm")) > 0 _
                        And Fn(TABELABindingSource.Current("koeftednov")) > 0 And Fn(TABELABindingSource.Current("koeftednovfix")) > 0 Then

                        Dim sif As New vnosurJU(TABELABindingSource.Current)
                        sif.Show()
                        sif.WindowState = FormWindowState.Maximized
                    Else
                        MsgBox("Manjkajo podatki (preveri število ur, koeficiente ...!", MsgBoxStyle.Exclamation, "Napaka!")
                    End If
                Else
                    ' Outside JEjavnauprava there is no field check, and Vnosur also gets this
                    ' form.
                    Dim sif As New Vnosur(TABELABindingSource.Current, Me)
                    sif.Show()
                    sif.WindowState = FormWindowState.Maximized
                End If
            End If
        End If
    End Sub
    Public Sub daaddhanlerzaposleni(ByVal da As System.Data.OleDb.OleDbDataAdapter)
        AddHandler da.RowUpdated, AddressOf oleOnRowUpdated
    End Sub

    Public Sub daaddhanlerzaposleni(ByVal da As System.Data.SqlClient.SqlDataAdapter)
        AddHandler da.RowUpdated, AddressOf sqlOnRowUpdated
    End Sub

    ''' <summary>
    ''' After an adapter inserts a row, the new identity value is copied into the row's ident
    ''' column. Later saves then address the row by its real key.
    ''' </summary>
    Private Overloads Sub oleOnRowUpdated(ByVal sender As Object, ByVal args As OleDb.OleDbRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim ident As Integer = 0
            ' @@IDENTITY reports the last identity created on this connection. The value belongs
            ' to the inserted row only if the adapter's insert ran on ocnod.
            Dim idcmd As OleDb.OleDbCommand = New OleDb.OleDbCommand("SELECT @@IDENTITY", ocnod)
            ident = idcmd.ExecuteScalar()
            args.Row("ident") = ident
        End If
    End Sub

    Private Overloads Sub sqlOnRowUpdated(ByVal sender As Object, ByVal args As SqlClient.SqlRowUpdatedEventArgs)
        If args.StatementType = StatementType.Insert Then
            Dim ident As Integer = 0
            Dim idcmd As SqlClient.SqlCommand = New SqlClient.SqlCommand("SELECT @@IDENTITY", ocnod)
            ident = idcmd.ExecuteScalar()
            args.Row("ident") = ident
        End If
    End Sub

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

    Private Sub ToolStripButtonDoh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonDoh.Click
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                ' Periods with status Z are locked, and popravki cannot be opened for them.
                If Fnc(TABELABindingSource.Current("status")) = "Z" Then MsgBox("Obračun je zaklenjen!", MsgBoxStyle.Information, "Napaka") : Exit Sub


                Dim sif As New sifpopravekdoh(TABELABindingSource.Current("datumo"), TABELABindingSource.Current("tip"))
                sif.Show()

            End If
        End If
    End Sub
    Private Sub Pisigumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pisigumb.Click
        ' Read mode: the grid and navigator buttons stop all edits, and Citajgumb appears to
        ' switch back.
        DGtabela.ReadOnly = True
        DGtabela.AllowUserToAddRows = False
        DGtabela.AllowUserToDeleteRows = False
        Citajgumb.Visible = True
        Pisigumb.Visible = False
        DeleteItem.Enabled = False
        AddNewItem.Enabled = False
    End Sub

    Private Sub Citajgumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Citajgumb.Click
        Call TabelaZapisanje()
    End Sub
    Public Sub TabelaZapisanje()
        DGtabela.ReadOnly = False
        ' Editable again, but AllowUserToAddRows stays False, so new rows come only through novi,
        ' while deletion is allowed.
        For Each c As DataGridViewColumn In DGtabela.Columns : c.ReadOnly = False : Next ' Mono keeps the designer's column flags that .NET drops while the grid is read-only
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

    Private Sub Gumbnovi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Gumbnovi.Click
        novi()
    End Sub

    Public Sub novi()
        ' The current dated row is saved first, so its edits are not lost when the new row becomes
        ' current.
        If Not IsNothing(TABELABindingSource.Current) Then
            If Not IsDBNull(TABELABindingSource.Current("datumo")) Then
                TABELABindingSource.EndEdit()
                Call sqlupdate()
            End If
        End If

        ' Every dated row whose status is neither S nor Z is set to Z and saved one at a time. For
        ' rows with status empty, S, Z, and one without datumo, only the first is locked.
        For Each rv As DataRowView In TABELABindingSource
            If Not Fnc(rv("status")) = "S" AndAlso Not Fnc(rv("status")) = "Z" AndAlso Not IsDBNull(rv("datumo")) Then
                rv("status") = "Z"
                rv.EndEdit()
                Call sqlupdate()
            End If
        Next
        ' Adding needs an editable grid, so read mode is left first.
        If DGtabela.ReadOnly Then Call TabelaZapisanje()
        DGtabela.Focus()
        DodajVrstico(TABELABindingSource)
        ' The cursor moves to the first column of the added row, at the position the binding
        ' source now reports.
        DGtabela.CurrentCell = DGtabela.Item(0, TABELABindingSource.Position)

    End Sub
End Class
